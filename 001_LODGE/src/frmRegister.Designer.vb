<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegister
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents cmdNext As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegister))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtVoucherNumber = New System.Windows.Forms.TextBox()
        Me.txtCompany = New System.Windows.Forms.TextBox()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.LblVoucherNumber = New System.Windows.Forms.Label()
        Me.txtContactNumber = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me._lbl_1 = New System.Windows.Forms.Label()
        Me._lbl_2 = New System.Windows.Forms.Label()
        Me.lbl_Trial = New System.Windows.Forms.Label()
        Me.cmdRegisterLater = New System.Windows.Forms.Button()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.txtEMailAddress = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lnkLicenseAgreement = New System.Windows.Forms.LinkLabel()
        Me.SuspendLayout()
        '
        'txtVoucherNumber
        '
        Me.txtVoucherNumber.Location = New System.Drawing.Point(132, 199)
        Me.txtVoucherNumber.MaxLength = 50
        Me.txtVoucherNumber.Name = "txtVoucherNumber"
        Me.txtVoucherNumber.Size = New System.Drawing.Size(304, 20)
        Me.txtVoucherNumber.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.txtVoucherNumber, "Please enter voucher number provided from CYRETIA")
        '
        'txtCompany
        '
        Me.txtCompany.Location = New System.Drawing.Point(132, 220)
        Me.txtCompany.MaxLength = 30
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(304, 20)
        Me.txtCompany.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.txtCompany, "The name you want to print on receipt")
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(25, 351)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(94, 28)
        Me.cmdExit.TabIndex = 25
        Me.cmdExit.Text = "E&xit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdNext
        '
        Me.cmdNext.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNext.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNext.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNext.Location = New System.Drawing.Point(343, 351)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNext.Size = New System.Drawing.Size(94, 28)
        Me.cmdNext.TabIndex = 35
        Me.cmdNext.Text = "&Next"
        Me.cmdNext.UseVisualStyleBackColor = False
        '
        'LblVoucherNumber
        '
        Me.LblVoucherNumber.AutoSize = True
        Me.LblVoucherNumber.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LblVoucherNumber.Location = New System.Drawing.Point(22, 202)
        Me.LblVoucherNumber.Name = "LblVoucherNumber"
        Me.LblVoucherNumber.Size = New System.Drawing.Size(107, 14)
        Me.LblVoucherNumber.TabIndex = 24
        Me.LblVoucherNumber.Tag = "Voucher Number"
        Me.LblVoucherNumber.Text = "Voucher Number *"
        '
        'txtContactNumber
        '
        Me.txtContactNumber.Location = New System.Drawing.Point(132, 313)
        Me.txtContactNumber.MaxLength = 20
        Me.txtContactNumber.Name = "txtContactNumber"
        Me.txtContactNumber.Size = New System.Drawing.Size(304, 20)
        Me.txtContactNumber.TabIndex = 15
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(22, 316)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 14)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Contact Number *"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(22, 262)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 14)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Address *"
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(132, 262)
        Me.txtAddress.MaxLength = 200
        Me.txtAddress.Multiline = True
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(304, 50)
        Me.txtAddress.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(22, 223)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 14)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Company Name *"
        '
        '_lbl_1
        '
        Me._lbl_1.BackColor = System.Drawing.Color.Transparent
        Me._lbl_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._lbl_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_1.Location = New System.Drawing.Point(2, 21)
        Me._lbl_1.Name = "_lbl_1"
        Me._lbl_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_1.Size = New System.Drawing.Size(491, 15)
        Me._lbl_1.TabIndex = 26
        Me._lbl_1.Text = "Welcome to the ELVERIO Application Suite of products designed for the LODGE Keeper" & _
    "."
        '
        '_lbl_2
        '
        Me._lbl_2.BackColor = System.Drawing.Color.Transparent
        Me._lbl_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_2.Location = New System.Drawing.Point(24, 50)
        Me._lbl_2.Name = "_lbl_2"
        Me._lbl_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_2.Size = New System.Drawing.Size(433, 49)
        Me._lbl_2.TabIndex = 27
        Me._lbl_2.Text = "In the text box below, please capture your lodges name and other information. It i" & _
    "s imperative that you capture information correctly as this makes up part of you" & _
    "r licensing agreement with ELVERIO."
        '
        'lbl_Trial
        '
        Me.lbl_Trial.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Trial.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbl_Trial.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Trial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl_Trial.Location = New System.Drawing.Point(24, 111)
        Me.lbl_Trial.Name = "lbl_Trial"
        Me.lbl_Trial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_Trial.Size = New System.Drawing.Size(433, 71)
        Me.lbl_Trial.TabIndex = 28
        Me.lbl_Trial.Text = resources.GetString("lbl_Trial.Text")
        '
        'cmdRegisterLater
        '
        Me.cmdRegisterLater.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRegisterLater.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRegisterLater.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRegisterLater.Location = New System.Drawing.Point(184, 351)
        Me.cmdRegisterLater.Name = "cmdRegisterLater"
        Me.cmdRegisterLater.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRegisterLater.Size = New System.Drawing.Size(94, 28)
        Me.cmdRegisterLater.TabIndex = 30
        Me.cmdRegisterLater.Text = "Register &Later"
        Me.cmdRegisterLater.UseVisualStyleBackColor = False
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = True
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.Location = New System.Drawing.Point(19, 145)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(0, 13)
        Me.lblMessage.TabIndex = 30
        '
        'txtEMailAddress
        '
        Me.txtEMailAddress.Location = New System.Drawing.Point(132, 241)
        Me.txtEMailAddress.MaxLength = 70
        Me.txtEMailAddress.Name = "txtEMailAddress"
        Me.txtEMailAddress.Size = New System.Drawing.Size(304, 20)
        Me.txtEMailAddress.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(22, 244)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(94, 14)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "Email Address *"
        '
        'lnkLicenseAgreement
        '
        Me.lnkLicenseAgreement.ActiveLinkColor = System.Drawing.Color.Black
        Me.lnkLicenseAgreement.AutoSize = True
        Me.lnkLicenseAgreement.LinkColor = System.Drawing.Color.Black
        Me.lnkLicenseAgreement.Location = New System.Drawing.Point(169, 397)
        Me.lnkLicenseAgreement.Name = "lnkLicenseAgreement"
        Me.lnkLicenseAgreement.Size = New System.Drawing.Size(98, 13)
        Me.lnkLicenseAgreement.TabIndex = 36
        Me.lnkLicenseAgreement.TabStop = True
        Me.lnkLicenseAgreement.Text = "License Agreement"
        Me.lnkLicenseAgreement.VisitedLinkColor = System.Drawing.Color.Black
        '
        'frmRegister
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(490, 419)
        Me.ControlBox = False
        Me.Controls.Add(Me.lnkLicenseAgreement)
        Me.Controls.Add(Me.txtEMailAddress)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.cmdRegisterLater)
        Me.Controls.Add(Me._lbl_2)
        Me.Controls.Add(Me.lbl_Trial)
        Me.Controls.Add(Me._lbl_1)
        Me.Controls.Add(Me.txtVoucherNumber)
        Me.Controls.Add(Me.LblVoucherNumber)
        Me.Controls.Add(Me.txtContactNumber)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdNext)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "frmRegister"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Online Registration"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtVoucherNumber As System.Windows.Forms.TextBox
    Friend WithEvents LblVoucherNumber As System.Windows.Forms.Label
    Friend WithEvents txtContactNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents _lbl_1 As System.Windows.Forms.Label
    Public WithEvents _lbl_2 As System.Windows.Forms.Label
    Public WithEvents lbl_Trial As System.Windows.Forms.Label
    Public WithEvents cmdRegisterLater As System.Windows.Forms.Button
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents txtEMailAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lnkLicenseAgreement As System.Windows.Forms.LinkLabel
End Class
