' Stand-in for Microsoft.VisualBasic.PowerPacks.Printing.PrintForm (PowerPacks library, not available here):
' prints a form as it is shown. There is no printer on this machine: the picture of the form goes to a PNG file
' in the default printer's folder of the print folder (see Printer.vb).
Imports System.Drawing.Printing
Imports System.IO
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

Namespace Global.Microsoft.VisualBasic.PowerPacks.Printing

    Public Class PrintForm
        Inherits System.ComponentModel.Component

        Public Form As Form
        Public PrintAction As PrintAction = PrintAction.PrintToPrinter

        Public Sub Print()
            Dim dir As String = Path.Combine(PrintFolder(), New Printer().DeviceName)
            Directory.CreateDirectory(dir)
            Using bmp As New Bitmap(Form.Width, Form.Height)
                Form.DrawToBitmap(bmp, New Rectangle(0, 0, Form.Width, Form.Height))
                bmp.Save(NewFileName(dir, ".png"), Imaging.ImageFormat.Png)
            End Using
        End Sub
    End Class

End Namespace
