' Prints a payout slip as fixed-width text on a receipt printer, or passes it to printPayoutA4
' when the printer type, the emulate flag or a registry setting calls for the A4 layout.
' determinePrinter2 picks the route. The text route selects the printer whose name matches
' printerPOS and takes the company name from qryComp through rs1. It prints centred headings and
' label/value rows padded to 40 columns, then blank lines and EndDoc. Error 5 is skipped without
' notice; other errors are shown in a message box, and printing resumes at the next statement.
Option Strict Off
Option Explicit On

Imports ADODB

Imports CrystalDecisions.CrystalReports.ReportViewer
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports PrinterCompat = Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports System.ServiceModel
Imports System.Data.SqlClient
Imports System.Management

Partial Friend Class frmDLL
    Inherits System.Windows.Forms.Form

	Private Sub printPayoutText(ByRef alPayout As payout)
		Dim rts As Object
		Dim pWidth As Object
		Dim gObjValue As String
		Dim i As Short
		Dim lineNo As Object
		Dim currentPrinter As PrinterCompat.Printer
		Dim isA4 As Boolean
		Dim resA4 As String
		Dim trys As Integer
		Dim savedT As Integer
		Dim localpayout As New payout
		localpayout = alPayout

        ' A payout with an empty transaction ID prints nothing and the method exits.
        If localpayout.transactionID <> "" Then
            On Error GoTo hell
            Dim printerSize As Short

            printerSize = determinePrinter2()
            ' Emulation forces case 0, so output always goes through the A4 layout.
            If emulate = True Then printerSize = 0
            Select Case printerSize
                Case 0
                    printPayoutA4(alPayout)
                    Exit Sub
                Case 1
                    '>8"
                    resA4 = ""
                    ' &H80000002 is HKEY_LOCAL_MACHINE; savedT receives the opened key handle that
                    ' QueryValueEx reads and RegCloseKey releases.
                    rts = RegOpenKeyEx(&H80000002, "Software\4Lodge\server", 0, 1, savedT)
                    rts = QueryValueEx(savedT, "A4type", resA4)
                    RegCloseKey(savedT)
                    If resA4 = "" Then
                    Else
                        trys = CInt(resA4)
                    End If
                    ' Only bit 4 of A4type matters. For example, "5" gives 5 And 4 = 4, which is
                    ' True, so the text slip prints; "3" gives 0 and the A4 route. An empty value
                    ' leaves trys at 0, which also gives the A4 route.
                    isA4 = System.Math.Abs(CShort(CBool(trys And 4)))
                    If isA4 = True Then
                        ' If no printer name matches printerPOS, Printer and gObject keep whatever
                        ' they held before.
                        For Each currentPrinter In PrinterCompat.Printers
                            If LCase(currentPrinter.DeviceName) = LCase(printerPOS) Then
                                Printer = currentPrinter
                                gObject = Printer
                                Exit For
                            End If
                        Next
                    Else
                        printPayoutA4(alPayout)
                        Exit Sub
                    End If
                Case 2
                    'From Port
                    printPayoutA4(alPayout)
                    Exit Sub
                ' Case 3 follows the same registry test and printer selection as case 1.
                Case 3
                    resA4 = ""
                    rts = RegOpenKeyEx(&H80000002, "Software\4Lodge\server", 0, 1, savedT)
                    rts = QueryValueEx(savedT, "A4type", resA4)
                    RegCloseKey(savedT)
                    If resA4 = "" Then
                    Else
                        trys = CInt(resA4)
                    End If
                    isA4 = System.Math.Abs(CShort(CBool(trys And 4)))
                    If isA4 = True Then
                        For Each currentPrinter In PrinterCompat.Printers
                            If LCase(currentPrinter.DeviceName) = LCase(printerPOS) Then
                                Printer = currentPrinter
                                gObject = Printer
                                Exit For
                            End If
                        Next
                    Else
                        printPayoutA4(alPayout)
                        Exit Sub
                    End If
            End Select
            pWidth = 40
            check_RS1()
            rs1.Open("exec qryComp", Cnn)
			' Centring pads with half the leftover width. A 20-character name gets (40 - 20) / 2 =
			' 10 spaces. The Double result is rounded to Short on assignment, so 33 / 2 = 16.5
			' becomes 16.
			i = (pWidth - Len(rs1.Fields("Company_Name").Value)) / 2
			gObjValue = New String(" "c, i) & rs1.Fields("Company_Name").Value
			gObject.Print(gObjValue)

			gObjValue = "PAYOUT"
			If gObjValue <> "" Then
				i = (pWidth - Len(gObjValue)) / 2
				gObjValue = New String(" "c, i) & gObjValue
				gObject.Print(gObjValue)
			End If

			' Five spaces and then 30 rule characters leave a five-column margin inside the
			' 40-column width.
			gObjValue = New String(" "c, 5) & New String("="c, pWidth - 10)
			gObject.Print(gObjValue)

			gObjValue = "Narrative"
			If gObjValue <> "" Then
				i = (pWidth - Len(gObjValue)) / 2
				gObjValue = New String(" "c, i) & gObjValue
				gObject.Print(gObjValue)
			End If

			gObjValue = localpayout.narrative
			gObject.Print(gObjValue)

			gObjValue = New String(" "c, 5) & New String("-"c, pWidth - 10)
			gObject.Print(gObjValue)

			gObjValue = "Authorised By :"
			' Each label is padded to end at column 17; "Amount :" has 8 characters and gets 9
			' spaces.
			gObjValue = New String(" "c, 17 - Len(gObjValue)) & gObjValue
			' The value is padded so that it ends exactly at column 40, right-aligned after the
			' label.
			gObjValue = gObjValue & New String(" "c, pWidth - Len(gObjValue) - Len(localpayout.signed)) & localpayout.signed
			gObject.Print(gObjValue)

			gObjValue = "Amount :"
			gObjValue = New String(" "c, 17 - Len(gObjValue)) & gObjValue
			gObjValue = gObjValue & New String(" "c, pWidth - Len(gObjValue) - Len(FormatCurrency(localpayout.amount))) & FormatCurrency(localpayout.amount)
			gObject.Print(gObjValue)

			gObjValue = New String(" "c, 5) & New String("-"c, pWidth - 10)
			gObject.Print(gObjValue)

			gObjValue = "Date :"
			gObjValue = New String(" "c, 17 - Len(gObjValue)) & gObjValue
			gObjValue = gObjValue & New String(" "c, pWidth - Len(gObjValue) - Len(VB6.Format(localpayout.transactionDate, "ddd dd mm,yyyy hh:nn"))) & VB6.Format(localpayout.transactionDate, "ddd dd mm,yyyy hh:nn")
			gObject.Print(gObjValue)

			gObjValue = "Transaction :"
			gObjValue = New String(" "c, 17 - Len(gObjValue)) & gObjValue
			gObjValue = gObjValue & New String(" "c, pWidth - Len(gObjValue) - Len(localpayout.transactionID)) & localpayout.transactionID
			gObject.Print(gObjValue)
			' Extra blank lines, counted by printerLines, are sent before EndDoc releases the page
			' to the printer.
			For lineNo = 1 To printerLines
				gObject.Print(" ")
			Next
			gObject.EndDoc()
		End If
		Exit Sub
hell:
		' Resume Next continues after the failing statement, so one bad line is dropped and the
		' rest of the slip still prints.
		If Err.Number = 5 Then Resume Next
		MsgBox(CStr(Err.Number) & Err.Description)
		Resume Next
	End Sub
End Class
