' Prints payout receipts and sets up the printer choices this form uses. printRSbyName finds a
' completed transaction file by name, stores its name and type in gFile and gType, and enables
' tmrPrint. printPayouts reads the payout file for gFile and draws it on the on-screen emulator,
' the A4 printer or the POS printer through the shared gObject. frmDLL_Load reads the registry
' printer settings into shared variables that the print code reads later, then calls setPrinter to
' fix printerDefault, so loading must happen before any print.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

Partial Friend Class frmDLL
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' All drawing goes through gObject, so the same steps serve both the emulator picture box and
    ''' a real printer.
    ''' </summary>
    Private Sub printPayouts()
        Dim basePath As Object
        Dim f As Object
        Dim startY As Object
        Dim payoutCheck As payout = New payout
        Dim payJob As payout = payoutCheck

        ' The path is the complete folder plus gFile plus ".pay", so gFile must already be set, as
        ' printRSbyName does.
        payoutCheck = payJob.getPayout((basePath & "complete\") & gFile & ".pay")

        ' An empty transaction ID means no payout was read, so nothing is drawn.
        If payoutCheck.transactionID = "" Then Exit Sub

        Dim p As Short = determinePrinter2()
        ' The value from determinePrinter2 picks the target: 0 is the emulator, 1 the current
        ' printer, 2 the named A4 printer, and 3 either A4 or POS depending on a4type.
        Select Case p
            Case 0
                gObject = frmEmulate.picDraw
                frmEmulate.cmdExit.Visible = True
                frmEmulate.picOuter.Visible = True
                ' The picture box starts very tall so nothing is clipped while drawing; it is
                ' shrunk to the used height at the end.
                frmEmulate.picDraw.Height = VB6.TwipsToPixelsY(32000)
            Case 1
                gObject = Printer
            Case 2
                ' Names are compared case-insensitively; if no printer matches, the Exit Sub after
                ' the loop still runs and nothing prints.
                For Each test As Printer In Printers
                    If LCase(test.DeviceName) = LCase(printerA4) Then
                        Me.Printer = test
                        printPayoutA4(payoutCheck)
                        Exit For
                    End If
                Next
                Exit Sub
            Case 3
                ' When bit 64 of a4type is set, the A4 layout is used instead of the receipt
                ' printer.
                If (a4type And 64) <> 0 Then
                    For Each test As Printer In Printers
                        If LCase(test.DeviceName) = LCase(printerA4) Then
                            Me.Printer = test
                            printPayoutA4(payoutCheck)
                            Exit For
                        End If
                    Next
                    Exit Sub
                Else
                    ' If no installed printer matches printerPOS, gObject keeps whatever it held
                    ' before.
                    For Each test As Printer In Printers
                        If LCase(test.DeviceName) = LCase(printerPOS) Then
                            Me.Printer = test
                            gObject = Printer
                            Exit For
                        End If
                    Next
                End If
        End Select

        ' With gGraphics off, only the emulator target (p = 0) goes on past this point.
        If gGraphics = True Then
        ElseIf p <> 0 Then
            Exit Sub
        End If

        printMainHeading("Payout", "")

        gObject.FontUnderline = True
        printValueLeft("Narrative", "")
        gObject.FontUnderline = False

        gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
        If gGraphics Then gObject.FontBold = False
        startY = gObject.CurrentY + 10

        Dim text As String = payoutCheck.narrative

        gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)

        gObject.Print(text)

        If gGraphics = True Then
        Else
            ' Plotting a white point moves CurrentX and CurrentY without a visible mark, so the
            ' black rule prints from there. For example, with gRight 0 and a rule 2000 twips wide,
            ' x = (3600 - 2000) / 2 = 800.
            gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
            text = New String("=", 30)
            gObject.PSet(((3600 - gRight) - gObject.TextWidth(text)) / 2, gObject.CurrentY)
            gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
            gObject.Print(text)
        End If

        gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
        ' A white point 30 twips down adds a small gap before the signature lines.
        gObject.PSet(0, gObject.CurrentY + 30)
        gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
        gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)

        printValueLeft("Authorised By", payoutCheck.signed)
        printValueLeft("Amount", FormatCurrency(payoutCheck.amount))

        If gGraphics = True Then
        Else
            gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
            text = New String("-", 30)
            gObject.PSet(((3600 - gRight) - gObject.TextWidth(text)) / 2, gObject.CurrentY)
            gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
            gObject.Print(text)
        End If

        gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
        gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)

        ' The format gives the weekday, day, month, year and 24-hour time in one line.
        printValueLeft("Date", VB6.Format(payoutCheck.transactionDate, "ddd dd mm,yyyy hh:nn"))

        printValueLeft("Transaction", payoutCheck.transactionID)
        printValueLeft("Till", payoutCheck.posID)


        'complete payout print

        Select Case p
            ' For the emulator, the picture is trimmed to the drawn height plus 100 twips and the
            ' form is shown modally over this one.
            Case 0
                frmEmulate.picDraw.Height = VB6.TwipsToPixelsY(gObject.CurrentY + 100)

                frmEmulate.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(frmEmulate.cmdExit.Top) + VB6.PixelsToTwipsY(frmEmulate.cmdExit.Height) + 580)


                frmEmulate.VScroll1.Visible = True
                VB6.ShowForm(frmEmulate, 1, Me)
            Case Else
                ' When printPOSCut is true, the cut character is printed in the control font.
                ' Otherwise printerLines blank lines are printed instead.
                If printPOSCut Then
                    gObject.FontName = gFontNameControl
                    gObject.FontSize = "12"
                    gObject.Print("P") 'cut receipt
                Else
                    gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
                    For f = 1 To printerLines
                        gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
                        gObject.PSet(0, gObject.CurrentY)
                        gObject.Print(" ")
                    Next
                End If

                ' EndDoc sends the finished page to the printer.
                gObject.EndDoc()

        End Select

    End Sub

    ''' <summary>
    ''' Dir$ returns the first file in the complete folder whose base name is lName, with any
    ''' extension. The extension picks gType, so "1234.tra" sets gType to "trs". The function
    ''' returns False after a message when nothing is found, or silently for an unknown extension.
    ''' </summary>
    Function printRSbyName(ByVal lName As String) As Boolean

        Dim basePath As Object
        Dim objectA As New ADODB.Recordset
        Dim fileSearch As String

        Dim fs As New Scripting.FileSystemObject
        fileSearch = Dir$((basePath & "complete\") & lName & ".*")

        If fileSearch = "" Then
            Call MsgBox("Unable to locate transaction #" & lName & ".", MsgBoxStyle.Exclamation, "CYRETIA POS")
            Return False
        End If

        Dim searchSplit As String()
        searchSplit = Split(fileSearch, ".")

        Dim extension As String
        ' Only the text between the first and second dot is used as the extension.
        extension = LCase(searchSplit(1))

        Select Case extension

            Case "tra"
                gFile = lName
                gType = "trs"
            Case "pay"
                gFile = lName
                gType = "pay"
            Case "dec"
                gFile = lName
                gType = "dec"
            Case "dc"
                gFile = lName
                gType = "dc"

            Case Else
                Return False

        End Select

        ' Printing is left to the timer, so this returns at once.
        Me.tmrPrint.Enabled = True

        Return True

    End Function

    Private Sub frmDLL_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' With getout doing Resume Next, a failing step is skipped and loading goes on.
        On Error GoTo getout

        Dim p As Boolean
        Dim tmp As Object
        Dim check As Printer

        tmp = getRegKey("A4type")

        ' A missing A4type value means no bits set, so the bit 64 test in printPayouts fails.
        If tmp = "" Then
            a4type = 0
        Else
            a4type = CInt(tmp)
        End If


        printerDefault = getRegKey("printerDefault")
        If printerDefault = "" Then printerDefault = "0"
        'thermal defaults
        tmp = getRegKey("printerPOSlines")
        ' If the line count is missing, 7 blank lines are used.
        If tmp = "" Then tmp = "7"
        printerLines = tmp
        printerA4 = getRegKey("printerA4")
        ' A saved name with no matching installed printer is cleared, so later code treats it as
        ' not set.
        If printerA4 <> "" Then
            p = False
            For Each check In Printers
                If LCase(check.DeviceName) = LCase(printerA4) Then
                    p = True
                End If
            Next
            If p = False Then printerA4 = ""
        End If
        printerPOS = getRegKey("printerPOS")

        If printerPOS <> "" Then
            p = False
            For Each check In Printers
                If LCase(check.DeviceName) = LCase(printerPOS) Then
                    p = True
                    Exit For
                End If
            Next
            If p = False Then printerPOS = ""
        End If

        tmp = ""
        tmp = getRegKey("printerPOSCut")

        ' The default "1" becomes True when stored in printPOSCut.
        If tmp = "" Then tmp = "1"
        printPOSCut = tmp

        gFontName = getRegKey("printerPOSfontName")
        If gFontName = "" Then gFontName = "Courier"
        tmp = getRegKey("printerPOSfontSize")
        If tmp = "" Then
            gFontSize = 10
        Else
            gFontSize = tmp
        End If


        tmp = getRegKey("printerPOSgraphics")
        If tmp = "" Then
            gGraphics = True
        Else
            gGraphics = tmp
        End If


        tmp = getRegKey("printerPOSLogo")
        If tmp = "" Then
            gLogo = False
        Else
            gLogo = tmp
        End If

        tmp = getRegKey("printerPOSleft")
        On Error Resume Next

        If tmp = "" Then
            gLeft = 0
        Else
            ' Margins are saved in pixels and turned into twips: 10 pixels at 15 twips per pixel
            ' gives 150.
            gLeft = CInt(CInt(tmp) * Printer.TwipsPerPixelX)
        End If

        tmp = getRegKey("printerPOSright")
        If tmp = "" Then
            gRight = 0
        Else
            gRight = CInt(CInt(tmp) * Printer.TwipsPerPixelX)
        End If

        'store to local variable

        setPrinter(CBool(printerDefault))

        ' This keeps normal flow out of the error handler below.
        Exit Sub

getout:
        Resume Next

    End Sub

    ''' <summary>
    ''' This settles printerDefault as "1" (A4), "0" (POS) or "-1" (neither). A4 is kept only if
    ''' printerA4 is set; otherwise an installed POS printer wins. For example, asking for A4 with
    ''' only a POS printer gives "0", and having no printers gives "-1".
    ''' </summary>
    Public Sub setPrinter(ByRef A4 As Boolean)

        ' CShort(True) is -1, so negating it gives 1 for A4 and 0 otherwise.
        printerDefault = -CShort(A4)
        If printerDefault = "1" And printerA4 <> "" Then Exit Sub

        If printerPOS <> "" Then
            printerDefault = "0"
            Exit Sub
        End If

        If printerA4 <> "" Then Exit Sub

        printerDefault = "-1"

    End Sub

End Class
