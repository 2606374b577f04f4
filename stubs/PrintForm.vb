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
                DrawControls(printForm, printForm, g, printForm.ClientRectangle)
            End Using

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

        ' Mono's DrawToBitmap paints a control without the controls inside it, so each control is
        ' drawn and then its own children at their place on the form, clipped to what their parent
        ' shows. The last control in a collection is at the back, so it is drawn first.
        Private Shared Sub DrawControls(ByVal parent As Control, ByVal printForm As Form, ByVal g As Graphics, ByVal clip As Rectangle)
            For i As Integer = parent.Controls.Count - 1 To 0 Step -1
                Dim child As Control = parent.Controls(i)
                If IsShown(child) AndAlso child.Width > 0 AndAlso child.Height > 0 Then
                    Using picture As New Bitmap(child.Width, child.Height)
                        child.DrawToBitmap(picture, New Rectangle(Point.Empty, child.Size))
                        g.SetClip(clip)
                        g.DrawImageUnscaled(picture, printForm.PointToClient(parent.PointToScreen(child.Location)))
                    End Using
                    DrawControls(child, printForm, g, Rectangle.Intersect(clip, New Rectangle(printForm.PointToClient(child.PointToScreen(Point.Empty)), child.ClientSize)))
                End If
            Next
        End Sub

        ' Visible is False for every control of a hidden form, and Form View hides itself before a
        ' preview, so the control's own setting is read: Mono's VisibleInternal where it is there.
        Private Shared Function IsShown(ByVal control As Control) As Boolean
            Dim own As System.Reflection.PropertyInfo = GetType(Control).GetProperty("VisibleInternal", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
            Return If(own Is Nothing, control.Visible, CBool(own.GetValue(control, Nothing)))
        End Function

    End Class

End Namespace
