' Stand-in for Microsoft.VisualBasic.PowerPacks.Printing.PrintForm, which is not to be had here.
' Print draws the form's client area into one PrintDocument page and prints it, or shows it in a
' print preview dialog when PrintAction is PrintToPreview.
Namespace Microsoft.VisualBasic.PowerPacks.Printing

    Public Class PrintForm
        Inherits Component

        Public Enum PrintOption
            ClientAreaOnly
        End Enum

        Public Property DocumentName As String = "document"
        Public Property Form As Form
        Public Property PrintAction As PrintAction = PrintAction.PrintToPrinter
        Public Property PrinterSettings As PrinterSettings
        Public Property PrintFileName As String

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub Print(ByVal printForm As Form, ByVal printFlags As PrintOption)
            Dim image As New Bitmap(printForm.ClientSize.Width, printForm.ClientSize.Height)
            Using g As Graphics = Graphics.FromImage(image)
                g.Clear(printForm.BackColor)
            End Using
            ' The last control in the collection is at the back, so it is drawn first.
            For i As Integer = printForm.Controls.Count - 1 To 0 Step -1
                Dim child As Control = printForm.Controls(i)
                If child.Visible AndAlso child.Width > 0 AndAlso child.Height > 0 Then child.DrawToBitmap(image, child.Bounds)
            Next

            Using document As New PrintDocument()
                document.DocumentName = DocumentName
                If PrinterSettings IsNot Nothing Then document.PrinterSettings = PrinterSettings
                If PrintAction = PrintAction.PrintToFile Then
                    document.PrinterSettings.PrintToFile = True
                    document.PrinterSettings.PrintFileName = PrintFileName
                End If
                AddHandler document.PrintPage, Sub(sender As Object, e As PrintPageEventArgs)
                                                   e.Graphics.DrawImage(image, e.MarginBounds.Location)
                                                   e.HasMorePages = False
                                               End Sub
                If PrintAction = PrintAction.PrintToPreview Then
                    Using preview As New PrintPreviewDialog()
                        preview.Document = document
                        preview.ShowDialog()
                    End Using
                Else
                    document.Print()
                End If
            End Using
            image.Dispose()
        End Sub

    End Class

End Namespace
