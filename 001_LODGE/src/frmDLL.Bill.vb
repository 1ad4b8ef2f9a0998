' Prints a guest's checkout bill, choosing the output route first and then drawing the bill line
' by line onto the shared gObject surface. determinePrinter2 gives a printer flag, which emulate
' forces to 0. Flags 0 and 2 hand the job to GenerateBILL_A4. Flags 1 and 3 do the same unless the
' low bit of the A4type registry value is set, in which case the printer named printerPOS becomes
' gObject. With gGraphics off, GenerateBILL_Text does the printing instead. The graphic path reads
' company data through rs1, charges through rs, room type through rstemp and guest data through
' rs2, takes every total from the fields of frmCheckout, which must already be filled, and ends
' with a paper cut or feed and EndDoc.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmDLL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' rtn is the room transaction number that filters the extra-charges query, and bolInv picks
    ''' the "**TAX INVOICE**" heading over "PRO-FORMA INVOICE". Both are passed on unchanged when
    ''' another routine takes over the printing.
    ''' </summary>
    Public Sub GenerateBILL(ByRef rtn As Integer, ByRef bolInv As Boolean)
        Dim fs As Scripting.FileSystemObject
        fs = New Scripting.FileSystemObject

        On Error GoTo err_
        Dim reg As Object
        Dim strBuffer As String
        Dim typ As Integer, lLeft As Integer, lHeight As Integer
        Dim intA4Type As Integer
        Dim prn As Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer
        Dim x As Object, y As Object, d As Object, l As Object
        Dim o As Object
        Dim bolPrint As Boolean
        Dim bolRetried As Boolean

        Dim printer_flag As Short

        ' A flag of 0 returns at the first branch, so everything after the Select runs only for
        ' flags 1 and 3 with the POS printer chosen.
        printer_flag = determinePrinter2()
        If emulate = True Then
            printer_flag = 0
        End If

        Select Case printer_flag
            Case Is = 0
                GenerateBILL_A4(rtn, bolInv, False)
                Exit Sub
            Case Is = 1
                strBuffer = ""
                ' typ receives the handle of the opened key, which QueryValueEx reads through and
                ' RegCloseKey then releases. An empty strBuffer leaves intA4Type at 0, which sends
                ' the bill to A4.
                reg = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4Lodge\server", 0, KEY_QUERY_VALUE, typ)
                reg = QueryValueEx(typ, "A4type", strBuffer)
                Call RegCloseKey(typ)

                If strBuffer = "" Then
                Else
                    intA4Type = CInt(strBuffer)
                End If

                ' Only bit 0 of A4type matters here: "3" gives 3 And 1 = 1, so the POS printer is
                ' used, while "2" gives 0 and the bill goes to A4.
                bolPrint = System.Math.Abs(intA4Type And 1)

                If bolPrint Then
                    ' The device name is matched against printerPOS without regard to case.
                    ' Printer and gObject both point at the match, so every later drawing call
                    ' goes to that printer.
                    For Each prn In Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.GlobalModule.Printers
                        If LCase(prn.DeviceName) = LCase(printerPOS) Then
                            Printer = prn
                            gObject = Printer
                            Exit For
                        End If
                    Next prn
                Else
                    GenerateBILL_A4(rtn, bolInv, False)
                    Exit Sub
                End If
            Case Is = 2
                GenerateBILL_A4(rtn, bolInv, False)
                Exit Sub
            Case Is = 3
                strBuffer = ""
                reg = RegOpenKeyEx(HKEY_LOCAL_MACHINE, "Software\4Lodge\server", 0, KEY_QUERY_VALUE, typ)
                reg = QueryValueEx(typ, "A4type", strBuffer)
                Call RegCloseKey(typ)

                If strBuffer = "" Then
                Else
                    intA4Type = CInt(strBuffer)
                End If

                bolPrint = System.Math.Abs(intA4Type And 1)

                If bolPrint Then
                    For Each prn In Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.GlobalModule.Printers
                        If LCase(prn.DeviceName) = LCase(printerPOS) Then
                            Printer = prn
                            gObject = Printer
                            Exit For
                        End If
                    Next prn
                Else
                    GenerateBILL_A4(rtn, bolInv, False)
                    Exit Sub
                End If
        End Select

        ' Without graphics the plain-text routine prints the whole bill.
        If gGraphics = False Then

            GenerateBILL_Text(rtn, bolInv)
            Exit Sub
        End If

        ' The logo is drawn only when the registry setting is on and the bitmap file exists.
        gLogo = Me.getRegKey("printerPOSLogo")

        If gLogo Then
            If System.IO.File.Exists("C:\elveRio\4LODGELOGOSLIP.bmp") Then
                Picture1.Image = System.Drawing.Bitmap.FromFile("C:\elveRio\4LODGELOGOSLIP.bmp")
                lLeft = VB6.PixelsToTwipsX(Picture1.Width)
                lHeight = VB6.PixelsToTwipsY(Picture1.Height)
                ' Width and height are halved together until the width fits the 3600-twip slip,
                ' which keeps the aspect ratio. A 9000 x 3000 logo becomes 4500 x 1500 and then
                ' 2250 x 750, and is drawn at x = (3600 - 2250) / 2 = 675.
                Do While lLeft > 3600
                    lLeft = lLeft / 2
                    lHeight = lHeight / 2
                Loop
                ' lHeight keeps the logo height, which is handed to printCompanyName at next_line.
                ' It stays 0 when no logo is drawn.
                gObject.PaintPicture(Picture1.Image, (3600 - lLeft) / 2, 0, lLeft, lHeight)
            End If
        End If

        check_RS1()
        ' rs1 holds the company row for the rest of the bill, and the tax rate and tax word are
        ' read from it near the totals.
        rs1.Open("exec qryComp", Cnn)
' The error handler resumes here once with lHeight reset to 0, so printing restarts from the
' company name.
next_line:
        printCompanyName(rs1.Fields("Company_Name").Value, lHeight)

        If gGraphics Then
            gObject.FontBold = False
        End If
        gObject.FontName = gFontName
        If gGraphics Then
            gObject.FontSize = gFontSize
        End If
        'Company_PhysicalAddress
        o = rs1.Fields("Company_PhysicalAddress").Value
        If o <> "" Then
            ' Each centred line uses the same steps: a white PSet moves CurrentX and CurrentY to
            ' (3600 - gRight - text width) / 2 without a visible mark, then Print writes in black
            ' from that point. With gRight 200 and a text width of 1400 the text starts at 1000
            ' twips.
            gObject.ForeColor = &HFFFFFF 'White background
            gObject.PSet((3600 - gRight - gObject.TextWidth(o)) / 2, gObject.CurrentY)
            gObject.ForeColor = &H0 'Black text
            gObject.Print(o)
        End If
        ' The fixed prefix means o is never empty, so the phone line always prints, even with no
        ' number.
        o = "Phone No.    : " & rs1.Fields("Company_Telephone").Value
        If o <> "" Then
            gObject.ForeColor = &HFFFFFF 'White background
            gObject.PSet((3600 - gRight - gObject.TextWidth(o)) / 2, gObject.CurrentY)
            gObject.ForeColor = &H0 'Black text
            gObject.Print(o)
        End If
        If bolInv Then
            gObject.ForeColor = &HFFFFFF 'White background
            gObject.PSet((3600 - gRight - gObject.TextWidth("**TAX INVOICE**")) / 2, gObject.CurrentY)
            gObject.ForeColor = &H0 'Black text
            gObject.Print("**TAX INVOICE**")
        Else

            o = "PRO-FORMA INVOICE"
            gObject.ForeColor = &HFFFFFF 'White background
            gObject.PSet((3600 - gRight - gObject.TextWidth("PRO-FORMA INVOICE")) / 2, gObject.CurrentY)
            gObject.ForeColor = &H0 'Black text
            gObject.Print("PRO-FORMA INVOICE")
        End If
        gObject.ForeColor = &HFFFFFF 'White background
        gObject.PSet((3600 - gRight - gObject.TextWidth("VAT Reg. NR :" & rs1.Fields("Company_TaxNumber").Value)) / 2, gObject.CurrentY)
        gObject.ForeColor = &H0 'Black text
        gObject.Print("VAT Reg. NR :" & rs1.Fields("Company_TaxNumber").Value)
        gObject.ForeColor = &H0 'Black text
        If Not gGraphics Then
            gObject.ForeColor = &HFFFFFF 'White background
            o = StrDup(30, "=")
            gObject.PSet((3600 - gRight - gObject.TextWidth(o)) / 2, gObject.CurrentY)
            gObject.ForeColor = &H0 'Black text
            gObject.Print(o)
        End If

        ' l is the right edge used to right-align amounts, and d is the left column for charge
        ' descriptions and the footer.
        l = 3600 - gRight
        d = 0 'Division

        If gGraphics Then
            gObject.FontBold = False
        End If
        gObject.ForeColor = &HFFFFFF 'White background
        gObject.ForeColor = &H0 'Black text
        gObject.ForeColor = &HFFFFFF 'White background

        ' This leaves a 100-twip gap before the charges section.
        gObject.PSet(0, gObject.CurrentY + 100)

        gObject.ForeColor = &H0 'Black text
        y = 0

        'GROUPING CHARGES
        check_RS()
        ' The inner join with restaurantorder limits the list to charges tied to a restaurant
        ' order. Style 102 gives yyyy.mm.dd, and the replace turns it into yyyy/mm/dd. rtn is
        ' an Integer, so only a number can be spliced into the query.
        rs.Open("SELECT archive.guest_id, archive.room_no, archive.checkout_date, charges.trans_no, archive.total, transaction_type.description, archive.room_trans_no, charges.amount, " & _
            "replace(convert(NVARCHAR, charges.charge_date, 102), '.', '/') as charge_date " & _
            "FROM restaurantorder INNER JOIN " & _
            "(archive INNER JOIN (charges INNER JOIN transaction_type ON charges.trans_code = transaction_type.trans_code)" & _
            " ON archive.room_trans_no = charges.room_trans_no) ON restaurantorder.restaurant_trans_no = charges.trans_no " & _
            "GROUP BY archive.guest_id, archive.room_no, archive.checkout_date, charges.trans_no, archive.total, transaction_type.description, archive.room_trans_no, charges.amount, " _
            & "charges.charge_date " & _
            "HAVING (((archive.room_trans_no)=" & CStr(rtn) & "));", Cnn)
        ' When there are no charges, neither the heading nor any rows print, but the totals below
        ' still do.
        If rs.BOF Or rs.EOF Then
        Else

            Me.printMainHeading(" Extra Charges ", "")
            Do Until rs.EOF
                o = ""
                o = o & rs.Fields("description").Value

                gObject.ForeColor = &HFFFFFF 'White background
                gObject.PSet(d, gObject.CurrentY)
                gObject.ForeColor = &H0 'Black text
                gObject.Print(o)
                ' Print has already moved down one line, so lHeight is the line where the amount
                ' goes. The charge date is then placed at l minus its width on that same line,
                ' giving the amount on the left and the date on the right.
                lHeight = gObject.CurrentY
                gObject.ForeColor = &HFFFFFF 'White background
                o = FormatCurrency(rs.Fields("amount").Value, 2) & "  charged on  "

                gObject.ForeColor = &H0 'Black text
                gObject.Print(o)
                ' DoEvents keeps the form responsive while each line is sent to the printer.
                Application.DoEvents()
                gObject.ForeColor = &HFFFFFF 'White background
                o = rs.Fields("charge_date").Value

                gObject.PSet((l - gObject.TextWidth(o)), lHeight)
                gObject.ForeColor = &H0 'Black text
                gObject.Print(o)
                gObject.Print("")
                ' The trailing blank Print leaves an empty line between charges before the next
                ' row is read.
                rs.MoveNext()
            Loop
        End If
        If gGraphics Then
        Else
            gObject.ForeColor = &HFFFFFF 'White background
            o = StrDup(30, "-")
            gObject.PSet((3600 - gRight - gObject.TextWidth(o)) / 2, gObject.CurrentY)
            gObject.ForeColor = &H0 'Black text
            gObject.Print(o)
        End If

        gObject.Print("")

        If gGraphics Then
            gObject.FontBold = True
        End If

        ' Every total row follows one pattern: lHeight is saved before the label prints, then the
        ' amount is placed at l minus its width on that saved line. With l = 3400 and an amount
        ' 900 twips wide it starts at 2500.
        lHeight = gObject.CurrentY
        gObject.ForeColor = &HFFFFFF 'White background
        o = "Total Extra Charges :"
        gObject.ForeColor = &H0 'Black text
        gObject.Print(o)
        Application.DoEvents()

        ' The amounts come from the checkout form's fields rather than from the charges query, so
        ' the form must be loaded and filled before this runs.
        o = FormatCurrency(frmCheckout.Label4.Text, 2)
        gObject.ForeColor = &HFFFFFF 'White background
        gObject.PSet(l - gObject.TextWidth(o), lHeight)
        gObject.ForeColor = &H0 'Black text
        gObject.Print(o)
        If gGraphics Then
            gObject.FontBold = False
        End If

        lHeight = gObject.CurrentY
        gObject.ForeColor = &HFFFFFF 'White background
        o = "Room Amount :"

        gObject.ForeColor = &H0 'Black text
        gObject.Print(o)
        Application.DoEvents()

        o = FormatCurrency(frmCheckout.Label3.Text, 2)
        gObject.ForeColor = &HFFFFFF
        gObject.PSet(l - gObject.TextWidth(o), lHeight)

        gObject.ForeColor = &H0 'Black text
        gObject.Print(o)

        lHeight = gObject.CurrentY
        gObject.ForeColor = &HFFFFFF 'White background
        o = "Deposit :"

        gObject.ForeColor = &H0 'Black text
        gObject.Print(o)
        Application.DoEvents()

        o = FormatCurrency(frmCheckout.lbldep.Text, 2)

        gObject.ForeColor = &HFFFFFF 'White background
        gObject.PSet(l - gObject.TextWidth(o), lHeight)
        gObject.ForeColor = &H0 'Black text
        gObject.Print(o)

        lHeight = gObject.CurrentY
        gObject.ForeColor = &HFFFFFF 'White background
        o = "Totals :"
        gObject.ForeColor = &H0 'Black text
        gObject.Print(o)
        Application.DoEvents()

        ' Totals is the amount payable less the deposit, for example 1150 - 200 = 950.
        o = FormatCurrency(CDec(frmCheckout.TotalPayable.Text) - CDec(frmCheckout.lbldep.Text), 2)

        gObject.ForeColor = &HFFFFFF 'White background
        gObject.PSet(l - gObject.TextWidth(o), lHeight)

        gObject.ForeColor = &H0 'Black text
        gObject.Print(o)

        ' The tax line prints only when the company has a positive tax rate.
        If rs1.Fields("Company_TaxPer").Value > 0 Then

            ' The tax is taken out of a tax-inclusive amount as x - x / (1 + rate / 100), and a
            ' balance of zero or below gives zero tax. For 950 at 15%, 950 / 1.15 = 826.09, so the
            ' tax is 123.91.
            x = CDec(frmCheckout.TotalPayable.Text) - CDec(frmCheckout.lbldep.Text)
            x = IIf(x <= 0, 0, x)
            x = FormatCurrency(x * 1 - x * 1 / (1 + (rs1.Fields("Company_TaxPer").Value / 100)), 2)
            ' When the company has no tax word, the label falls back to "VAT".
            lHeight = gObject.CurrentY
            gObject.ForeColor = &HFFFFFF 'White background

            'Get taxword
            o = IIf(IsDBNull(rs1.Fields("Company_TaxWord").Value), "VAT", rs1.Fields("Company_TaxWord").Value) & " :"
            gObject.ForeColor = &H0 'Black text
            gObject.Print(o)
            Application.DoEvents()

            o = FormatCurrency(x, 2)

            gObject.ForeColor = &HFFFFFF 'White background
            gObject.PSet(l - gObject.TextWidth(o), lHeight)

            gObject.ForeColor = &H0 'Black text
            gObject.Print(o)

        End If
        If gGraphics Then

        Else
            gObject.ForeColor = &HFFFFFF 'White background
            o = StrDup(30, "-")
            gObject.PSet((3600 - gRight - gObject.TextWidth(o)) / 2, gObject.CurrentY)
            gObject.ForeColor = &H0 'Black text
            gObject.Print(o)
        End If
        gObject.ForeColor = &HFFFFFF 'White background
        ' This adds a 30-twip gap and a blank line before the detail block.
        gObject.PSet(0, gObject.CurrentY + 30)
        gObject.ForeColor = &H0 'Black text
        gObject.Print("")

        ' "ddd dd mm,yyyy" gives the short weekday, the day, the month as a number and the year.
        printValueLeft("Date", VB6.Format(frmCheckout.CheckoutDate.Text, "ddd dd mm,yyyy"))
        printValueLeft("Trans. No", frmCheckout.RTNo.Text)

        check_RStemp()

        Dim cmdRoom As New ADODB.Command
        cmdRoom.ActiveConnection = Cnn
        ' The placeholder is filled from the room-number field of frmCheckout through a parameter,
        ' and the join adds the room type code. When no row comes back, only the room number
        ' prints.
        cmdRoom.CommandText = "select room_type.typeCode, room_type.typeID, room.typeID from room_type, room where room_type.typeID = room.typeID and room.room_no = ?"
        cmdRoom.Parameters.Append(cmdRoom.CreateParameter("room_no", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, frmCheckout.RoomNo.Text))
        rstemp.Open(cmdRoom)
        If rstemp.RecordCount > 0 Then
            printValueLeft("Room No", frmCheckout.RoomNo.Text & " - " & rstemp.Fields("typeCode").Value)
        Else
            printValueLeft("Room No", frmCheckout.RoomNo.Text)
        End If

        printValueLeft("Room Rate", frmCheckout.strRATE)
        printValueLeft("No. of Days", frmCheckout.strLOS)
        printValueLeft("Guest ID", frmCheckout.GuestNo.Text)
        printValueLeft("Tracking No", frmCheckout.lblORNo.Text)

        gObject.Print("")

        If gGraphics Then
        Else
            gObject.ForeColor = &HFFFFFF 'White background
            o = StrDup(30, "-")
            gObject.PSet((3600 - gRight - gObject.TextWidth(o)) / 2, gObject.CurrentY)
            gObject.ForeColor = &H0 'Black text
            gObject.Print(o)
        End If

        check_RS2()
        Dim cmdGuest As New ADODB.Command
        cmdGuest.ActiveConnection = Cnn
        ' The guest row is fetched by a parameter from the form's guest number, and the name and
        ' address print in upper case.
        cmdGuest.CommandText = "select * from guest where guest_id = ?"
        cmdGuest.Parameters.Append(cmdGuest.CreateParameter("guest_id", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, frmCheckout.GuestNo.Text))
        rs2.Open(cmdGuest)

        gObject.Print("")
        printValueLeft("Customer ", UCase(rs2.Fields("first_name").Value) & " " & UCase(rs2.Fields("last_name").Value))
        printValueLeft("Address ", UCase(rs2.Fields("address").Value))
        gObject.Print("")

        o = "Copyright ELVERIO 2007"
        If o <> "" Then
            gObject.ForeColor = &HFFFFFF 'White background
            ' The footer is centred between d and l, so with d = 0 and l = 3400 a 1400-twip text
            ' starts at 1000, 100 twips below the last line.
            gObject.PSet((d + l - gObject.TextWidth(o)) / 2, gObject.CurrentY + 100)
            gObject.ForeColor = &H0 'Black text
            gObject.Print(o)
        End If

        ' The cut-or-feed step applies only to the POS printer, since a flag of 0 has already left
        ' the method.
        Select Case printer_flag
            Case Is = 0
                Exit Sub

            Case Else
                ' With printPOSCut set, a single "P" is printed in gFontNameControl at size 12.
                ' Otherwise printerLines blank lines feed the paper, reusing lLeft as the counter.
                If printPOSCut Then
                    gObject.FontName = gFontNameControl
                    gObject.FontSize = "12"
                    gObject.Print("P")
                Else
                    gObject.ForeColor = &HFFFFFF 'White background
                    For lLeft = 1 To printerLines
                        gObject.ForeColor = &HFFFFFF 'White background
                        gObject.PSet(0, gObject.CurrentY)
                        gObject.Print(" ")
                    Next lLeft
                End If
        End Select

        ' EndDoc sends the finished bill to the printer. Leaving the method before this point
        ' sends nothing from this routine.
        gObject.EndDoc()

        Exit Sub

err_:
        ' Error 5 resumes at the next statement, so only the failing step is skipped. Any
        ' other error shows its number and text, then reprints once from the company name onward;
        ' an error again in the reprint ends the bill after its message.
        If Err.Number = 5 Then
            Resume Next
        Else
            MsgBox(Err.Number & Err.Description)
            ' bolRetried limits the restart to one pass, so a fault that comes back cannot loop
            ' without end.
            If bolRetried Then Exit Sub
            bolRetried = True
            lHeight = 0
            Resume next_line
        End If

    End Sub

End Class
