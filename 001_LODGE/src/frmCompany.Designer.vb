<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCompany
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblName = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblPhysical = New System.Windows.Forms.Label
        Me.txtPhysical = New System.Windows.Forms.TextBox
        Me.lblPostal = New System.Windows.Forms.Label
        Me.txtPostal = New System.Windows.Forms.TextBox
        Me.lblTelephone = New System.Windows.Forms.Label
        Me.txtTelephone = New System.Windows.Forms.TextBox
        Me.lblFax = New System.Windows.Forms.Label
        Me.txtFax = New System.Windows.Forms.TextBox
        Me.lblEmail = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.lblTaxNumber = New System.Windows.Forms.Label
        Me.txtTaxNumber = New System.Windows.Forms.TextBox
        Me.lblTaxPer = New System.Windows.Forms.Label
        Me.txtTaxPer = New System.Windows.Forms.TextBox
        Me.lblTaxWord = New System.Windows.Forms.Label
        Me.txtTaxWord = New System.Windows.Forms.TextBox
        Me.lblBankName = New System.Windows.Forms.Label
        Me.txtBankName = New System.Windows.Forms.TextBox
        Me.lblAccountNumber = New System.Windows.Forms.Label
        Me.txtAccountNumber = New System.Windows.Forms.TextBox
        Me.lblBranchCode = New System.Windows.Forms.Label
        Me.txtBranchCode = New System.Windows.Forms.TextBox
        Me.lblBranchName = New System.Windows.Forms.Label
        Me.txtBranchName = New System.Windows.Forms.TextBox
        Me.lblCI = New System.Windows.Forms.Label
        Me.txtCI = New System.Windows.Forms.TextBox
        Me.lblCO = New System.Windows.Forms.Label
        Me.txtCO = New System.Windows.Forms.TextBox
        Me.lblCICutOff = New System.Windows.Forms.Label
        Me.txtCICutOff = New System.Windows.Forms.TextBox
        Me.lblCOCutOff = New System.Windows.Forms.Label
        Me.txtCOCutOff = New System.Windows.Forms.TextBox
        Me.lblNightAudit = New System.Windows.Forms.Label
        Me.txtNightAudit = New System.Windows.Forms.TextBox
        Me.lblNightAuditCutOff = New System.Windows.Forms.Label
        Me.txtNightAuditCutOff = New System.Windows.Forms.TextBox
        Me.lblDepositPercent = New System.Windows.Forms.Label
        Me.txtDepositPercent = New System.Windows.Forms.TextBox
        Me.lblDepositDays = New System.Windows.Forms.Label
        Me.txtDepositDays = New System.Windows.Forms.TextBox
        Me.chkCalPeriod = New System.Windows.Forms.CheckBox
        Me.chkLateArrivals = New System.Windows.Forms.CheckBox
        Me.chkTourLevy = New System.Windows.Forms.CheckBox
        Me.chkZeroRate = New System.Windows.Forms.CheckBox
        Me.cmdChangeCompanyName = New System.Windows.Forms.Button
        Me.cmdCompul = New System.Windows.Forms.Button
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(16, 17)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(120, 17)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Company Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(136, 14)
        Me.txtName.MaxLength = 255
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(200, 20)
        Me.txtName.TabIndex = 1
        '
        'lblPhysical
        '
        Me.lblPhysical.Location = New System.Drawing.Point(16, 43)
        Me.lblPhysical.Name = "lblPhysical"
        Me.lblPhysical.Size = New System.Drawing.Size(120, 17)
        Me.lblPhysical.TabIndex = 2
        Me.lblPhysical.Text = "Physical Address"
        '
        'txtPhysical
        '
        Me.txtPhysical.Location = New System.Drawing.Point(136, 40)
        Me.txtPhysical.MaxLength = 255
        Me.txtPhysical.Name = "txtPhysical"
        Me.txtPhysical.Size = New System.Drawing.Size(280, 40)
        Me.txtPhysical.TabIndex = 3
        Me.txtPhysical.Multiline = True
        '
        'lblPostal
        '
        Me.lblPostal.Location = New System.Drawing.Point(16, 89)
        Me.lblPostal.Name = "lblPostal"
        Me.lblPostal.Size = New System.Drawing.Size(120, 17)
        Me.lblPostal.TabIndex = 4
        Me.lblPostal.Text = "Postal Address"
        '
        'txtPostal
        '
        Me.txtPostal.Location = New System.Drawing.Point(136, 86)
        Me.txtPostal.MaxLength = 255
        Me.txtPostal.Name = "txtPostal"
        Me.txtPostal.Size = New System.Drawing.Size(280, 40)
        Me.txtPostal.TabIndex = 5
        Me.txtPostal.Multiline = True
        '
        'lblTelephone
        '
        Me.lblTelephone.Location = New System.Drawing.Point(16, 135)
        Me.lblTelephone.Name = "lblTelephone"
        Me.lblTelephone.Size = New System.Drawing.Size(120, 17)
        Me.lblTelephone.TabIndex = 6
        Me.lblTelephone.Text = "Telephone"
        '
        'txtTelephone
        '
        Me.txtTelephone.Location = New System.Drawing.Point(136, 132)
        Me.txtTelephone.MaxLength = 100
        Me.txtTelephone.Name = "txtTelephone"
        Me.txtTelephone.Size = New System.Drawing.Size(280, 20)
        Me.txtTelephone.TabIndex = 7
        '
        'lblFax
        '
        Me.lblFax.Location = New System.Drawing.Point(16, 161)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(120, 17)
        Me.lblFax.TabIndex = 8
        Me.lblFax.Text = "Fax"
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(136, 158)
        Me.txtFax.MaxLength = 100
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(280, 20)
        Me.txtFax.TabIndex = 9
        '
        'lblEmail
        '
        Me.lblEmail.Location = New System.Drawing.Point(16, 187)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(120, 17)
        Me.lblEmail.TabIndex = 10
        Me.lblEmail.Text = "E-mail"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(136, 184)
        Me.txtEmail.MaxLength = 255
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(280, 20)
        Me.txtEmail.TabIndex = 11
        '
        'lblTaxNumber
        '
        Me.lblTaxNumber.Location = New System.Drawing.Point(16, 213)
        Me.lblTaxNumber.Name = "lblTaxNumber"
        Me.lblTaxNumber.Size = New System.Drawing.Size(120, 17)
        Me.lblTaxNumber.TabIndex = 12
        Me.lblTaxNumber.Text = "Tax Number"
        '
        'txtTaxNumber
        '
        Me.txtTaxNumber.Location = New System.Drawing.Point(136, 210)
        Me.txtTaxNumber.MaxLength = 100
        Me.txtTaxNumber.Name = "txtTaxNumber"
        Me.txtTaxNumber.Size = New System.Drawing.Size(280, 20)
        Me.txtTaxNumber.TabIndex = 13
        '
        'lblTaxPer
        '
        Me.lblTaxPer.Location = New System.Drawing.Point(16, 239)
        Me.lblTaxPer.Name = "lblTaxPer"
        Me.lblTaxPer.Size = New System.Drawing.Size(120, 17)
        Me.lblTaxPer.TabIndex = 14
        Me.lblTaxPer.Text = "Tax %"
        '
        'txtTaxPer
        '
        Me.txtTaxPer.Location = New System.Drawing.Point(136, 236)
        Me.txtTaxPer.MaxLength = 100
        Me.txtTaxPer.Name = "txtTaxPer"
        Me.txtTaxPer.Size = New System.Drawing.Size(280, 20)
        Me.txtTaxPer.TabIndex = 15
        '
        'lblTaxWord
        '
        Me.lblTaxWord.Location = New System.Drawing.Point(16, 265)
        Me.lblTaxWord.Name = "lblTaxWord"
        Me.lblTaxWord.Size = New System.Drawing.Size(120, 17)
        Me.lblTaxWord.TabIndex = 16
        Me.lblTaxWord.Text = "Tax Word"
        '
        'txtTaxWord
        '
        Me.txtTaxWord.Location = New System.Drawing.Point(136, 262)
        Me.txtTaxWord.MaxLength = 100
        Me.txtTaxWord.Name = "txtTaxWord"
        Me.txtTaxWord.Size = New System.Drawing.Size(280, 20)
        Me.txtTaxWord.TabIndex = 17
        '
        'lblBankName
        '
        Me.lblBankName.Location = New System.Drawing.Point(16, 291)
        Me.lblBankName.Name = "lblBankName"
        Me.lblBankName.Size = New System.Drawing.Size(120, 17)
        Me.lblBankName.TabIndex = 18
        Me.lblBankName.Text = "Bank Name"
        '
        'txtBankName
        '
        Me.txtBankName.Location = New System.Drawing.Point(136, 288)
        Me.txtBankName.MaxLength = 100
        Me.txtBankName.Name = "txtBankName"
        Me.txtBankName.Size = New System.Drawing.Size(280, 20)
        Me.txtBankName.TabIndex = 19
        '
        'lblAccountNumber
        '
        Me.lblAccountNumber.Location = New System.Drawing.Point(16, 317)
        Me.lblAccountNumber.Name = "lblAccountNumber"
        Me.lblAccountNumber.Size = New System.Drawing.Size(120, 17)
        Me.lblAccountNumber.TabIndex = 20
        Me.lblAccountNumber.Text = "Account Number"
        '
        'txtAccountNumber
        '
        Me.txtAccountNumber.Location = New System.Drawing.Point(136, 314)
        Me.txtAccountNumber.MaxLength = 100
        Me.txtAccountNumber.Name = "txtAccountNumber"
        Me.txtAccountNumber.Size = New System.Drawing.Size(280, 20)
        Me.txtAccountNumber.TabIndex = 21
        '
        'lblBranchCode
        '
        Me.lblBranchCode.Location = New System.Drawing.Point(440, 17)
        Me.lblBranchCode.Name = "lblBranchCode"
        Me.lblBranchCode.Size = New System.Drawing.Size(170, 17)
        Me.lblBranchCode.TabIndex = 22
        Me.lblBranchCode.Text = "Branch Code"
        '
        'txtBranchCode
        '
        Me.txtBranchCode.Location = New System.Drawing.Point(610, 14)
        Me.txtBranchCode.MaxLength = 100
        Me.txtBranchCode.Name = "txtBranchCode"
        Me.txtBranchCode.Size = New System.Drawing.Size(120, 20)
        Me.txtBranchCode.TabIndex = 23
        '
        'lblBranchName
        '
        Me.lblBranchName.Location = New System.Drawing.Point(440, 43)
        Me.lblBranchName.Name = "lblBranchName"
        Me.lblBranchName.Size = New System.Drawing.Size(170, 17)
        Me.lblBranchName.TabIndex = 24
        Me.lblBranchName.Text = "Branch Name"
        '
        'txtBranchName
        '
        Me.txtBranchName.Location = New System.Drawing.Point(610, 40)
        Me.txtBranchName.MaxLength = 100
        Me.txtBranchName.Name = "txtBranchName"
        Me.txtBranchName.Size = New System.Drawing.Size(120, 20)
        Me.txtBranchName.TabIndex = 25
        '
        'lblCI
        '
        Me.lblCI.Location = New System.Drawing.Point(440, 69)
        Me.lblCI.Name = "lblCI"
        Me.lblCI.Size = New System.Drawing.Size(170, 17)
        Me.lblCI.TabIndex = 26
        Me.lblCI.Text = "Check-In Time"
        '
        'txtCI
        '
        Me.txtCI.Location = New System.Drawing.Point(610, 66)
        Me.txtCI.MaxLength = 100
        Me.txtCI.Name = "txtCI"
        Me.txtCI.Size = New System.Drawing.Size(120, 20)
        Me.txtCI.TabIndex = 27
        '
        'lblCO
        '
        Me.lblCO.Location = New System.Drawing.Point(440, 95)
        Me.lblCO.Name = "lblCO"
        Me.lblCO.Size = New System.Drawing.Size(170, 17)
        Me.lblCO.TabIndex = 28
        Me.lblCO.Text = "Check-Out Time"
        '
        'txtCO
        '
        Me.txtCO.Location = New System.Drawing.Point(610, 92)
        Me.txtCO.MaxLength = 100
        Me.txtCO.Name = "txtCO"
        Me.txtCO.Size = New System.Drawing.Size(120, 20)
        Me.txtCO.TabIndex = 29
        '
        'lblCICutOff
        '
        Me.lblCICutOff.Location = New System.Drawing.Point(440, 121)
        Me.lblCICutOff.Name = "lblCICutOff"
        Me.lblCICutOff.Size = New System.Drawing.Size(170, 17)
        Me.lblCICutOff.TabIndex = 30
        Me.lblCICutOff.Text = "Check-In Cut-Off (HHMM)"
        '
        'txtCICutOff
        '
        Me.txtCICutOff.Location = New System.Drawing.Point(610, 118)
        Me.txtCICutOff.MaxLength = 100
        Me.txtCICutOff.Name = "txtCICutOff"
        Me.txtCICutOff.Size = New System.Drawing.Size(120, 20)
        Me.txtCICutOff.TabIndex = 31
        '
        'lblCOCutOff
        '
        Me.lblCOCutOff.Location = New System.Drawing.Point(440, 147)
        Me.lblCOCutOff.Name = "lblCOCutOff"
        Me.lblCOCutOff.Size = New System.Drawing.Size(170, 17)
        Me.lblCOCutOff.TabIndex = 32
        Me.lblCOCutOff.Text = "Check-Out Cut-Off (HHMM)"
        '
        'txtCOCutOff
        '
        Me.txtCOCutOff.Location = New System.Drawing.Point(610, 144)
        Me.txtCOCutOff.MaxLength = 100
        Me.txtCOCutOff.Name = "txtCOCutOff"
        Me.txtCOCutOff.Size = New System.Drawing.Size(120, 20)
        Me.txtCOCutOff.TabIndex = 33
        '
        'lblNightAudit
        '
        Me.lblNightAudit.Location = New System.Drawing.Point(440, 173)
        Me.lblNightAudit.Name = "lblNightAudit"
        Me.lblNightAudit.Size = New System.Drawing.Size(170, 17)
        Me.lblNightAudit.TabIndex = 34
        Me.lblNightAudit.Text = "Night Audit (HHMM)"
        '
        'txtNightAudit
        '
        Me.txtNightAudit.Location = New System.Drawing.Point(610, 170)
        Me.txtNightAudit.MaxLength = 100
        Me.txtNightAudit.Name = "txtNightAudit"
        Me.txtNightAudit.Size = New System.Drawing.Size(120, 20)
        Me.txtNightAudit.TabIndex = 35
        '
        'lblNightAuditCutOff
        '
        Me.lblNightAuditCutOff.Location = New System.Drawing.Point(440, 199)
        Me.lblNightAuditCutOff.Name = "lblNightAuditCutOff"
        Me.lblNightAuditCutOff.Size = New System.Drawing.Size(170, 17)
        Me.lblNightAuditCutOff.TabIndex = 36
        Me.lblNightAuditCutOff.Text = "Night Audit Cut-Off (HHMM)"
        '
        'txtNightAuditCutOff
        '
        Me.txtNightAuditCutOff.Location = New System.Drawing.Point(610, 196)
        Me.txtNightAuditCutOff.MaxLength = 100
        Me.txtNightAuditCutOff.Name = "txtNightAuditCutOff"
        Me.txtNightAuditCutOff.Size = New System.Drawing.Size(120, 20)
        Me.txtNightAuditCutOff.TabIndex = 37
        '
        'lblDepositPercent
        '
        Me.lblDepositPercent.Location = New System.Drawing.Point(440, 225)
        Me.lblDepositPercent.Name = "lblDepositPercent"
        Me.lblDepositPercent.Size = New System.Drawing.Size(170, 17)
        Me.lblDepositPercent.TabIndex = 38
        Me.lblDepositPercent.Text = "Deposit %"
        '
        'txtDepositPercent
        '
        Me.txtDepositPercent.Location = New System.Drawing.Point(610, 222)
        Me.txtDepositPercent.MaxLength = 100
        Me.txtDepositPercent.Name = "txtDepositPercent"
        Me.txtDepositPercent.Size = New System.Drawing.Size(120, 20)
        Me.txtDepositPercent.TabIndex = 39
        '
        'lblDepositDays
        '
        Me.lblDepositDays.Location = New System.Drawing.Point(440, 251)
        Me.lblDepositDays.Name = "lblDepositDays"
        Me.lblDepositDays.Size = New System.Drawing.Size(170, 17)
        Me.lblDepositDays.TabIndex = 40
        Me.lblDepositDays.Text = "Deposit Days"
        '
        'txtDepositDays
        '
        Me.txtDepositDays.Location = New System.Drawing.Point(610, 248)
        Me.txtDepositDays.MaxLength = 100
        Me.txtDepositDays.Name = "txtDepositDays"
        Me.txtDepositDays.Size = New System.Drawing.Size(120, 20)
        Me.txtDepositDays.TabIndex = 41
        '
        'chkCalPeriod
        '
        Me.chkCalPeriod.Location = New System.Drawing.Point(16, 344)
        Me.chkCalPeriod.Name = "chkCalPeriod"
        Me.chkCalPeriod.Size = New System.Drawing.Size(300, 20)
        Me.chkCalPeriod.TabIndex = 42
        Me.chkCalPeriod.Text = "Charge every audited night (no cut-off)"
        '
        'chkLateArrivals
        '
        Me.chkLateArrivals.Location = New System.Drawing.Point(440, 344)
        Me.chkLateArrivals.Name = "chkLateArrivals"
        Me.chkLateArrivals.Size = New System.Drawing.Size(300, 20)
        Me.chkLateArrivals.TabIndex = 43
        Me.chkLateArrivals.Text = "Charge for late arrivals"
        '
        'chkTourLevy
        '
        Me.chkTourLevy.Location = New System.Drawing.Point(16, 368)
        Me.chkTourLevy.Name = "chkTourLevy"
        Me.chkTourLevy.Size = New System.Drawing.Size(300, 20)
        Me.chkTourLevy.TabIndex = 44
        Me.chkTourLevy.Text = "Charge tourism levy"
        '
        'chkZeroRate
        '
        Me.chkZeroRate.Location = New System.Drawing.Point(440, 368)
        Me.chkZeroRate.Name = "chkZeroRate"
        Me.chkZeroRate.Size = New System.Drawing.Size(300, 20)
        Me.chkZeroRate.TabIndex = 45
        Me.chkZeroRate.Text = "Allow zero rates"
        '
        'cmdChangeCompanyName
        '
        Me.cmdChangeCompanyName.Location = New System.Drawing.Point(340, 14)
        Me.cmdChangeCompanyName.Name = "cmdChangeCompanyName"
        Me.cmdChangeCompanyName.Size = New System.Drawing.Size(75, 23)
        Me.cmdChangeCompanyName.TabIndex = 46
        Me.cmdChangeCompanyName.Text = "Change..."
        Me.cmdChangeCompanyName.UseVisualStyleBackColor = True
        '
        'cmdCompul
        '
        Me.cmdCompul.Location = New System.Drawing.Point(16, 404)
        Me.cmdCompul.Name = "cmdCompul"
        Me.cmdCompul.Size = New System.Drawing.Size(180, 28)
        Me.cmdCompul.TabIndex = 47
        Me.cmdCompul.Text = "Compulsory Guest Fields..."
        Me.cmdCompul.UseVisualStyleBackColor = True
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Location = New System.Drawing.Point(530, 404)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(90, 28)
        Me.cmdUpdate.TabIndex = 48
        Me.cmdUpdate.Text = "&Update"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(630, 404)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(90, 28)
        Me.cmdExit.TabIndex = 49
        Me.cmdExit.Text = "E&xit"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'frmCompany
        '
        Me.AcceptButton = Me.cmdUpdate
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(740, 448)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblPhysical)
        Me.Controls.Add(Me.txtPhysical)
        Me.Controls.Add(Me.lblPostal)
        Me.Controls.Add(Me.txtPostal)
        Me.Controls.Add(Me.lblTelephone)
        Me.Controls.Add(Me.txtTelephone)
        Me.Controls.Add(Me.lblFax)
        Me.Controls.Add(Me.txtFax)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblTaxNumber)
        Me.Controls.Add(Me.txtTaxNumber)
        Me.Controls.Add(Me.lblTaxPer)
        Me.Controls.Add(Me.txtTaxPer)
        Me.Controls.Add(Me.lblTaxWord)
        Me.Controls.Add(Me.txtTaxWord)
        Me.Controls.Add(Me.lblBankName)
        Me.Controls.Add(Me.txtBankName)
        Me.Controls.Add(Me.lblAccountNumber)
        Me.Controls.Add(Me.txtAccountNumber)
        Me.Controls.Add(Me.lblBranchCode)
        Me.Controls.Add(Me.txtBranchCode)
        Me.Controls.Add(Me.lblBranchName)
        Me.Controls.Add(Me.txtBranchName)
        Me.Controls.Add(Me.lblCI)
        Me.Controls.Add(Me.txtCI)
        Me.Controls.Add(Me.lblCO)
        Me.Controls.Add(Me.txtCO)
        Me.Controls.Add(Me.lblCICutOff)
        Me.Controls.Add(Me.txtCICutOff)
        Me.Controls.Add(Me.lblCOCutOff)
        Me.Controls.Add(Me.txtCOCutOff)
        Me.Controls.Add(Me.lblNightAudit)
        Me.Controls.Add(Me.txtNightAudit)
        Me.Controls.Add(Me.lblNightAuditCutOff)
        Me.Controls.Add(Me.txtNightAuditCutOff)
        Me.Controls.Add(Me.lblDepositPercent)
        Me.Controls.Add(Me.txtDepositPercent)
        Me.Controls.Add(Me.lblDepositDays)
        Me.Controls.Add(Me.txtDepositDays)
        Me.Controls.Add(Me.chkCalPeriod)
        Me.Controls.Add(Me.chkLateArrivals)
        Me.Controls.Add(Me.chkTourLevy)
        Me.Controls.Add(Me.chkZeroRate)
        Me.Controls.Add(Me.cmdChangeCompanyName)
        Me.Controls.Add(Me.cmdCompul)
        Me.Controls.Add(Me.cmdUpdate)
        Me.Controls.Add(Me.cmdExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCompany"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hotel Details"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents lblName As System.Windows.Forms.Label
    Public WithEvents txtName As System.Windows.Forms.TextBox
    Public WithEvents lblPhysical As System.Windows.Forms.Label
    Public WithEvents txtPhysical As System.Windows.Forms.TextBox
    Public WithEvents lblPostal As System.Windows.Forms.Label
    Public WithEvents txtPostal As System.Windows.Forms.TextBox
    Public WithEvents lblTelephone As System.Windows.Forms.Label
    Public WithEvents txtTelephone As System.Windows.Forms.TextBox
    Public WithEvents lblFax As System.Windows.Forms.Label
    Public WithEvents txtFax As System.Windows.Forms.TextBox
    Public WithEvents lblEmail As System.Windows.Forms.Label
    Public WithEvents txtEmail As System.Windows.Forms.TextBox
    Public WithEvents lblTaxNumber As System.Windows.Forms.Label
    Public WithEvents txtTaxNumber As System.Windows.Forms.TextBox
    Public WithEvents lblTaxPer As System.Windows.Forms.Label
    Public WithEvents txtTaxPer As System.Windows.Forms.TextBox
    Public WithEvents lblTaxWord As System.Windows.Forms.Label
    Public WithEvents txtTaxWord As System.Windows.Forms.TextBox
    Public WithEvents lblBankName As System.Windows.Forms.Label
    Public WithEvents txtBankName As System.Windows.Forms.TextBox
    Public WithEvents lblAccountNumber As System.Windows.Forms.Label
    Public WithEvents txtAccountNumber As System.Windows.Forms.TextBox
    Public WithEvents lblBranchCode As System.Windows.Forms.Label
    Public WithEvents txtBranchCode As System.Windows.Forms.TextBox
    Public WithEvents lblBranchName As System.Windows.Forms.Label
    Public WithEvents txtBranchName As System.Windows.Forms.TextBox
    Public WithEvents lblCI As System.Windows.Forms.Label
    Public WithEvents txtCI As System.Windows.Forms.TextBox
    Public WithEvents lblCO As System.Windows.Forms.Label
    Public WithEvents txtCO As System.Windows.Forms.TextBox
    Public WithEvents lblCICutOff As System.Windows.Forms.Label
    Public WithEvents txtCICutOff As System.Windows.Forms.TextBox
    Public WithEvents lblCOCutOff As System.Windows.Forms.Label
    Public WithEvents txtCOCutOff As System.Windows.Forms.TextBox
    Public WithEvents lblNightAudit As System.Windows.Forms.Label
    Public WithEvents txtNightAudit As System.Windows.Forms.TextBox
    Public WithEvents lblNightAuditCutOff As System.Windows.Forms.Label
    Public WithEvents txtNightAuditCutOff As System.Windows.Forms.TextBox
    Public WithEvents lblDepositPercent As System.Windows.Forms.Label
    Public WithEvents txtDepositPercent As System.Windows.Forms.TextBox
    Public WithEvents lblDepositDays As System.Windows.Forms.Label
    Public WithEvents txtDepositDays As System.Windows.Forms.TextBox
    Public WithEvents chkCalPeriod As System.Windows.Forms.CheckBox
    Public WithEvents chkLateArrivals As System.Windows.Forms.CheckBox
    Public WithEvents chkTourLevy As System.Windows.Forms.CheckBox
    Public WithEvents chkZeroRate As System.Windows.Forms.CheckBox
    Public WithEvents cmdChangeCompanyName As System.Windows.Forms.Button
    Public WithEvents cmdCompul As System.Windows.Forms.Button
    Public WithEvents cmdUpdate As System.Windows.Forms.Button
    Public WithEvents cmdExit As System.Windows.Forms.Button
End Class
