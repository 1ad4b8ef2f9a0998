Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Security.AccessControl
Imports System.Math


Partial Friend Class frmDLL
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the named value from the server key under HKEY_LOCAL_MACHINE as a string. The handle
    ''' is closed before returning.
    ''' </summary>
    Private Function getRegKey(ByRef lKey As Object) As String
        Dim ret As Integer
        Dim result As Object
        Dim retValue As String
        Const HKEY_LOCAL_MACHINE As Integer = &H80000002
        Const KEY_READ As Integer = 1

        ret = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4Lodge\server", 0, KEY_READ, result)
        ret = QueryValueEx(result, CStr(lKey), retValue)
        RegCloseKey(result)
        getRegKey = retValue
    End Function


    ''' <summary>
    ''' Prints lName centred on the line. Every PSet in this file is drawn in white and then the
    ''' colour is set back to black, so PSet only moves the print position. Any dot it leaves is
    ''' plotted in white, not black.
    ''' </summary>
    Private Sub printCompanyName(ByVal lName As String, Optional ByVal yAxis As Integer = Nothing)
        ' A call that fails on gObject is skipped and printing carries on. So a surface without
        ' FontBold or FontSize still prints the name in its current font.
        On Error Resume Next
        'UPGRADE_WARNING: Couldn't resolve default property of object gObject.ForeColor. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
        ' Bold and the size two points above gFontSize apply only in graphics mode. Both stay set
        ' after this returns, so whatever is printed next inherits them.
        If gGraphics = True Then
            'UPGRADE_WARNING: Couldn't resolve default property of object gObject.FontBold. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            gObject.FontBold = True
        End If
        'UPGRADE_WARNING: Couldn't resolve default property of object gObject.FontName. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gObject.FontName = gFontName
        If gGraphics = True Then
            'UPGRADE_WARNING: Couldn't resolve default property of object gObject.FontSize. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            gObject.FontSize = gFontSize + 2
        End If
        ' yAxis defaults to Nothing, which is 0 for an Integer. When omitted, the name goes at the
        ' very top (y 0). A positive value places it 20 units below yAxis.
        If yAxis > 0 Then
            'UPGRADE_WARNING: Couldn't resolve default property of object gObject.PSet. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            gObject.PSet(((3600 - gRight) - gObject.TextWidth(lName)) / 2, yAxis + 20)
        Else
            'UPGRADE_WARNING: Couldn't resolve default property of object gObject.PSet. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            gObject.PSet(((3600 - gRight) - gObject.TextWidth(lName)) / 2, 0)
        End If
		'UPGRADE_WARNING: Couldn't resolve default property of object gObject.ForeColor. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
        'UPGRADE_WARNING: Couldn't resolve default property of object gObject.Print. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gObject.Print(lName)
		'UPGRADE_WARNING: Couldn't resolve default property of object gObject.ForeColor. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
    End Sub

    ''' <summary>
    ''' Prints a centred heading, then an optional smaller centred subheading, then an underline
    ''' across the width less gRight. It adds a 90-unit gap above the heading and another above the
    ''' underline.
    ''' </summary>
    Private Sub printMainHeading(ByRef headingText As String, Optional ByRef smallname As String = "")
        ' As in printCompanyName, a failing late-bound call is skipped rather than ending the
        ' heading part-way.
        On Error Resume Next
        'UPGRADE_WARNING: Couldn't resolve default property of object gObject.ForeColor. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
        'UPGRADE_WARNING: Couldn't resolve default property of object gObject.PSet. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gObject.PSet(0, gObject.CurrentY + 90)
        ' The heading is measured by TextWidth after the font is changed, so centring uses the
        ' enlarged bold width.
        If gGraphics = True Then
            'UPGRADE_WARNING: Couldn't resolve default property of object gObject.FontBold. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            gObject.FontBold = True
        End If
        'UPGRADE_WARNING: Couldn't resolve default property of object gObject.FontName. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gObject.FontName = gFontName
        If gGraphics = True Then
            'UPGRADE_WARNING: Couldn't resolve default property of object gObject.FontSize. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            gObject.FontSize = gFontSize + 2
        End If
        'UPGRADE_WARNING: Couldn't resolve default property of object lSave. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        Dim lSave As Object = headingText
        'UPGRADE_WARNING: Couldn't resolve default property of object gObject.PSet. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gObject.PSet(((3600 - gRight) - gObject.TextWidth(lSave)) / 2, gObject.CurrentY)
		'UPGRADE_WARNING: Couldn't resolve default property of object gObject.ForeColor. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
        'UPGRADE_WARNING: Couldn't resolve default property of object gObject.Print. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gObject.Print(lSave)
        ' Bold is switched off here so the subheading and anything after it print plain. In plain
        ' mode FontBold is never touched.
        If gGraphics = True Then
            'UPGRADE_WARNING: Couldn't resolve default property of object gObject.FontBold. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            gObject.FontBold = False
        End If
        ' An empty subheading skips both the subheading and the 150-unit gap after it, so only the
        ' 90-unit gap precedes the underline.
        If smallname = "" Then
            GoTo cont
        End If

        ' The subheading drops back to the base size. Without a subheading the enlarged size lasts
        ' until the end of the method.
        If gGraphics = True Then
            'UPGRADE_WARNING: Couldn't resolve default property of object gObject.FontSize. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            gObject.FontSize = gFontSize
        End If

        lSave = smallname
		'UPGRADE_WARNING: Couldn't resolve default property of object gObject.ForeColor. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
        'UPGRADE_WARNING: Couldn't resolve default property of object gObject.PSet. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gObject.PSet(((3600 - gRight) - gObject.TextWidth(lSave)) / 2, gObject.CurrentY)
		'UPGRADE_WARNING: Couldn't resolve default property of object gObject.ForeColor. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
        'UPGRADE_WARNING: Couldn't resolve default property of object gObject.Print. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gObject.Print(lSave)
        'UPGRADE_WARNING: Couldn't resolve default property of object gObject.ForeColor. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
        'UPGRADE_WARNING: Couldn't resolve default property of object gObject.PSet. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gObject.PSet(0, gObject.CurrentY + 150)
        'UPGRADE_WARNING: Couldn't resolve default property of object gObject.ForeColor. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
