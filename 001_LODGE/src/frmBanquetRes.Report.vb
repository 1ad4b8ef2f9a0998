' Builds a printable banquet reservation document from the form's current entries and the company
' record, then displays it. GenerateReport fills named text objects in two sections of a
' cryReserveBanquet report. Reservation details come from the form's controls, and letterhead
' values come from the company table read through rs1. If a body template file exists, its
' numbered placeholders are filled with deposit and banking values and the result becomes the
' report body. The report then goes to the viewer on frmReportShow, shown modally.
Partial Friend Class frmBanquetRes
    Inherits System.Windows.Forms.Form

    Private Sub GenerateReport(ByRef resNo As Integer)
        Dim FSO As Scripting.FileSystemObject
        Dim total As String
        Dim f As Object
        FSO = New Scripting.FileSystemObject
        Dim Report As Object

        Dim fileTS As Object
        Dim filePath, fileContents As Object

        Report = New cryReserveBanquet

        ' check_RS1 runs before rs1 is opened on the company query; every company value below
        ' comes from the row the recordset is on after Open.
        check_RS1()
        rs1.Open("select * from company", Cnn)

        CType(Report.ReportDefinition.Sections("Section8").ReportObjects("lbld"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = CStr(Now())

        CType(Report.ReportDefinition.Sections("Section6").ReportObjects("lblSDate"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = txtDateReserved.Text
        CType(Report.ReportDefinition.Sections("Section6").ReportObjects("lblChIn"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Combo1.Text
        CType(Report.ReportDefinition.Sections("Section6").ReportObjects("lblChOut"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Combo2.Text
        CType(Report.ReportDefinition.Sections("Section6").ReportObjects("lblEDate"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = txtTimeServed.Text
        CType(Report.ReportDefinition.Sections("Section6").ReportObjects("lblCDate"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = txtConfirmDate.Text
        ' A null company field prints as a single space; the two address fields also have CRLF
        ' breaks turned into spaces so each prints on one line.
        CType(Report.ReportDefinition.Sections("Section8").ReportObjects("lblComp"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = IIf(IsDBNull(rs1.Fields("Company_Name").Value), " ", rs1.Fields("Company_Name").Value)
        CType(Report.ReportDefinition.Sections("Section8").ReportObjects("lblAddPh"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Replace(IIf(IsDBNull(rs1.Fields("Company_PhysicalAddress").Value), " ", rs1.Fields("Company_PhysicalAddress").Value), vbCrLf, " ")
        CType(Report.ReportDefinition.Sections("Section8").ReportObjects("lblAddPo"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = Replace(IIf(IsDBNull(rs1.Fields("Company_PostalAddress").Value), " ", rs1.Fields("Company_PostalAddress").Value), vbCrLf, " ")
        CType(Report.ReportDefinition.Sections("Section8").ReportObjects("lblTel"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = IIf(IsDBNull(rs1.Fields("Company_Telephone").Value), " ", rs1.Fields("Company_Telephone").Value)
        CType(Report.ReportDefinition.Sections("Section8").ReportObjects("lblFax"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = IIf(IsDBNull(rs1.Fields("Company_Fax").Value), " ", rs1.Fields("Company_Fax").Value)
        ' Client name, address and contact number are upper-cased, and the salutation reuses the
        ' same upper-cased name.
        CType(Report.ReportDefinition.Sections("Section8").ReportObjects("lblName"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = UCase(txtClient.Text)
        CType(Report.ReportDefinition.Sections("Section8").ReportObjects("lblAdd"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = UCase(txtAddress.Text)
        CType(Report.ReportDefinition.Sections("Section8").ReportObjects("lblCTel"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = UCase(txtContactNo.Text)
        CType(Report.ReportDefinition.Sections("Section8").ReportObjects("lblDear"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "Dear " & UCase(txtClient.Text)
        CType(Report.ReportDefinition.Sections("Section6").ReportObjects("lblFunction"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = cboFunc.Text
        CType(Report.ReportDefinition.Sections("Section6").ReportObjects("lblSetup"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = cboSetup.Text
        CType(Report.ReportDefinition.Sections("Section6").ReportObjects("lblBackDrop"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = txtBackdrop.Text
        CType(Report.ReportDefinition.Sections("Section6").ReportObjects("lblLocation"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = cboLoc.Text
        CType(Report.ReportDefinition.Sections("Section6").ReportObjects("lblPAX"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = lblCap.Text
        CType(Report.ReportDefinition.Sections("Section6").ReportObjects("lblEng"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = cboEng.Text
        CType(Report.ReportDefinition.Sections("Section6").ReportObjects("lblMeal"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = cboMealType.Text
        CType(Report.ReportDefinition.Sections("Section6").ReportObjects("lblDesc"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = cboMealDes.Text
        ' An empty price or deposit prints the literal "R 0.00"; other values go through
        ' FormatCurrency, which follows the system currency settings.
        CType(Report.ReportDefinition.Sections("Section6").ReportObjects("lblPrice"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = IIf(lblMealPrice.Text = "", "R 0.00", FormatCurrency(lblMealPrice.Text, 2))
        CType(Report.ReportDefinition.Sections("Section6").ReportObjects("lblQty"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = txtQuantity.Text
        CType(Report.ReportDefinition.Sections("Section6").ReportObjects("lblDeposit"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = IIf(txtDep.Text = "", "R 0.00", FormatCurrency(txtDep.Text, 2))
        ' Balance is amount minus deposit, with empty text counted as 0; total is a String, so
        ' "1000" and "250" convert implicitly to give "750", later formatted as currency.
        total = IIf(lblAmount.Text = "", 0, lblAmount.Text)
        total = total - IIf(txtDep.Text = "", 0, txtDep.Text)
        CType(Report.ReportDefinition.Sections("Section6").ReportObjects("lblTotal"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = IIf(total = "", "R 0.00", FormatCurrency(total, 2))
        CType(Report.ReportDefinition.Sections("Section6").ReportObjects("lblBy"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = UCase(userLogin)

        ' The template must be 4LODGE_BANQUET.txt in the application folder; without it the body
        ' label keeps its design-time text.
        filePath = Microsoft.VisualBasic.Compatibility.VB6.Support.GetPath & "\4LODGE_BANQUET.txt"
        If FSO.FileExists(filePath) Then
            fileTS = FSO.OpenTextFile(filePath, Scripting.IOMode.ForReading, True, Scripting.Tristate.TristateFalse)
            fileContents = fileTS.ReadAll
            ' #1 becomes the deposit percent plus "% ", #2 the account number and bank name, #3
            ' the formatted amount, #4 a due date, #5 the deposit due; this block converts
            ' lblAmount.Text with CDec directly, so it expects numeric text.
            fileContents = Replace(fileContents, "#1", rs1.Fields("Company_DepositPercent").Value & "% ")
            fileContents = Replace(fileContents, "#2", ": " & rs1.Fields("Company_AccountNumber").Value & " Bank Name: " & rs1.Fields("Company_BankName").Value)
            fileContents = Replace(fileContents, "#3", FormatCurrency(CDec(lblAmount.Text), 2))
            ' With Company_DepositDays of 7, the placeholder becomes the date a week from today,
            ' turned into text by Replace.
            fileContents = Replace(fileContents, "#4", Today.AddDays(rs1.Fields("Company_DepositDays").Value))
            f = CDec(lblAmount.Text)
            ' Deposit due is amount times percent over 100: 1000 at 10 percent gives 100.
            fileContents = Replace(fileContents, "#5", FormatCurrency((f * rs1.Fields("Company_DepositPercent").Value) / 100, 2))
            ' Each CRLF pair in the template becomes a lone carriage return before the body text
            ' is set.
            fileContents = Replace(fileContents, vbCrLf, vbCr)
            Report.lblBody.SetText(fileContents)
        End If
        ' The default cursor is restored before ShowDialog, which blocks until the viewer closes.
        frmReportShow.CrViewer1.ReportSource = Report
        frmReportShow.CrViewer1.Refresh()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        frmReportShow.ShowDialog()
    End Sub

End Class
