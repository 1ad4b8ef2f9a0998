' Prints a payout slip in one of three ways: as a Crystal report in a preview dialog, drawn onto
' the selected printer through the shared gObject, or through printPayoutText. printPayout chooses
' the route from determinePrinter2, the emulate flag, a registry bit and gGraphics. The report
' route and the drawn route both read the company name with qryComp through rs1 on Cnn, calling
' check_RS1 before opening the recordset.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports System.Security.Cryptography
Imports System
Imports System.Data.SqlClient
Imports System.Management

Imports Microsoft.VisualBasic
Imports System.Drawing
Imports System.Net.Mail
Partial Friend Class frmDLL
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Fills the cryPayout text objects, found by section and object name, from the payout and the
    ''' company row. A null company name becomes a single space, and the till field is always blank.
    ''' </summary>
    Private Sub printPayoutA4(ByRef lPayout As payout)

        Dim c As cryPayout
        c = New cryPayout

        check_RS1()
        rs1.Open("exec qryComp", Cnn)

        CType(c.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyName"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = IIf(IsDBNull(rs1.Fields("Company_Name").Value), " ", rs1.Fields("Company_Name").Value)
        CType(c.ReportDefinition.Sections("Section1").ReportObjects("txtDate"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = lPayout.transactionDate
        CType(c.ReportDefinition.Sections("Section1").ReportObjects("txtDeclaration"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = lPayout.transactionID
        CType(c.ReportDefinition.Sections("Section1").ReportObjects("txtTill"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = ""

        CType(c.ReportDefinition.Sections("Section2").ReportObjects("txtSigned"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = lPayout.signed
        CType(c.ReportDefinition.Sections("Section2").ReportObjects("txtNarrative"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = lPayout.narrative
        CType(c.ReportDefinition.Sections("Section2").ReportObjects("txtAmount"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = FormatCurrency(lPayout.amount, 2)
        ' The cashier name shown on the report is the same signed value used for txtSigned.
        CType(c.ReportDefinition.Sections("Section2").ReportObjects("txtcashiername"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = lPayout.signed
        CType(c.ReportDefinition.Sections("Section2").ReportObjects("txtcashierID"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = lPayout.cashierID

        frmReportShow.CrViewer1.ReportSource = c
        frmReportShow.CrViewer1.Refresh()
        Cursor.Current = Cursors.Default
        ' ShowDialog blocks until the preview is closed. The viewer's source is then cleared
        ' before the report is closed and disposed, so the shared frmReportShow viewer holds no
        ' disposed report.
        frmReportShow.ShowDialog()
        frmReportShow.CrViewer1.ReportSource = Nothing
        c.Close()
        c.Dispose()

    End Sub


    Public Sub printPayout(ByRef alPayout As payout)

        Dim lPOS As Short
        Dim lCheckKey As Integer
        Dim lConValue As Integer
        Dim lPrinter As VB6.Printer
        Dim lFound As Boolean
        Dim lPayout As payout
        lPayout = New payout
        lPayout = alPayout


        ' A payout with an empty transactionID prints nothing.
        If lPayout.transactionID <> "" Then


            ' From here on, any error goes to errLabel and execution resumes at the next
            ' statement, so a failing step does not stop the printing.
            On Error GoTo errLabel
            lPOS = determinePrinter2()

            ' Emulation forces the A4 report route whatever printer was detected.
            If emulate Then lPOS = 0
            Dim result As Object
            Dim subkey As String
            Dim narrative As String
            Select Case lPOS
                Case 0
                    printPayoutA4(alPayout)
                    Exit Sub

                Case 1
                    subkey = ""
                    ' Reads the A4type value under the HKEY_LOCAL_MACHINE key. subkey is reset
                    ' first so that a missing value leaves it empty.
                    result = modUtilities.RegOpenKeyEx(&H80000002, "Software\4Lodge\server", 0, 1, lCheckKey)
                    result = modUtilities.QueryValueEx(lCheckKey, "A4type", subkey)
                    modUtilities.RegCloseKey(lCheckKey)
                    If subkey = "" Then
                    Else
                        ' Under Option Strict Off the string is converted to a number implicitly.
                        ' An empty value leaves lConValue at 0, which selects the A4 route.
                        lConValue = subkey
                    End If
                    ' Only bit 4 matters. For example, "6" gives 6 And 4 = 4, Sign 1, True, and
                    ' the receipt printer is used, while "3" gives 0 and falls back to A4.
                    lFound = Math.Sign(lConValue And 4)

                    If lFound Then
                        For Each lPrinter In VB6.Printers

                            ' Matching on the printer name ignores case. If no installed printer
                            ' matches printerPOS, Printer and gObject keep whatever they held
                            ' before.
                            If LCase(lPrinter.DeviceName) = LCase(printerPOS) Then
                                Printer = lPrinter
                                gObject = Printer
                                Exit For
                            End If
                        Next lPrinter
                    Else
                        printPayoutA4(alPayout)
                        Exit Sub
                    End If


                Case 2
                    printPayoutA4(alPayout)
                    Exit Sub
                ' Repeats the same registry check and printer lookup as route 1. Any other lPOS
                ' value skips the Select and uses gObject as it stands.
                Case 3


                    subkey = ""
                    result = modUtilities.RegOpenKeyEx(&H80000002, "Software\4Lodge\server", 0, 1, lCheckKey)
                    result = modUtilities.QueryValueEx(lCheckKey, "A4type", subkey)
                    modUtilities.RegCloseKey(lCheckKey)
                    If subkey = "" Then
                    Else
                        lConValue = subkey
                    End If
                    lFound = Math.Sign(lConValue And 4)

                    If lFound Then
                        For Each lPrinter In VB6.Printers

                            If LCase(lPrinter.DeviceName) = LCase(printerPOS) Then
                                Printer = lPrinter
                                gObject = Printer
                                Exit For
                            End If
                        Next lPrinter
                    Else
                        printPayoutA4(alPayout)
                        Exit Sub
                    End If
            End Select

            ' Without graphics output the slip goes through printPayoutText instead of being
            ' drawn.
            If gGraphics Then


            Else
                printPayoutText(alPayout)
                Exit Sub
            End If

            check_RS1()


            rs1.Open("exec qryComp", Cnn)


            ' Unlike the A4 route, the company name is passed on without a null check.
            printCompanyName(rs1.Fields("Company_Name").Value, False)

            ' A white PSet moves the print position without leaving a visible mark. For example,
            ' with gRight 200 and a text width of 600, "Payout" starts at (3600 - 200 - 600) / 2 =
            ' 1400, centred in the printable width.
            gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(Color.White)
            gObject.PSet((3600 - gRight - gObject.TextWidth("Payout")) / 2, gObject.CurrentY)
            gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(Color.Black)
            gObject.Print("Payout")
            gObject.FontUnderline = True
            printValueLeft("Narrative", "")
            gObject.FontUnderline = False
            gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(Color.White)
            gObject.FontBold = False
            Dim yPos
            yPos = gObject.CurrentY + 10
            gObject.PSet(0, yPos)
            narrative = lPayout.narrative
            gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(Color.Black)
            gObject.Print(narrative)

            ' Draws a rule across the printable width, then a white point 30 units lower adds a
            ' gap before the next block.
            gObject.Line(0, gObject.CurrentY, 3600 - gRight, gObject.CurrentY + 1)
            gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(Color.White)
            gObject.PSet(0, gObject.CurrentY + 30)
            gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(Color.Black)
            gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(Color.White)
            printValueLeft("Authorised By", lPayout.signed)
            printValueLeft("Amount", FormatCurrency(lPayout.amount))

            gObject.Line(0, gObject.CurrentY, 3600 - gRight, gObject.CurrentY + 1)
            gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(Color.White)
            gObject.PSet(0, gObject.CurrentY + 30)
            gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(Color.Black)
            ' The date is printed with the weekday, day, month, year, hour and minute.
            printValueLeft("Date", Microsoft.VisualBasic.Compatibility.VB6.Format(lPayout.transactionDate, "ddd dd mm,yyyy hh:nn"))

            printValueLeft("Transaction", lPayout.transactionID)


            Select Case lPOS
                Case 0
                    Exit Sub
                Case Else


                    ' With printPOSCut set, the code prints "P" in the control font at size 12.
                    ' Otherwise it prints printerLines blank lines at the end of the slip.
                    If printPOSCut Then
                        gObject.FontName = gFontNameControl
                        gObject.FontSize = 12
                        gObject.Print("P")
                    Else 'standard ter-m88
                        gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(Color.White)
                        Dim i As Object
                        For i = 1 To printerLines
                            gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(Color.White)

                            gObject.PSet(0, gObject.CurrentY)
                            gObject.Print(" ")

                        Next i


                    End If

            End Select

            ' EndDoc sends the drawn page to the printer.
            gObject.EndDoc()


        End If


        Exit Sub
errLabel:
        ' Error 5 resumes silently. Any other error shows its number and description run together,
        ' then resumes at the next statement.
        If Err.Number = 5 Then Resume Next
        MsgBox(Err.Number & Err.Description)
        Resume Next


    End Sub

End Class
