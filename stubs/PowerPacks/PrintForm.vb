' Stand-in for Microsoft.VisualBasic.PowerPacks.Printing.PrintForm (PowerPacks library, not available here):
' prints a form as it is shown. There is no printer on this machine: the text the form shows (each visible
' control's text and the rows of its lists, where they stand on the form) goes to a text file in the default
' printer's folder of the print folder (see Printer.vb). With no printer there, nothing is printed and the user
' is told that no printers are installed, as printing tells it.
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

Namespace Global.Microsoft.VisualBasic.PowerPacks.Printing

    Public Class PrintForm
        Inherits System.ComponentModel.Component

        Public Form As Form
        Public PrintAction As PrintAction = PrintAction.PrintToPrinter

        ' A text the form shows: where it stands on the form (pixels) and what it reads.
        Private Class Shown
            Public At As Point
            Public Text As String
        End Class

        Public Sub Print()
            Dim p As New Printer()
            If p.DeviceName Is Nothing Then
                MessageBox.Show(Form, "No printers are installed.", Form.Text)
                Exit Sub
            End If
            Dim texts As New List(Of Shown)
            Collect(Form, texts)
            ' Texts on the same line of the form go out left to right, at the form's font.
            p.FontName = Form.Font.Name
            p.FontSize = Form.Font.Size
            For Each t As Shown In texts.OrderBy(Function(s) Math.Round(s.At.Y / Form.Font.Height)).ThenBy(Function(s) s.At.X)
                p.CurrentX = t.At.X * p.TwipsPerPixelX
                p.CurrentY = CSng(Math.Round(t.At.Y / Form.Font.Height) * Form.Font.Height * p.TwipsPerPixelX)
                p.Print(t.Text)
            Next
            p.EndDoc()
        End Sub

        ' The texts of the visible controls in parent, a list's column headers and rows included.
        Private Sub Collect(ByVal parent As Control, ByVal texts As List(Of Shown))
            For Each c As Control In parent.Controls
                If Not c.Visible Then Continue For
                Dim at As Point = Form.PointToClient(parent.PointToScreen(c.Location))
                If TypeOf c Is ListView Then
                    Dim list As ListView = CType(c, ListView)
                    Dim x As Integer = 0
                    For i As Integer = 0 To list.Columns.Count - 1
                        texts.Add(New Shown With {.At = New Point(at.X + x, at.Y), .Text = list.Columns(i).Text})
                        For Each item As ListViewItem In list.Items
                            If i < item.SubItems.Count AndAlso item.Bounds.Bottom <= list.ClientSize.Height Then
                                texts.Add(New Shown With {.At = New Point(at.X + x, at.Y + item.Bounds.Y), .Text = item.SubItems(i).Text})
                            End If
                        Next
                        x += list.Columns(i).Width
                    Next
                Else
                    If c.Text <> "" Then texts.Add(New Shown With {.At = at, .Text = c.Text.Replace("&", "")})
                    Collect(c, texts)
                End If
            Next
        End Sub
    End Class

End Namespace
