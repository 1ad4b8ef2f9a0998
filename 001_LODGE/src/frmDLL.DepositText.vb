' Prints a payout slip on the point-of-sale receipt printer as plain text lines. printDepositText
' picks the printer with determinePrinter2 and the registry, then prints through the shared
' Printer and gObject objects. The slip has the company name from qryComp centred, a title, the
' narrative, and labelled rows right-aligned in 40 columns. It finishes with blank feed lines and
' EndDoc. Runtime errors go to one handler that skips error 5 silently and reports any other
' before carrying on.
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports AxMSCommLib
Imports AxMSComctlLib
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices.StructLayoutAttribute
Imports System.Drawing.Printing
Imports System.ServiceModel
Imports System.Management
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports _4POSCommon.clsCommon
Imports _4POSCommon.frmMain
Partial Friend Class frmDLL
    Inherits System.Windows.Forms.Form
#Region "Printing"
	
	''' <summary>
	''' Each field is marshalled as an ANSI, null-terminated string pointer, and the three fields
	''' keep their declared order in unmanaged memory.
	''' </summary>
	Private Structure DOCINFO2
		<MarshalAs(UnmanagedType.LPStr)> Public pDocName As String
		<MarshalAs(UnmanagedType.LPStr)> Public pOutputFile As String
		<MarshalAs(UnmanagedType.LPStr)> Public pDatatype As String
	End Structure
	
    Private Sub printDepositText(ByRef depID As Short)
        Dim cashup1 As Object
        Dim cashup As payout
        Dim j As Object
        Dim dpaLineWidth As Object
        Dim header As String
        Dim padding As Short
        cashup = New payout
        cashup = CType(cashup1, payout)
        ' Nothing prints without a transaction ID, and the error handler below is armed only after
        ' this check passes.
        If cashup.transactionID <> "" Then
            On Error GoTo skiptoBill

            Dim lret As Boolean
            Dim key As String
            Dim result As Object
            Dim regVal As Integer
            Dim regMainKey As Integer
            Dim thisDLLprinter As Printer
            Dim lPrinter As Short
            Dim regValStr As String

            lPrinter = determinePrinter2()
            If emulate = True Then lPrinter = 0
            ' Modes 0 and 2, or emulation, print nothing, while modes 1 and 3 need the registry
            ' flag. Any other value keeps whatever Printer and gObject already hold.
            Select Case lPrinter
                Case 0
                    Exit Sub
                Case 1
                    regValStr = ""
                    key = "Software\4Lodge\server"
                    ' Opens the server key under HKEY_LOCAL_MACHINE and reads A4type as a string.
                    ' If A4type is missing, regVal stays 0.
                    result = modUtilities.RegOpenKeyEx(&H80000002I, key, 0, 1, regMainKey)
                    result = modUtilities.QueryValueEx(regMainKey, "A4type", regValStr)
                    modUtilities.RegCloseKey(regMainKey)

                    If regValStr = "" Then
                    Else
                        regVal = CInt(regValStr)
                    End If
                    ' CBool gives True (-1 as Short), and Abs makes it 1, which converts back to
                    ' True. For example, A4type "5" gives 5 And 4 = 4, so printing continues,
                    ' while "3" gives 0 and the sub exits.
                    lret = Math.Abs(CShort(CBool(regVal And 4)))
                    If lret = True Then
                        'UPGRADE_WARNING: Printers property Printers.Item() was upgraded to Printers.Item.Item(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
                        For Each thisDLLprinter In Printers
                            ' The name match ignores case. If no installed printer matches
                            ' printerPOS, the previous Printer and gObject stay in use.
                            If VB.LCase(thisDLLprinter.DeviceName) = VB.LCase(printerPOS) Then
                                '-- Two printers with the same name may be found here. Take the first.
                                Printer = thisDLLprinter
                                gObject = Printer
                                Exit For
                            End If
                        Next
                    Else
                        Exit Sub
                    End If
                Case 2
                    Exit Sub
                Case 3
                    regValStr = ""
                    key = "Software\4Lodge\server"
                    result = modUtilities.RegOpenKeyEx(&H80000002I, key, 0, 1, regMainKey)
                    result = modUtilities.QueryValueEx(regMainKey, "A4type", regValStr)
                    modUtilities.RegCloseKey(regMainKey)

                    If regValStr = "" Then
                    Else
                        regVal = CInt(regValStr)
                    End If
                    lret = Math.Abs(CShort(CBool(regVal And 4)))
                    If lret = True Then
                        'UPGRADE_WARNING: Printers property Printers.Item() was upgraded to Printers.Item.Item(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
                        For Each thisDLLprinter In Printers
                            If VB.LCase(thisDLLprinter.DeviceName) = VB.LCase(printerPOS) Then
                                '-- Two printers with the same name may be found here. Take the first.
                                Printer = thisDLLprinter
                                gObject = Printer
                                Exit For
                            End If
                        Next
                    Else
                        Exit Sub
                    End If
            End Select

            '-- Decide on the width of lines. (For normal paper should be 40)
            dpaLineWidth = 40
            check_RS1()
            rs1.Open("exec qryComp", Cnn)
            ' Centres text in 40 columns, and CShort rounds halves to even. "PAYOUT" gets (40-6)/2
            ' = 17 spaces, while "Narrative" gets 15.5, which rounds to 16.
            padding = CShort((dpaLineWidth - Len(rs1.Fields("Company_Name").Value)) / 2)
            header = New String(" ", padding) & rs1.Fields("Company_Name").Value
            gObject.Print(header)

            header = "PAYOUT"
            If header <> "" Then
                padding = CShort((dpaLineWidth - Len(header)) / 2)
                header = New String(" ", padding) & header
                gObject.Print(header)
            End If

            ' The rule is indented 5 spaces and runs 30 characters, so it ends 5 columns short of
            ' the 40-column edge.
            gObject.Print(New String(" ", 5) & New String("=", dpaLineWidth - 10))

            header = "Narrative"
            If header <> "" Then
                padding = CShort((dpaLineWidth - Len(header)) / 2)
                header = New String(" ", padding) & header
                gObject.Print(header)
            End If
            gObject.Print(cashup.narrative)

            gObject.Print(New String(" ", 5) & New String("-", dpaLineWidth - 10))

            header = "Authorised By :"
            ' Labels are right-aligned to end at column 17, and values are right-aligned to end at
            ' column 40. "Authorised By :" (15 characters) gets 2 leading spaces, and a
            ' 6-character signature then gets 40-17-6 = 17 spaces before it.
            header = New String(" ", 17 - Len(header)) & header
            header = header & New String(" ", dpaLineWidth - Len(header) - Len(cashup.signed)) & cashup.signed
            gObject.Print(header)

            header = "Amount :"
            header = New String(" ", 17 - Len(header)) & header
            header = header & New String(" ", dpaLineWidth - Len(header) - Len(FormatCurrency(cashup.amount))) & FormatCurrency(cashup.amount)
            gObject.Print(header)

            gObject.Print(New String(" ", 5) & New String("-", dpaLineWidth - 10))

            header = "Date :"
            header = New String(" ", 17 - Len(header)) & header
            ' In VB6 Format, mm after dd means the month number and nn means minutes. The same
            ' string is built twice so its length matches what is printed.
            header = header & New String(" ", dpaLineWidth - Len(header) - Len(VB6.Format(cashup.transactionDate, "ddd dd mm,yyyy hh:nn"))) & VB6.Format(cashup.transactionDate, "ddd dd mm,yyyy hh:nn")
            gObject.Print(header)

            header = "Transaction :"
            header = New String(" ", 17 - Len(header)) & header
            header = header & New String(" ", dpaLineWidth - Len(header) - Len(cashup.transactionID)) & cashup.transactionID
            gObject.Print(header)

            '-- Feed empty lines to cut off.
            For j = 1 To printerLines
                gObject.Print(" ")
            Next
            ' EndDoc sends the buffered lines, including the printerLines blank feed lines, to the
            ' printer as one job.
            gObject.EndDoc()
        End If
        Exit Sub
skiptoBill:
        ' Error 5 (invalid procedure call or argument) resumes silently. Any other error shows its
        ' number joined to its description, then resumes at the next statement, so the rest of the
        ' slip still prints.
        If Err.Number = 5 Then Resume Next

        MsgBox(Err.Number & Err.Description)
        Resume Next
    End Sub

#End Region

End Class
