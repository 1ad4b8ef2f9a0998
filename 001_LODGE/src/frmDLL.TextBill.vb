' Prints a checkout bill as fixed-width text on a slip printer, or passes the job to
' GenerateBILL_A4 when the printer code or registry settings choose the page layout. After picking
' the device, GenerateBILL_Text prints company details from qryComp, then restaurant-linked extra
' charges for the room transaction. It then prints totals and tax taken from frmCheckout's
' controls, and room and guest lines fetched with parameterized commands. All output goes through
' the shared gObject, which the slip branches point at the matched printer. Errors other than 5
' discard the page and reprint once from the header.
Option Strict Off
Option Explicit On

Imports ADODB
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6


Partial Friend Class frmDLL
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' rtn is the room transaction number matched in the extra-charges query, and bolInv picks "TAX
	''' INVOICE" over "PRO-FORMA INVOICE"; both are forwarded unchanged to GenerateBILL_A4.
	''' </summary>
	Private Sub GenerateBILL_Text(ByRef rtn As Integer, ByRef bolInv As Boolean)
        On Error GoTo ErrorHandler

        Dim c As Short
        Dim inch As Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer
        Dim fvalue, pwidth, pheight As Integer

        Dim A4 As Object
        Dim A4Type As Integer
        Dim a, StringA4Type, hKey, lngX, ans, t As Object
        Dim rc As Short
        Dim bitx As Boolean
        Dim x, DrawWidth, A4Scaley, A4ScaleX As Integer
        Dim dx As New Scripting.FileSystemObject

        Dim wscript As Object

        Dim printerLineWidth, maxLine, countLine, mystart, mydiv, mViewTo, linesPrinted As Short
        Dim mymsg, linespace As Object
        Dim x1 As Short

        Dim orientation, myorientation, labelWidth, intTickets As Short
        Dim myheader, mypayment, myfooter As Object

        Dim xorientation As Object

        Dim numText As Object
        Dim printerLine, strlength, Amount, pAmount As Object
        Dim poscopy As Object
        Dim logox As Integer


        Dim fontName As Object

        Dim LNewx, LNewY As Object
        Dim bolRetried As Boolean


        maxLine = 45

        ' The registry value printerPOSchar gives the slip width in characters, 42 when empty; it
        ' is used only to centre the closing line, while every other line is centred or
        ' right-aligned on 40 characters.
        poscopy = getRegKey("printerPOSchar")

        If poscopy = "" Then
            printerLineWidth = 42
        Else
            printerLineWidth = CShort(poscopy)
        End If


        ' Codes 0 and 2 and the emulate flag go straight to GenerateBILL_A4; only codes 1 and 3
        ' can reach the text layout, and only when the A4type registry value has bit 0 set.
        rc = determinePrinter2()
        If emulate Then rc = 0

        Select Case rc
            Case 0
                GenerateBILL_A4(rtn, bolInv, False)
                Exit Sub
            Case 1
                A4 = ""

                StringA4Type = RegOpenKeyEx(&H80000002, "Software\4Lodge\server", 0, 1, hKey)
                StringA4Type = QueryValueEx(hKey, "A4type", A4)
                RegCloseKey(hKey)
                If A4 = "" Then
                Else
                    A4Type = CInt(A4)
                End If

                ' An empty A4type value leaves A4Type at 0, which sends the bill to the A4 layout.
                ' The device match on printerPOS ignores case, and if no printer matches, Printer
                ' and gObject keep whatever they held before.
                If (Math.Abs(A4Type And 1)) Then
                    For Each inch In Printers
                        If LCase(inch.DeviceName) = LCase(printerPOS) Then
                            Printer = inch
                            gObject = Printer
                            Exit For
                        End If
                    Next

                Else
                    GenerateBILL_A4(rtn, bolInv, False)
                    Exit Sub
                End If
            Case 2
                GenerateBILL_A4(rtn, bolInv, False)
                Exit Sub
            Case 3
                A4 = ""
                StringA4Type = RegOpenKeyEx(&H80000002, "Software\4Lodge\server", 0, 1, hKey)
                StringA4Type = QueryValueEx(hKey, "A4type", A4)
                RegCloseKey(hKey)
                If A4 = "" Then
                Else
                    A4Type = CInt(A4)
                End If

                If (Math.Abs(A4Type And 1)) Then
                    For Each inch In Printers
                        If LCase(inch.DeviceName) = LCase(printerPOS) Then
                            Printer = inch
                            gObject = Printer
                            Exit For
                        End If
                    Next

                Else
                    GenerateBILL_A4(rtn, bolInv, False)
                    Exit Sub
                End If

        End Select

        ' The logo's width and height are halved together until the width fits 3600 twips, keeping
        ' its proportions; for example, 9000 by 3000 becomes 4500 by 1500, then 2250 by 750. It is
        ' then drawn at x = (3600 - 2250) / 2 = 675, and pheight keeps the scaled height so later
        ' text can start below it.
        gLogo = getRegKey("printerPOSLogo")

        If gLogo Then
            If File.Exists("C:\elveRio\4LODGELOGOSLIP.bmp") Then
                Picture1.Image = System.Drawing.Image.FromFile("C:\elveRio\4LODGELOGOSLIP.bmp")
                pwidth = VB6.PixelsToTwipsX(Picture1.Width)
                pheight = VB6.PixelsToTwipsY(Picture1.Height)
                Do While pwidth > 3600
                    pwidth = pwidth / 2
                    pheight = pheight / 2
                Loop
                gObject.PaintPicture(Picture1.Image, (3600 - pwidth) / 2, 0, pwidth, pheight)
            End If
        End If


        Call check_RS1()

        ' rs1 keeps the company row open for the rest of the bill, because the tax rate and tax
        ' word are read from it again when the VAT line is built.
        rs1.Open("exec qryComp", Cnn)


