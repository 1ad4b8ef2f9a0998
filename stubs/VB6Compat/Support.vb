' Stand-in for the Support module of Microsoft.VisualBasic.Compatibility.VB6 (the VB6 upgrade compatibility
' library, not available here): VB6 Format patterns, twips/pixels, list item data and text, ShowForm, GetPath.
' Only the members the program calls.
Imports System.Text

Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    Public Enum FormShowConstants As Short
        Modeless = 0
        Modal = 1
    End Enum

    ' A list or combo item with VB6 ItemData; the list shows ItemString.
    Public Class ListBoxItem
        Public ItemString As String
        Public ItemData As Integer

        Public Sub New(ByVal ItemString As String, ByVal ItemData As Integer)
            Me.ItemString = ItemString
            Me.ItemData = ItemData
        End Sub

        Public Overrides Function ToString() As String
            Return ItemString
        End Function
    End Class

    Public Module Support

        Private twipsX As Single
        Private twipsY As Single

        ' VB6 Format: the pattern is read the VB6 way (mm is month unless it follows an hour or comes before
        ' seconds, nn is minutes, hh is 24-hour unless AM/PM is given) and handed to the VB runtime's Format.
        Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
            If Expression Is Nothing OrElse IsDBNull(Expression) Then Return ""
            If Style = "" Then Return Strings.Format(Expression, Style)
            Dim netStyle As String = ConvertDateStyle(Style)
            If netStyle IsNot Nothing Then
                If TypeOf Expression Is String AndAlso IsDate(Expression) Then Expression = CDate(Expression)
                If TypeOf Expression Is Date Then Return Strings.Format(Expression, netStyle)
            End If
            If TypeOf Expression Is String AndAlso IsNumeric(Expression) Then Expression = CDbl(Expression)
            Return Strings.Format(Expression, Style)
        End Function

        ' Turns a VB6 date/time pattern into a .NET one; Nothing when the pattern is no date pattern.
        Private Function ConvertDateStyle(ByVal Style As String) As String
            Select Case LCase(Style)
                Case "general date", "long date", "medium date", "short date", "long time", "medium time", "short time"
                    Return Style
            End Select
            Dim ampm As Boolean = Style.IndexOf("AM/PM", StringComparison.OrdinalIgnoreCase) >= 0 OrElse Style.IndexOf("A/P", StringComparison.OrdinalIgnoreCase) >= 0
            Dim sb As New StringBuilder
            Dim isDate As Boolean = False
            Dim afterHour As Boolean = False
            Dim i As Integer = 0
            Do While i < Style.Length
                Dim c As Char = Style(i)
                Dim lc As Char = Char.ToLowerInvariant(c)
                Dim n As Integer = 1
                Do While i + n < Style.Length AndAlso Char.ToLowerInvariant(Style(i + n)) = lc AndAlso "dmnyhs".IndexOf(lc) >= 0
                    n += 1
                Loop
                If c = """"c Then
                    Dim e As Integer = Style.IndexOf(""""c, i + 1)
                    If e < 0 Then e = Style.Length - 1
                    sb.Append("'").Append(Style.Substring(i + 1, e - i - 1).Replace("'", "\'")).Append("'")
                    i = e + 1
                    Continue Do
                ElseIf c = "\"c AndAlso i + 1 < Style.Length Then
                    sb.Append("\").Append(Style(i + 1))
                    i += 2
                    Continue Do
                ElseIf String.Compare(Style, i, "AM/PM", 0, 5, True) = 0 Then
                    sb.Append("tt")
                    i += 5
                    isDate = True
                    Continue Do
                ElseIf String.Compare(Style, i, "A/P", 0, 3, True) = 0 Then
                    sb.Append("t")
                    i += 3
                    isDate = True
                    Continue Do
                End If
                Select Case lc
                    Case "d"c
                        sb.Append("d"c, Math.Min(n, 4))
                        isDate = True
                    Case "y"c
                        sb.Append("y"c, If(n >= 3, 4, 2))
                        isDate = True
                    Case "n"c
                        sb.Append("m"c, Math.Min(n, 2))
                        isDate = True
                        afterHour = False
                    Case "m"c
                        If n <= 2 AndAlso (afterHour OrElse NextIsSecond(Style, i + n)) Then
                            sb.Append("m"c, n)
                        Else
                            sb.Append("M"c, Math.Min(n, 4))
                        End If
                        isDate = True
                        afterHour = False
                    Case "h"c
                        sb.Append(If(ampm, "h"c, "H"c), Math.Min(n, 2))
                        isDate = True
                        afterHour = True
                    Case "s"c
                        sb.Append("s"c, Math.Min(n, 2))
                        isDate = True
                    Case Else
                        If Char.IsLetter(c) OrElse c = "%"c OrElse c = "'"c Then
                            sb.Append("\").Append(c)
                        Else
                            sb.Append(c)
                        End If
                End Select
                i += n
            Loop
            If Not isDate Then Return Nothing
            If sb.Length = 1 Then sb.Insert(0, "%")
            Return sb.ToString()
        End Function

        ' True when the next date token after position i is seconds (so a preceding "mm" means minutes).
        Private Function NextIsSecond(ByVal Style As String, ByVal i As Integer) As Boolean
            Do While i < Style.Length
                Dim lc As Char = Char.ToLowerInvariant(Style(i))
                If lc = "s"c Then Return True
                If "dmnyh".IndexOf(lc) >= 0 OrElse Char.IsLetter(lc) Then Return False
                i += 1
            Loop
            Return False
        End Function

        Public Function TwipsPerPixelX() As Single
            If twipsX = 0 Then ReadScreenDpi()
            Return twipsX
        End Function

        Public Function TwipsPerPixelY() As Single
            If twipsY = 0 Then ReadScreenDpi()
            Return twipsY
        End Function

        Private Sub ReadScreenDpi()
            Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                twipsX = 1440.0F / g.DpiX
                twipsY = 1440.0F / g.DpiY
            End Using
        End Sub

        Public Function TwipsToPixelsX(ByVal X As Double) As Double
            Return X / TwipsPerPixelX()
        End Function

        Public Function TwipsToPixelsY(ByVal Y As Double) As Double
            Return Y / TwipsPerPixelY()
        End Function

        Public Function PixelsToTwipsX(ByVal X As Double) As Double
            Return X * TwipsPerPixelX()
        End Function

        Public Function PixelsToTwipsY(ByVal Y As Double) As Double
            Return Y * TwipsPerPixelY()
        End Function

        ' ItemData of a list/combo item: what a ListBoxItem carries, 0 for a plain item.
        Public Function GetItemData(ByVal LB As Control, ByVal ListIndex As Integer) As Integer
            Dim item As Object = CObj(LB).Items.Item(ListIndex)
            If TypeOf item Is ListBoxItem Then Return CType(item, ListBoxItem).ItemData
            Return 0
        End Function

        Public Function GetItemString(ByVal LB As Control, ByVal ListIndex As Integer) As String
            Dim item As Object = CObj(LB).Items.Item(ListIndex)
            Return CType(LB, ListControl).GetItemText(item)
        End Function

        Public Sub ShowForm(ByVal Form As Form, Optional ByVal Modal As Integer = 0, Optional ByVal ParentForm As Form = Nothing)
            If Modal = FormShowConstants.Modal Then
                Form.ShowDialog(ParentForm)
            Else
                Form.Show(ParentForm)
            End If
        End Sub

        ' VB6 App.Path: the folder of the running program.
        Public Function GetPath() As String
            Return Application.StartupPath
        End Function

    End Module

End Namespace
