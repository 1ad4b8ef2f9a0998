' Prints a deposit receipt for one deposit record on the point-of-sale printer. It first picks an
' output device from determinePrinter2 and the registry, and stores it in the shared gObject. It
' then prints the company name from qryComp and reads the deposit row joined to its guest through
' the shared recordsets rs1 and rstemp. After the guest details, payment amounts, receiving user
' and print time, it either prints the cut character or feeds blank lines, and then calls EndDoc.
#Region "Imports"

Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

#End Region

Partial Friend Class frmDLL
    Inherits System.Windows.Forms.Form

#Region " 3 Inch Printer "

    ''' <summary>
    ''' Nothing prints when depID is zero or negative. Any exception is caught at the end and shown
    ''' to the user in a message box.
    ''' </summary>
    Public Sub printDeposit(ByVal depID As Short)

        Dim NumStr As String = ""
        Dim A As Integer : Dim B As Integer
        Dim blnGraphics As Boolean
        Dim PA4str As String
        Dim x As Object
        Dim i As Object
        Dim printerType As Short
        Dim posPrinter As Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer

        Try
            If depID > 0 Then

                printerType = determinePrinter2()
                ' When emulate is set, printerType is forced to 0, so the user is only shown the
                ' configuration message and nothing prints.
                If emulate Then printerType = 0

                Select Case printerType
                    Case 0
                        MsgBox("Please select the Printer under Lodge Setup & Security -> Configuration Screen.", MsgBoxStyle.OkOnly) : Exit Sub
                    Case 1

                        PA4str = ""
                        ' Reads A4type from the server registry key. If the value is empty, B
                        ' stays 0 and the graphics flag below ends up False.
                        x = modUtilities.RegOpenKeyEx(modUtilities.HKEY_LOCAL_MACHINE, "Software\4Lodge\server", 0, 1, A)
                        x = modUtilities.QueryValueEx(A, "A4type", PA4str)
                        modUtilities.RegCloseKey(A)
                        If PA4str = "" Then
                            'no changes 
                        Else
                            B = CInt(PA4str)
                        End If
                        ' Only bit 8 of A4type matters. For example, "12" gives 12 And 8 = 8,
                        ' which is True, while "4" gives 0, which is False.
                        blnGraphics = CShort(B And 8)
                        printerPOS = getRegKey("printerPOS")
                        If blnGraphics Then
                            ' Matches the device name to the configured printerPOS without regard
                            ' to case. If no name matches, Printer and gObject keep whatever they
                            ' held before. In case 1, both branches do the same search.
                            For Each posPrinter In Printers
                                If LCase(posPrinter.DeviceName) = LCase(printerPOS) Then
                                    Printer = posPrinter
                                    gObject = Printer
                                    Exit For
                                End If
                            Next posPrinter
                        Else
                            For Each posPrinter In Printers
                                If LCase(posPrinter.DeviceName) = LCase(printerPOS) Then
                                    Printer = posPrinter
                                    gObject = Printer
                                    Exit For
                                End If
                            Next posPrinter
                        End If

                    ' Type 2 selects no device, so output goes to whatever gObject already refers
                    ' to.
                    Case 2

                    Case 3

                        PA4str = ""
                        x = modUtilities.RegOpenKeyEx(modUtilities.HKEY_LOCAL_MACHINE, "Software\4Lodge\server", 0, 1, A)
                        x = modUtilities.QueryValueEx(A, "A4type", PA4str)
                        modUtilities.RegCloseKey(A)
                        If PA4str = "" Then
                            'no changes 
                        Else
                            B = CInt(PA4str)
                        End If
                        blnGraphics = CShort(B And 8)
                        printerPOS = getRegKey("printerPOS")
                        If blnGraphics Then
                            For Each posPrinter In Printers
                                If LCase(posPrinter.DeviceName) = LCase(printerPOS) Then
                                    Printer = posPrinter
                                    gObject = Printer
                                    Exit For
                                End If
                            Next posPrinter
                        Else
                            ' Without the graphics bit, type 3 prints to the current Printer and
                            ' does not search for printerPOS.
                            gObject = Printer
                        End If

                End Select
                If gGraphics Then
                End If

                check_RS1()
                rs1.Open("exec qryComp", Cnn)
                printCompanyName(rs1.Fields("Company_Name").Value, 0)

                'reset the back print
                gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)                  'set the background print to white

                ' Plots an invisible white point to move the pen so the heading is centered across
                ' the width 3600 - gRight. For example, with gRight 200 and a text width of 1400,
                ' x = (3400 - 1400) / 2 = 1000.
                gObject.PSet((3600 - gRight - gObject.TextWidth("Deposit Receipt")) / 2, gObject.CurrentY)
                gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
                gObject.Print("Deposit Receipt")

                check_RStemp()
                ' If the deposit has no matching guest row, the print job is discarded and no
                ' receipt is printed.
                rstemp.Open("SELECT deposit.*, guest.* FROM deposit INNER JOIN guest ON deposit.guest_id = guest.guest_id WHERE (((deposit.dep_id)=" & depID & "));", Cnn)
                If rstemp.RecordCount > 0 Then Else gObject.KillDoc() : Exit Sub

                ' Draws a thin rule across the printable width.
                gObject.Line(0, gObject.CurrentY, 3600 - gRight, gObject.CurrentY + 1)

                gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
                ' The white point 30 units lower adds a small vertical gap before the detail
                ' lines.
                gObject.PSet(0, gObject.CurrentY + 30)
                gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
                gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
                printValueLeft("Room No.", rstemp.Fields("room_no").Value)

                ' When room_res_no is 0, the transaction number is shown instead. IIf reads both
                ' fields either way.
                printValueLeft("Reservation No", IIf(rstemp.Fields("room_res_no").Value = 0, rstemp.Fields("room_trans_no").Value, rstemp.Fields("room_res_no").Value))

                printValueLeft("Guest ID", rstemp.Fields("guest_id").Value)

                printValueLeft("Last Name", rstemp.Fields("last_name").Value)

                printValueLeft("First Name", rstemp.Fields("first_name").Value)
                printValueLeft("Tel No.", rstemp.Fields("tel_no").Value)
                ' NumStr is always empty here, so this prints a blank separator line.
                gObject.Print(NumStr)

                'Deposit
                printValueLeft("Cash", FormatCurrency(rstemp.Fields("cash").Value))
                printValueLeft("C/Card", FormatCurrency(rstemp.Fields("card").Value))
                printValueLeft("D/Card", FormatCurrency(rstemp.Fields("cdebit").Value))
                printValueLeft("Cheque", FormatCurrency(rstemp.Fields("cheque").Value))
                ' The total comes from the stored deposit column, not from adding the four amounts
                ' above.
                printValueLeft("Total Amount", FormatCurrency(rstemp.Fields("deposit").Value))

                gObject.Print(NumStr)

                printValueLeft("Received By", userLogin)


                gObject.Line(0, gObject.CurrentY, 3600 - gRight, gObject.CurrentY + 1)


                'reset the back print
                gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)                  'set the background print to white

                gObject.PSet(0, gObject.CurrentY + 30)
                gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)

                gObject.Print(NumStr)


                ' Records the time of printing, not the time the deposit was taken.
                printValueLeft("Date", VB6.Format(Now, "ddd dd mm,yyyy hh:mm"))
                'FORM FEED
                Select Case printerType
                    ' This case cannot occur here, because type 0 already left the method, so
                    ' every printed receipt reaches EndDoc.
                    Case 0
                        'do nothing
                    Case Else

                        ' When printPOSCut is set, prints "P" in the control font at size 12
                        ' instead of feeding blank lines.
                        If printPOSCut Then
                            gObject.FontName = gFontNameControl
                            gObject.FontSize = "12"
                            gObject.Print("P")
                        Else
                            gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
                            ' Otherwise feeds printerLines blank lines, each placed after an
                            ' invisible white point, to push the receipt past the tear-off.
                            For i = 1 To printerLines
                                gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
                                gObject.PSet(0, gObject.CurrentY)
                                gObject.Print(" ")
                            Next i
                        End If
                        ' EndDoc sends the finished page to the printer.
                        gObject.EndDoc()

                End Select

            End If

            ' Clears the shared reference after a print, so the next call must set gObject again
            ' before using it.
            gObject = Nothing

        Catch ex As Exception
            ' Errors from a missing printer, a failed query or a null field all end here, and the
            ' message includes the exception text.
            MsgBox("There occured some error while Printing ! Please check your Printer and try again. " & ex.Message)
        End Try
    End Sub

#End Region

End Class
