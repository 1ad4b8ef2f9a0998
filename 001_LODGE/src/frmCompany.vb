Option Strict Off
Option Explicit On
''' <summary>
''' Hotel details: edits the single company row (addresses, phones, tax, bank, check-in/out and
''' cut-off times, night audit, billing mode, deposit terms, the compulsory guest fields). The
''' company name belongs to the licence, so it is only shown here; "Change..." asks for a new one
''' through FrmChangeCompanyName.
''' </summary>
Friend Class frmCompany
    Dim iCompanyID As Short
    Dim sCompul As String

    Private Sub frmCompany_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            check_RStemp()
            rstemp.Open("select * from company", Cnn)
            If rstemp.RecordCount = 0 Then Exit Sub
            iCompanyID = rstemp.Fields("CompanyID").Value
            txtName.Text = rstemp.Fields("Company_Name").Value & ""
            txtName.ReadOnly = True
            txtPhysical.Text = rstemp.Fields("Company_PhysicalAddress").Value & ""
            txtPostal.Text = rstemp.Fields("Company_PostalAddress").Value & ""
            txtTelephone.Text = rstemp.Fields("Company_Telephone").Value & ""
            txtFax.Text = rstemp.Fields("Company_Fax").Value & ""
            txtEmail.Text = rstemp.Fields("Company_Email").Value & ""
            txtTaxNumber.Text = rstemp.Fields("Company_TaxNumber").Value & ""
            txtTaxPer.Text = FormatNumber(rstemp.Fields("Company_TaxPer").Value, 2)
            txtTaxWord.Text = rstemp.Fields("Company_TaxWord").Value & ""
            txtBankName.Text = rstemp.Fields("Company_BankName").Value & ""
            txtAccountNumber.Text = rstemp.Fields("Company_AccountNumber").Value & ""
            txtBranchCode.Text = rstemp.Fields("Company_BranchCode").Value & ""
            txtBranchName.Text = rstemp.Fields("Company_BranchName").Value & ""
            txtCI.Text = rstemp.Fields("Company_CI").Value & ""
            txtCO.Text = rstemp.Fields("Company_CO").Value & ""
            txtCICutOff.Text = rstemp.Fields("Company_CI_CutOff").Value & ""
            txtCOCutOff.Text = rstemp.Fields("Company_CO_CutOff").Value & ""
            txtNightAudit.Text = rstemp.Fields("Company_NightAudit").Value & ""
            txtNightAuditCutOff.Text = rstemp.Fields("Company_NightAudit_CutOff").Value & ""
            txtDepositPercent.Text = FormatNumber(rstemp.Fields("Company_DepositPercent").Value, 2)
            txtDepositDays.Text = rstemp.Fields("Company_DepositDays").Value
            chkCalPeriod.Checked = (rstemp.Fields("Company_CalPeriod").Value = 1)
            chkLateArrivals.Checked = rstemp.Fields("Company_ChargeForLateArrivals").Value
            chkTourLevy.Checked = rstemp.Fields("Company_ChargeTourLevy").Value
            chkZeroRate.Checked = rstemp.Fields("Company_ZeroRate").Value
            sCompul = rstemp.Fields("Company_Compul").Value & ""
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmCompany_Load" & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' True for a time written as HHMM, e.g. "1400"; the code reads it as Left(2) ":" Right(2).
    ''' </summary>
    Private Function IsHHMM(ByVal s As String) As Boolean
        IsHHMM = Len(s) = 4 And IsNumeric(s) And InStr(s, ".") = 0 And InStr(s, "-") = 0
        If IsHHMM Then IsHHMM = CInt(Strings.Left(s, 2)) < 24 And CInt(Strings.Right(s, 2)) < 60
    End Function

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Dim txt As System.Windows.Forms.TextBox
        For Each txt In New System.Windows.Forms.TextBox() {txtTaxPer, txtDepositPercent, txtDepositDays}
            If Not IsNumeric(txt.Text) Then
                MsgBox("Please enter a number!", MsgBoxStyle.Information)
                txt.Focus()
                Exit Sub
            End If
        Next
        For Each txt In New System.Windows.Forms.TextBox() {txtCICutOff, txtCOCutOff, txtNightAudit, txtNightAuditCutOff}
            If Not IsHHMM(txt.Text) Then
                MsgBox("Please enter the time as HHMM, e.g. 1400!", MsgBoxStyle.Information)
                txt.Focus()
                Exit Sub
            End If
        Next
        Try
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = Cnn
            cmd.CommandText = "UPDATE company SET Company_PhysicalAddress = ?, Company_PostalAddress = ?, Company_Telephone = ?, Company_Fax = ?, Company_Email = ?, Company_TaxNumber = ?, Company_TaxPer = ?, Company_TaxWord = ?, Company_BankName = ?, Company_AccountNumber = ?, Company_BranchCode = ?, Company_BranchName = ?, Company_CI = ?, Company_CO = ?, Company_CI_CutOff = ?, Company_CO_CutOff = ?, Company_NightAudit = ?, Company_NightAudit_CutOff = ?, Company_DepositPercent = ?, Company_DepositDays = ?, Company_CalPeriod = ?, Company_ChargeForLateArrivals = ?, Company_ChargeTourLevy = ?, Company_ZeroRate = ?, Company_Compul = ? WHERE CompanyID = ?"
            For Each txt In New System.Windows.Forms.TextBox() {txtPhysical, txtPostal, txtTelephone, txtFax, txtEmail, txtTaxNumber}
                cmd.Parameters.Append(cmd.CreateParameter(txt.Name, ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, txt.Text))
            Next
            cmd.Parameters.Append(cmd.CreateParameter("TaxPer", ADODB.DataTypeEnum.adNumeric, ADODB.ParameterDirectionEnum.adParamInput, 0, txtTaxPer.Text))
            For Each txt In New System.Windows.Forms.TextBox() {txtTaxWord, txtBankName, txtAccountNumber, txtBranchCode, txtBranchName, txtCI, txtCO, txtCICutOff, txtCOCutOff, txtNightAudit, txtNightAuditCutOff}
                cmd.Parameters.Append(cmd.CreateParameter(txt.Name, ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, txt.Text))
            Next
            cmd.Parameters.Append(cmd.CreateParameter("DepositPercent", ADODB.DataTypeEnum.adNumeric, ADODB.ParameterDirectionEnum.adParamInput, 0, txtDepositPercent.Text))
            cmd.Parameters.Append(cmd.CreateParameter("DepositDays", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, txtDepositDays.Text))
            cmd.Parameters.Append(cmd.CreateParameter("CalPeriod", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, IIf(chkCalPeriod.Checked, 1, 0)))
            cmd.Parameters.Append(cmd.CreateParameter("LateArrivals", ADODB.DataTypeEnum.adBoolean, ADODB.ParameterDirectionEnum.adParamInput, 0, chkLateArrivals.Checked))
            cmd.Parameters.Append(cmd.CreateParameter("TourLevy", ADODB.DataTypeEnum.adBoolean, ADODB.ParameterDirectionEnum.adParamInput, 0, chkTourLevy.Checked))
            cmd.Parameters.Append(cmd.CreateParameter("ZeroRate", ADODB.DataTypeEnum.adBoolean, ADODB.ParameterDirectionEnum.adParamInput, 0, chkZeroRate.Checked))
            cmd.Parameters.Append(cmd.CreateParameter("Compul", ADODB.DataTypeEnum.adLongVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 0, sCompul))
            cmd.Parameters.Append(cmd.CreateParameter("CompanyID", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, iCompanyID))
            cmd.Execute()
            Me.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmdCompul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCompul.Click
        frmCompul.getCompul(iCompanyID, sCompul)
    End Sub

    Private Sub cmdChangeCompanyName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChangeCompanyName.Click
        cmdChangeCompanyName.Enabled = False
        FrmChangeCompanyName.ShowDialog(Me)
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Dispose()
    End Sub
End Class