' Both paths join here. What follows is the 90-unit gap and the underline.
cont:
		'UPGRADE_WARNING: Couldn't resolve default property of object gObject.ForeColor. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
        'UPGRADE_WARNING: Couldn't resolve default property of object gObject.PSet. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gObject.PSet(0, gObject.CurrentY + 90)
		'UPGRADE_WARNING: Couldn't resolve default property of object gObject.ForeColor. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
        ' The drawn line always spans 0 to 3600 - gRight, whatever the heading width.
        If gGraphics = True Then
            'UPGRADE_WARNING: Couldn't resolve default property of object gObject.Line. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            gObject.Line(0, gObject.CurrentY, 3600 - gRight, gObject.CurrentY + 1)
        Else
            'UPGRADE_WARNING: Couldn't resolve default property of object gObject.ForeColor. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
            ' In plain mode the underline is 30 dashes, centred the same way as the text.
            lSave = New String("-"c, 30)
            'UPGRADE_WARNING: Couldn't resolve default property of object gObject.PSet. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            gObject.PSet(((3600 - gRight) - gObject.TextWidth(lSave)) / 2, gObject.CurrentY)
            'UPGRADE_WARNING: Couldn't resolve default property of object gObject.ForeColor. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
            'UPGRADE_WARNING: Couldn't resolve default property of object gObject.Print. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            gObject.Print(lSave)
        End If
		'UPGRADE_WARNING: Couldn't resolve default property of object gObject.ForeColor. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
        ' Restores the base size so the next printed value is not left enlarged.
        If gGraphics = True Then
            'UPGRADE_WARNING: Couldn't resolve default property of object gObject.FontSize. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            gObject.FontSize = gFontSize
        End If
    End Sub

    ''' <summary>
    ''' Prints "heading :" at the left and the value at x 1800 on the same line. It has no error
    ''' trap, so a failing call on gObject raises to the caller.
    ''' </summary>
    Private Sub printValueLeft(ByVal heading As String, ByVal valueText As String)
        'UPGRADE_WARNING: Couldn't resolve default property of object x. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        Dim x As Object = gObject.CurrentY
        ' Only the heading is bold, and only in graphics mode.
        If gGraphics = True Then
            'UPGRADE_WARNING: Couldn't resolve default property of object gObject.FontBold. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            gObject.FontBold = True
        End If

        'UPGRADE_WARNING: Couldn't resolve default property of object lsave. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        Dim lsave As Object = heading + " :"
		'UPGRADE_WARNING: Couldn't resolve default property of object gObject.ForeColor. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
        'UPGRADE_WARNING: Couldn't resolve default property of object gObject.Print. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gObject.Print(lsave)
		'UPGRADE_WARNING: Couldn't resolve default property of object gObject.ForeColor. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
        ' Bold is cleared before the value so it prints plain.
        If gGraphics = True Then
            'UPGRADE_WARNING: Couldn't resolve default property of object gObject.FontBold. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            gObject.FontBold = False
        End If
        ' Print moved CurrentY down a line, so PSet returns to the saved y at x 1800. A heading
        ' wider than 1800 units is overprinted by the value.
        lsave = valueText
        'UPGRADE_WARNING: Couldn't resolve default property of object gObject.PSet. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gObject.PSet(1800, x)
		'UPGRADE_WARNING: Couldn't resolve default property of object gObject.ForeColor. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
        'UPGRADE_WARNING: Couldn't resolve default property of object gObject.Print. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gObject.Print(lsave)
    End Sub

End Class