' The error handler resumes here once, with the page dropped and pheight 0, so the bill is printed
' again from the header without a logo gap.
SkipPrinterLogo:
        ' Centring pads with (40 - length) / 2 spaces, and CShort rounds halves to even; a
        ' 24-character name gets 8 spaces, and a 25-character name gets 7.5, which rounds to 8.
        mymsg = New String(" ", CShort((40 - Len(rs1("Company_Name").Value)) / 2)) & rs1("Company_Name").Value
        ' A non-zero pheight pushes CurrentY down by the logo height so the header does not
        ' overprint the picture.
        If pheight > 0 Then
            gObject.PSet(0, gObject.CurrentY + pheight)

        End If
        gObject.Print(mymsg)


        mymsg = rs1("Company_PhysicalAddress").Value
        If mymsg <> "" Then
            mymsg = New String(" ", CShort((40 - Len(mymsg)) / 2)) & mymsg
            gObject.Print(mymsg)
        End If

        mymsg = "Phone No.    : " & rs1("Company_Telephone").Value
        If mymsg <> "" Then
            mymsg = New String(" ", CShort((40 - Len(mymsg)) / 2)) & mymsg
            gObject.Print(mymsg)
        End If

        If bolInv Then
            mymsg = "TAX INVOICE"
        Else
            mymsg = "PRO-FORMA INVOICE"
        End If

        If mymsg <> "" Then
            mymsg = New String(" ", CShort((40 - Len(mymsg)) / 2)) & mymsg
            gObject.Print(mymsg)
        End If

        mymsg = "VAT Reg. NR : " & rs1("Company_TaxNumber").Value
        If mymsg <> "" Then
            ' Only the first 40 characters are counted when centring, so a long tax number still
            ' gives a pad count of zero or more, while the full text is printed.
            mymsg = New String(" ", CShort((40 - Len(Strings.Left(mymsg, 40))) / 2)) & mymsg
            gObject.Print(mymsg)
        End If

        mymsg = New String(" ", 2) & New String("-", 38)
        gObject.Print(mymsg)


        Dim maxLen As Object
        linespace = 3600 - gRight
        numText = 0


        xorientation = 0

        Dim k, clen As Object


        Call check_RS()
        ' Only charges joined to a restaurantorder row for this rtn appear, and GROUP BY folds
        ' repeated rows for one charge into one. The charge date is converted with SQL Server
        ' style 102 (yyyy.mm.dd) and the dots are replaced, giving yyyy/mm/dd.
        rs.Open("SELECT archive.guest_id, archive.room_no, archive.checkout_date, charges.trans_no, archive.total, transaction_type.description, archive.room_trans_no, charges.amount, replace(convert(NVARCHAR, charges.charge_date, 102), '.', '/') as charge_date FROM restaurantorder INNER JOIN (archive INNER JOIN (charges INNER JOIN transaction_type ON charges.trans_code = transaction_type.trans_code) ON archive.room_trans_no = charges.room_trans_no) ON restaurantorder.restaurant_trans_no = charges.trans_no GROUP BY archive.guest_id, archive.room_no, archive.checkout_date, charges.trans_no, archive.total, transaction_type.description, archive.room_trans_no, charges.amount, charges.charge_date HAVING (((archive.room_trans_no)=" & rtn & "));", Cnn)
        ' With no matching charges, the section heading and rows are skipped, but the divider and
        ' the totals below still print.
        If (rs.BOF Or rs.EOF) Then
        Else
            mymsg = New String(" ", CShort((40 - Len(" Extra Charges ")) / 2)) & " Extra Charges "
            If pheight > 0 Then
                gObject.PSet(0, gObject.CurrentY + pheight)

            End If
            gObject.Print(mymsg)
            mymsg = New String(" ", 2) & New String("-", 38)
            gObject.Print(mymsg)

            Do While Not rs.EOF
                mymsg = ""
                mymsg = mymsg & rs("description").Value
                mymsg = New String(" ", 2) & mymsg
                ' Each charge prints its description and amount line in black, and the blank
                ' spacer line after it is printed with the colour switched to white.
                gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
                gObject.Print(mymsg)
                pheight = gObject.CurrentY
                gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
                mymsg = FormatCurrency(rs("amount").Value, 2) & "  charged on  "

                mymsg = New String(" ", 10 - Len(mymsg)) & mymsg
                mymsg = mymsg & rs("charge_date").Value
                gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
                gObject.Print(mymsg)
                gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
                gObject.Print("")
                rs.MoveNext()
            Loop
        End If

        gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
        mymsg = New String(" ", 2) & New String("-", 38)
        gObject.Print(mymsg)


        ' Values are right-aligned so the whole line is 40 characters; "  Total Extra Charge :" is
        ' 22 characters, so an 8-character amount gets 40 - 22 - 8 = 10 spaces between them.
        mymsg = "Total Extra Charge :"
        mymsg = New String(" ", 2) & mymsg
        mymsg = mymsg & New String(" ", 40 - Len(mymsg) - Len(FormatCurrency(frmCheckout.Label4.Text, 2))) & FormatCurrency(frmCheckout.Label4.Text, 2)
        gObject.Print(mymsg)

        mymsg = "Room Amount  :"
        mymsg = New String(" ", 2) & mymsg
        mymsg = mymsg & New String(" ", 40 - Len(mymsg) - Len(FormatCurrency(frmCheckout.Label3.Text, 2))) & FormatCurrency(frmCheckout.Label3.Text, 2)
        gObject.Print(mymsg)

        mymsg = "Deposit      :"
        mymsg = New String(" ", 2) & mymsg
        mymsg = mymsg & New String(" ", 40 - Len(mymsg) - Len(FormatCurrency(frmCheckout.lbldep.Text, 2))) & FormatCurrency(frmCheckout.lbldep.Text, 2)
        gObject.Print(mymsg)

        ' The printed total is frmCheckout's TotalPayable minus the deposit label, both converted
        ' with CDec, so both must hold numeric text.
        mymsg = "Totals       :"
        mymsg = New String(" ", 2) & mymsg
        mymsg = mymsg & New String(" ", 40 - Len(mymsg) - Len(FormatCurrency(CDec(frmCheckout.TotalPayable.Text) - CDec(frmCheckout.lbldep.Text), 2))) & FormatCurrency(CDec(frmCheckout.TotalPayable.Text) - CDec(frmCheckout.lbldep.Text), 2)
        gObject.Print(mymsg)

        'vat
        Dim vat As Object
        ' Tax is taken out of a tax-inclusive balance as amount - amount / (1 + rate / 100); for
        ' example, 1150 at 15 gives 1150 - 1000 = 150. A balance of zero or less gives 0, and the
        ' line is printed only when Company_TaxPer is above zero, labelled "VAT" when
        ' Company_TaxWord is null.
        If rs1("Company_TaxPer").Value > 0 Then
            vat = CDec(frmCheckout.TotalPayable.Text) - CDec(frmCheckout.lbldep.Text)
            vat = IIf(vat <= 0, 0, vat)
            vat = FormatCurrency((vat * 1) - ((vat * 1) / (1 + (rs1("Company_TaxPer").Value / 100))), 2)

            mymsg = IIf(IsDBNull(rs1("Company_TaxWord").Value), "VAT", rs1("Company_TaxWord").Value) & " :"
            mymsg = New String(" ", 2) & mymsg
            mymsg = mymsg & New String(" ", 40 - Len(mymsg) - Len(FormatCurrency(vat, 2))) & FormatCurrency(vat, 2)
            gObject.Print(mymsg)

        End If


        mymsg = New String(" ", 2) & New String("-", 38)
        gObject.Print(mymsg)


        mymsg = "Date        :  "
        mymsg = New String(" ", 2) & mymsg & VB6.Format(frmCheckout.CheckoutDate.Text, "ddd dd mm,yyyy")
        gObject.Print(mymsg)

        mymsg = "Trans. No   :  "
        mymsg = New String(" ", 2) & mymsg & frmCheckout.RTNo.Text
        gObject.Print(mymsg)

        Call check_RStemp()
        Dim cmdRoom As New ADODB.Command
        cmdRoom.ActiveConnection = Cnn
        ' The room type code is looked up by room number through a parameter. It is appended only
        ' when RecordCount is above zero; otherwise the room number prints alone.
        cmdRoom.CommandText = "select room_type.typeCode, room_type.typeID, room.typeID from room_type, room where room_type.typeID = room.typeID and room.room_no = ?"
        cmdRoom.Parameters.Append(cmdRoom.CreateParameter("room_no", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, frmCheckout.RoomNo.Text))
        rstemp.Open(cmdRoom)

        If rstemp.RecordCount > 0 Then
            mymsg = "Room No     :  "
            mymsg = New String(" ", 2) & mymsg & frmCheckout.RoomNo.Text & " - " & rstemp("typeCode").Value
            gObject.Print(mymsg)
        Else
            mymsg = "Room No     :  "
            mymsg = New String(" ", 2) & mymsg & frmCheckout.RoomNo.Text
            gObject.Print(mymsg)
        End If

        mymsg = "Room Rate   :  "
        mymsg = New String(" ", 2) & mymsg & frmCheckout.strRATE
        gObject.Print(mymsg)


        mymsg = "No. of Days :  "
        mymsg = New String(" ", 2) & mymsg & frmCheckout.strLOS
        gObject.Print(mymsg)

        mymsg = "Guest ID    :  "
        mymsg = New String(" ", 2) & mymsg & frmCheckout.GuestNo.Text
        gObject.Print(mymsg)

        mymsg = "Tracking No :  "
        mymsg = New String(" ", 2) & mymsg & frmCheckout.lblORNo.Text
        gObject.Print(mymsg)
        gObject.Print("")

        mymsg = New String(" ", 2) & New String("-", 38)
        gObject.Print(mymsg)

        Call check_RS2()
        Dim cmdGuest As New ADODB.Command
        cmdGuest.ActiveConnection = Cnn
        ' The guest row is fetched by the ID shown on frmCheckout, and its first name, last name
        ' and address are printed in upper case.
        cmdGuest.CommandText = "select * from guest where guest_id = ?"
        cmdGuest.Parameters.Append(cmdGuest.CreateParameter("guest_id", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, frmCheckout.GuestNo.Text))
        rs2.Open(cmdGuest)

        mymsg = New String(" ", 2) & "Customer : " & UCase(rs2("first_name").Value) & " " & UCase(rs2("last_name").Value)
        gObject.Print(mymsg)

        mymsg = New String(" ", 2) & "Address : " & UCase(rs2("address").Value)
        gObject.Print(mymsg)

        mymsg = New String(" ", 2) & New String("-", 38)
        gObject.Print(mymsg)


        'my receipt msg
        mymsg = "Copyright ELVERIO 2007"
        If mymsg <> "" Then
            mydiv = (40 - Len(mymsg)) / 2
            ' This second assignment replaces the 40-character pad with one based on the
            ' configured slip width; the closing text is 22 characters, so a 42-character slip
            ' gives (42 - 22) / 2 = 10 spaces.
            mydiv = (printerLineWidth - Len(Strings.Left("Copyright ELVERIO 2007", printerLineWidth))) / 2
            mymsg = New String(" ", mydiv) & mymsg
            gObject.Print(mymsg)
        End If


        'end my receipt mst

        For c = 0 To 5
            gObject.Print("")
        Next

        ' After six blank lines, printPOSCut selects the control font gFontNameControl at size 12
        ' and prints "P". Without it, printerLines blank lines are printed in white instead.
        Select Case rc
            Case 0 ' Print
                Exit Sub
            Case Else
                If printPOSCut Then
                    gObject.FontName = gFontNameControl
                    gObject.FontSize = "12"
                    gObject.Print("P")
                Else
                    gObject.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.White)
                    For x = 1 To printerLines
                        gObject.Print(" ")
                    Next
                End If
        End Select
        ' EndDoc sends the finished slip to gObject's printer; nothing is output until this call.
        gObject.EndDoc()

        Exit Sub

ErrorHandler:
        ' Error 5 skips only the failing statement. Any other error shows a message, drops the lines
        ' printed so far and reprints once from the header; an error again in the reprint ends the
        ' bill after its message.
        If Err.Number = 5 Then 'fopen
            Resume Next
        End If
        MsgBox(Err.Number & Err.Description)
        gObject.KillDoc()
        If bolRetried Then Exit Sub
        bolRetried = True
        pheight = 0
        Resume SkipPrinterLogo
    End Sub
End Class
