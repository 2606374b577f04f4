''' <summary>
''' A file that AddFileToZip puts into the database package: its last write time becomes the
''' package's Modified date, and Uri is the part name it was stored under.
''' </summary>
Public Class ArchiveFile
    Public Modified As Date
    Public Uri As String

    Public Sub New(ByVal filePath As String)
        Modified = IO.File.GetLastWriteTime(filePath)
    End Sub
End Class
