Partial Class EditReservation_NEW
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EditReservation_NEW))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.DTPicker1 = New System.Windows.Forms.DateTimePicker()
		Me.DTPicker2 = New System.Windows.Forms.DateTimePicker()
		Me.frmRate = New System.Windows.Forms.GroupBox()
		Me.txtChilds = New System.Windows.Forms.NumericUpDown()
		Me.txtAdults = New System.Windows.Forms.NumericUpDown()
		Me.lblGuestInvoiceToName = New System.Windows.Forms.TextBox()
		Me.lblGuestName = New System.Windows.Forms.TextBox()
		Me.lblGuestBalance = New System.Windows.Forms.TextBox()
		Me.lblTotalBalanceDue = New System.Windows.Forms.TextBox()
		Me.Command1 = New System.Windows.Forms.Button()
		Me.cmdRateSelect = New System.Windows.Forms.Button()
		Me.cmdClose = New System.Windows.Forms.Button()
		Me.cmdExit = New System.Windows.Forms.Button()
		Me.cmdRes = New System.Windows.Forms.Button()
		Me.cmdGuestCode = New System.Windows.Forms.Button()
		Me.cmdDeposit = New System.Windows.Forms.Button()
		Me.txtNote = New System.Windows.Forms.TextBox()
		Me.cmdOut = New System.Windows.Forms.Button()
		Me.txtDep = New System.Windows.Forms.TextBox()
		Me.txtEndDate = New System.Windows.Forms.TextBox()
		Me.lvroom = New AxMSComctlLib.AxListView()
		Me.Line1 = New System.Windows.Forms.Label()
		Me.LblRes = New System.Windows.Forms.Label()
		Me.Label42 = New System.Windows.Forms.Label()
		Me.labelTotal = New System.Windows.Forms.Label()
		Me.lblGuestInvoiceToName1 = New System.Windows.Forms.Label()
		Me.lblGuestName1 = New System.Windows.Forms.Label()
		Me.lblRoomNoCat = New System.Windows.Forms.Label()
		Me.Label230 = New System.Windows.Forms.Label()
		Me.lblGuestCodeInv = New System.Windows.Forms.Label()
		Me.Label37 = New System.Windows.Forms.Label()
		Me.Label39 = New System.Windows.Forms.Label()
		Me.lblDate = New System.Windows.Forms.Label()
		Me.lblRoomRate = New System.Windows.Forms.Label()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.lblNights = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label28 = New System.Windows.Forms.Label()
		Me.Label20 = New System.Windows.Forms.Label()
		Me.lblRoomNo = New System.Windows.Forms.Label()
		Me.lblGuestCode = New System.Windows.Forms.Label()
		Me.Label21 = New System.Windows.Forms.Label()
		Me.lblTransCode = New System.Windows.Forms.Label()
		Me.datelbl = New System.Windows.Forms.Label()
		Me.Label17 = New System.Windows.Forms.Label()
		Me.Label16 = New System.Windows.Forms.Label()
		Me.Label15 = New System.Windows.Forms.Label()
		Me.Label13 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Shape3 = New System.Windows.Forms.Label()
		Me.frmSumm = New System.Windows.Forms.GroupBox()
		Me.cmdPrintReservation = New System.Windows.Forms.Button()
		Me.cmdPSumm = New System.Windows.Forms.Button()
		Me.cmdSummUpdate = New System.Windows.Forms.Button()
		Me.cmdSummCancel = New System.Windows.Forms.Button()
		Me.frmTab = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(components)
		Me.TabControl1 = New System.Windows.Forms.TabControl()
		Me.TabPage1 = New System.Windows.Forms.TabPage()
		Me._frmTab_0 = New System.Windows.Forms.GroupBox()
		Me.Frame6 = New System.Windows.Forms.GroupBox()
		Me.lblTotal = New System.Windows.Forms.Label()
		Me.lblAvgNight = New System.Windows.Forms.Label()
		Me.txtDep2 = New System.Windows.Forms.Label()
		Me.Label35 = New System.Windows.Forms.Label()
		Me.Label34 = New System.Windows.Forms.Label()
		Me.Label32 = New System.Windows.Forms.Label()
		Me.Frame5 = New System.Windows.Forms.GroupBox()
		Me.lstRate = New AxMSComctlLib.AxListView()
		Me.lblRoomNo2 = New System.Windows.Forms.Label()
		Me.Label38 = New System.Windows.Forms.Label()
		Me.Label36 = New System.Windows.Forms.Label()
		Me.Frame4 = New System.Windows.Forms.GroupBox()
		Me.lblNights2 = New System.Windows.Forms.Label()
		Me.datelbl2 = New System.Windows.Forms.Label()
		Me.txtEndDate2 = New System.Windows.Forms.Label()
		Me.Label33 = New System.Windows.Forms.Label()
		Me.Label31 = New System.Windows.Forms.Label()
		Me.Label30 = New System.Windows.Forms.Label()
		Me.Label233 = New System.Windows.Forms.Label()
		Me.TabPage2 = New System.Windows.Forms.TabPage()
		Me._frmTab_1 = New System.Windows.Forms.GroupBox()
		Me.lstDaily = New AxMSComctlLib.AxListView()
		Me.Frame1 = New System.Windows.Forms.GroupBox()
		Me.Frame3 = New System.Windows.Forms.GroupBox()
		Me.l = New AxMSComctlLib.AxListView()
		Me.cmdSearch = New System.Windows.Forms.Button()
		Me.Command2 = New System.Windows.Forms.Button()
		Me.txtsearch = New System.Windows.Forms.TextBox()
		Me.Label25 = New System.Windows.Forms.Label()
		Me.txtTaxNo = New System.Windows.Forms.TextBox()
		Me.cmdGSave = New System.Windows.Forms.Button()
		Me.cmdGBack = New System.Windows.Forms.Button()
		Me.cmbSex = New System.Windows.Forms.ComboBox()
		Me.cmbNational = New System.Windows.Forms.ComboBox()
		Me.Option2 = New System.Windows.Forms.RadioButton()
		Me.Command4 = New System.Windows.Forms.Button()
		Me.txtLN = New System.Windows.Forms.TextBox()
		Me.txtFN = New System.Windows.Forms.TextBox()
		Me.txtMI = New System.Windows.Forms.TextBox()
		Me.txtAddress = New System.Windows.Forms.TextBox()
		Me.Option1 = New System.Windows.Forms.RadioButton()
		Me.txtAge = New System.Windows.Forms.TextBox()
		Me.txtTelNo = New System.Windows.Forms.TextBox()
		Me.txtCompany = New System.Windows.Forms.TextBox()
		Me.txtEmail = New System.Windows.Forms.TextBox()
		Me.txtCellNo = New System.Windows.Forms.TextBox()
		Me.txtFaxNo = New System.Windows.Forms.TextBox()
		Me.Label23T = New System.Windows.Forms.Label()
		Me.Label19 = New System.Windows.Forms.Label()
		Me.Label18 = New System.Windows.Forms.Label()
		Me.Label14 = New System.Windows.Forms.Label()
		Me.Label12 = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.lblGC = New System.Windows.Forms.Label()
		Me.lblOCDate = New System.Windows.Forms.Label()
		Me.lblCharges = New System.Windows.Forms.Label()
		Me.Label22 = New System.Windows.Forms.Label()
		Me.Label26 = New System.Windows.Forms.Label()
		Me.Label27 = New System.Windows.Forms.Label()
		Me.Shape1 = New System.Windows.Forms.Label()
		Me.MonthView1 = New AxMSComCtl2.AxMonthView()
		Me.MonthView2 = New AxMSComCtl2.AxMonthView()
		Me.frmRate.SuspendLayout()
		CType(Me.txtChilds, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtAdults, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lvroom, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.frmSumm.SuspendLayout()
		CType(Me.frmTab, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabControl1.SuspendLayout()
		Me.TabPage1.SuspendLayout()
		Me._frmTab_0.SuspendLayout()
		Me.Frame6.SuspendLayout()
		Me.Frame5.SuspendLayout()
		CType(Me.lstRate, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Frame4.SuspendLayout()
		Me.TabPage2.SuspendLayout()
		Me._frmTab_1.SuspendLayout()
		CType(Me.lstDaily, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Frame1.SuspendLayout()
		Me.Frame3.SuspendLayout()
		CType(Me.l, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.MonthView1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.MonthView2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'DTPicker1
		'
		Me.DTPicker1.Location = New System.Drawing.Point(256, 560)
		Me.DTPicker1.Name = "DTPicker1"
		Me.DTPicker1.Size = New System.Drawing.Size(17, 20)
		Me.DTPicker1.TabIndex = 68
		Me.DTPicker1.Visible = False
		'
		'DTPicker2
		'
		Me.DTPicker2.Location = New System.Drawing.Point(256, 576)
		Me.DTPicker2.Name = "DTPicker2"
		Me.DTPicker2.Size = New System.Drawing.Size(17, 20)
		Me.DTPicker2.TabIndex = 106
		Me.DTPicker2.Visible = False
		'
		'frmRate
		'
		Me.frmRate.BackColor = System.Drawing.SystemColors.Control
		Me.frmRate.Controls.Add(Me.txtChilds)
		Me.frmRate.Controls.Add(Me.txtAdults)
		Me.frmRate.Controls.Add(Me.lblGuestInvoiceToName)
		Me.frmRate.Controls.Add(Me.lblGuestName)
		Me.frmRate.Controls.Add(Me.lblGuestBalance)
		Me.frmRate.Controls.Add(Me.lblTotalBalanceDue)
		Me.frmRate.Controls.Add(Me.Command1)
		Me.frmRate.Controls.Add(Me.cmdRateSelect)
		Me.frmRate.Controls.Add(Me.cmdClose)
		Me.frmRate.Controls.Add(Me.cmdExit)
		Me.frmRate.Controls.Add(Me.cmdRes)
		Me.frmRate.Controls.Add(Me.cmdGuestCode)
		Me.frmRate.Controls.Add(Me.cmdDeposit)
		Me.frmRate.Controls.Add(Me.txtNote)
		Me.frmRate.Controls.Add(Me.cmdOut)
		Me.frmRate.Controls.Add(Me.txtDep)
		Me.frmRate.Controls.Add(Me.txtEndDate)
		Me.frmRate.Controls.Add(Me.lvroom)
		Me.frmRate.Controls.Add(Me.Line1)
		Me.frmRate.Controls.Add(Me.LblRes)
		Me.frmRate.Controls.Add(Me.Label42)
		Me.frmRate.Controls.Add(Me.labelTotal)
		Me.frmRate.Controls.Add(Me.lblGuestInvoiceToName1)
		Me.frmRate.Controls.Add(Me.lblGuestName1)
		Me.frmRate.Controls.Add(Me.lblRoomNoCat)
		Me.frmRate.Controls.Add(Me.Label230)
		Me.frmRate.Controls.Add(Me.lblGuestCodeInv)
		Me.frmRate.Controls.Add(Me.Label37)
		Me.frmRate.Controls.Add(Me.Label39)
		Me.frmRate.Controls.Add(Me.lblDate)
		Me.frmRate.Controls.Add(Me.lblRoomRate)
		Me.frmRate.Controls.Add(Me.Label5)
		Me.frmRate.Controls.Add(Me.lblNights)
		Me.frmRate.Controls.Add(Me.Label3)
		Me.frmRate.Controls.Add(Me.Label28)
		Me.frmRate.Controls.Add(Me.Label20)
		Me.frmRate.Controls.Add(Me.lblRoomNo)
		Me.frmRate.Controls.Add(Me.lblGuestCode)
		Me.frmRate.Controls.Add(Me.Label21)
		Me.frmRate.Controls.Add(Me.lblTransCode)
		Me.frmRate.Controls.Add(Me.datelbl)
		Me.frmRate.Controls.Add(Me.Label17)
		Me.frmRate.Controls.Add(Me.Label16)
		Me.frmRate.Controls.Add(Me.Label15)
		Me.frmRate.Controls.Add(Me.Label13)
		Me.frmRate.Controls.Add(Me.Label1)
		Me.frmRate.Controls.Add(Me.Label2)
		Me.frmRate.Controls.Add(Me.Shape3)
		Me.frmRate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmRate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmRate.Location = New System.Drawing.Point(8, 7)
		Me.frmRate.Name = "frmRate"
		Me.frmRate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmRate.Size = New System.Drawing.Size(733, 489)
		Me.frmRate.TabIndex = 14
		Me.frmRate.TabStop = False
		'
		'txtChilds
		'
		Me.txtChilds.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.txtChilds.Location = New System.Drawing.Point(287, 280)
		Me.txtChilds.Name = "txtChilds"
		Me.txtChilds.Size = New System.Drawing.Size(56, 20)
		Me.txtChilds.TabIndex = 138
		'
		'txtAdults
		'
		Me.txtAdults.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.txtAdults.Location = New System.Drawing.Point(121, 281)
		Me.txtAdults.Name = "txtAdults"
		Me.txtAdults.Size = New System.Drawing.Size(73, 20)
		Me.txtAdults.TabIndex = 137
		'
		'lblGuestInvoiceToName
		'
		Me.lblGuestInvoiceToName.AcceptsReturn = True
		Me.lblGuestInvoiceToName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblGuestInvoiceToName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.lblGuestInvoiceToName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGuestInvoiceToName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGuestInvoiceToName.Location = New System.Drawing.Point(216, 408)
		Me.lblGuestInvoiceToName.MaxLength = 0
		Me.lblGuestInvoiceToName.Name = "lblGuestInvoiceToName"
		Me.lblGuestInvoiceToName.ReadOnly = True
		Me.lblGuestInvoiceToName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGuestInvoiceToName.Size = New System.Drawing.Size(129, 20)
		Me.lblGuestInvoiceToName.TabIndex = 131
		'
		'lblGuestName
		'
		Me.lblGuestName.AcceptsReturn = True
		Me.lblGuestName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblGuestName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.lblGuestName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGuestName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGuestName.Location = New System.Drawing.Point(216, 184)
		Me.lblGuestName.MaxLength = 0
		Me.lblGuestName.Name = "lblGuestName"
		Me.lblGuestName.ReadOnly = True
		Me.lblGuestName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGuestName.Size = New System.Drawing.Size(129, 20)
		Me.lblGuestName.TabIndex = 130
		'
		'lblGuestBalance
		'
		Me.lblGuestBalance.AcceptsReturn = True
		Me.lblGuestBalance.BackColor = System.Drawing.SystemColors.ScrollBar
		Me.lblGuestBalance.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.lblGuestBalance.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGuestBalance.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGuestBalance.Location = New System.Drawing.Point(208, 560)
		Me.lblGuestBalance.MaxLength = 0
		Me.lblGuestBalance.Name = "lblGuestBalance"
		Me.lblGuestBalance.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGuestBalance.Size = New System.Drawing.Size(169, 22)
		Me.lblGuestBalance.TabIndex = 129
		Me.lblGuestBalance.Text = "0.00"
		Me.lblGuestBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.lblGuestBalance.Visible = False
		'
		'lblTotalBalanceDue
		'
		Me.lblTotalBalanceDue.AcceptsReturn = True
		Me.lblTotalBalanceDue.BackColor = System.Drawing.SystemColors.ScrollBar
		Me.lblTotalBalanceDue.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.lblTotalBalanceDue.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTotalBalanceDue.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblTotalBalanceDue.Location = New System.Drawing.Point(208, 504)
		Me.lblTotalBalanceDue.MaxLength = 0
		Me.lblTotalBalanceDue.Name = "lblTotalBalanceDue"
		Me.lblTotalBalanceDue.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTotalBalanceDue.Size = New System.Drawing.Size(169, 22)
		Me.lblTotalBalanceDue.TabIndex = 128
		Me.lblTotalBalanceDue.Text = "0.00"
		Me.lblTotalBalanceDue.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.lblTotalBalanceDue.Visible = False
		'
		'Command1
		'
		Me.Command1.BackColor = System.Drawing.Color.White
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Location = New System.Drawing.Point(192, 408)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command1.Size = New System.Drawing.Size(25, 25)
		Me.Command1.TabIndex = 116
		Me.Command1.Text = "..."
		Me.Command1.UseVisualStyleBackColor = False
		'
		'cmdRateSelect
		'
		Me.cmdRateSelect.BackColor = System.Drawing.Color.White
		Me.cmdRateSelect.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRateSelect.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdRateSelect.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRateSelect.Location = New System.Drawing.Point(320, 248)
		Me.cmdRateSelect.Name = "cmdRateSelect"
		Me.cmdRateSelect.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRateSelect.Size = New System.Drawing.Size(25, 25)
		Me.cmdRateSelect.TabIndex = 115
		Me.cmdRateSelect.Text = "..."
		Me.cmdRateSelect.UseVisualStyleBackColor = False
		'
		'cmdClose
		'
		Me.cmdClose.BackColor = System.Drawing.Color.White
		Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdClose.Location = New System.Drawing.Point(624, 424)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdClose.Size = New System.Drawing.Size(89, 49)
		Me.cmdClose.TabIndex = 109
		Me.cmdClose.Text = "&Exit"
		Me.cmdClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		Me.cmdClose.UseVisualStyleBackColor = False
		'
		'cmdExit
		'
		Me.cmdExit.BackColor = System.Drawing.Color.White
		Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit.Location = New System.Drawing.Point(536, 424)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExit.Size = New System.Drawing.Size(81, 49)
		Me.cmdExit.TabIndex = 108
		Me.cmdExit.Text = "&Undo"
		Me.cmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		Me.cmdExit.UseVisualStyleBackColor = False
		'
		'cmdRes
		'
		Me.cmdRes.BackColor = System.Drawing.SystemColors.Control
		Me.cmdRes.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRes.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdRes.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRes.Location = New System.Drawing.Point(248, 88)
		Me.cmdRes.Name = "cmdRes"
		Me.cmdRes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRes.Size = New System.Drawing.Size(25, 25)
		Me.cmdRes.TabIndex = 105
		Me.cmdRes.Text = "»"
		Me.cmdRes.UseVisualStyleBackColor = False
		'
		'cmdGuestCode
		'
		Me.cmdGuestCode.BackColor = System.Drawing.Color.White
		Me.cmdGuestCode.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdGuestCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdGuestCode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdGuestCode.Location = New System.Drawing.Point(192, 184)
		Me.cmdGuestCode.Name = "cmdGuestCode"
		Me.cmdGuestCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdGuestCode.Size = New System.Drawing.Size(25, 25)
		Me.cmdGuestCode.TabIndex = 6
		Me.cmdGuestCode.Text = "..."
		Me.cmdGuestCode.UseVisualStyleBackColor = False
		'
		'cmdDeposit
		'
		Me.cmdDeposit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDeposit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDeposit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdDeposit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDeposit.Location = New System.Drawing.Point(256, 312)
		Me.cmdDeposit.Name = "cmdDeposit"
		Me.cmdDeposit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDeposit.Size = New System.Drawing.Size(55, 25)
		Me.cmdDeposit.TabIndex = 11
		Me.cmdDeposit.Text = "&Update"
		Me.cmdDeposit.UseVisualStyleBackColor = False
		'
		'txtNote
		'
		Me.txtNote.AcceptsReturn = True
		Me.txtNote.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.txtNote.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtNote.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNote.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNote.Location = New System.Drawing.Point(120, 344)
		Me.txtNote.MaxLength = 0
		Me.txtNote.Multiline = True
		Me.txtNote.Name = "txtNote"
		Me.txtNote.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNote.Size = New System.Drawing.Size(225, 57)
		Me.txtNote.TabIndex = 12
		'
		'cmdOut
		'
		Me.cmdOut.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOut.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOut.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOut.Location = New System.Drawing.Point(248, 152)
		Me.cmdOut.Name = "cmdOut"
		Me.cmdOut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOut.Size = New System.Drawing.Size(25, 25)
		Me.cmdOut.TabIndex = 4
		Me.cmdOut.Text = "»"
		Me.cmdOut.UseVisualStyleBackColor = False
		'
		'txtDep
		'
		Me.txtDep.AcceptsReturn = True
		Me.txtDep.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.txtDep.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDep.Enabled = False
		Me.txtDep.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDep.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDep.Location = New System.Drawing.Point(120, 312)
		Me.txtDep.MaxLength = 0
		Me.txtDep.Name = "txtDep"
		Me.txtDep.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDep.Size = New System.Drawing.Size(137, 22)
		Me.txtDep.TabIndex = 32
		Me.txtDep.Text = "0.00"
		Me.txtDep.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtEndDate
		'
		Me.txtEndDate.AcceptsReturn = True
		Me.txtEndDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.txtEndDate.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtEndDate.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEndDate.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEndDate.Location = New System.Drawing.Point(120, 152)
		Me.txtEndDate.MaxLength = 0
		Me.txtEndDate.Name = "txtEndDate"
		Me.txtEndDate.ReadOnly = True
		Me.txtEndDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEndDate.Size = New System.Drawing.Size(129, 22)
		Me.txtEndDate.TabIndex = 3
		Me.txtEndDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'lvroom
		'
		Me.lvroom.Location = New System.Drawing.Point(352, 24)
		Me.lvroom.Name = "lvroom"
		Me.lvroom.OcxState = CType(resources.GetObject("lvroom.OcxState"), System.Windows.Forms.AxHost.State)
		Me.lvroom.Size = New System.Drawing.Size(361, 393)
		Me.lvroom.TabIndex = 13
		'
		'Line1
		'
		Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
		Me.Line1.Location = New System.Drawing.Point(192, 227)
		Me.Line1.Name = "Line1"
		Me.Line1.Size = New System.Drawing.Size(8, 1)
		Me.Line1.TabIndex = 132
		'
		'LblRes
		'
		Me.LblRes.BackColor = System.Drawing.SystemColors.Control
		Me.LblRes.Cursor = System.Windows.Forms.Cursors.Default
		Me.LblRes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LblRes.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LblRes.Location = New System.Drawing.Point(16, 32)
		Me.LblRes.Name = "LblRes"
		Me.LblRes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LblRes.Size = New System.Drawing.Size(97, 17)
		Me.LblRes.TabIndex = 132
		Me.LblRes.Text = "Reservation Date:"
		Me.LblRes.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label42
		'
		Me.Label42.BackColor = System.Drawing.SystemColors.Control
		Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label42.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label42.Location = New System.Drawing.Point(152, 560)
		Me.Label42.Name = "Label42"
		Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label42.Size = New System.Drawing.Size(49, 17)
		Me.Label42.TabIndex = 127
		Me.Label42.Text = "Balance"
		Me.Label42.Visible = False
		'
		'labelTotal
		'
		Me.labelTotal.BackColor = System.Drawing.SystemColors.Control
		Me.labelTotal.Cursor = System.Windows.Forms.Cursors.Default
		Me.labelTotal.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.labelTotal.ForeColor = System.Drawing.SystemColors.ControlText
		Me.labelTotal.Location = New System.Drawing.Point(168, 504)
		Me.labelTotal.Name = "labelTotal"
		Me.labelTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.labelTotal.Size = New System.Drawing.Size(33, 17)
		Me.labelTotal.TabIndex = 126
		Me.labelTotal.Text = "Total"
		Me.labelTotal.Visible = False
		'
		'lblGuestInvoiceToName1
		'
		Me.lblGuestInvoiceToName1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblGuestInvoiceToName1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblGuestInvoiceToName1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGuestInvoiceToName1.Enabled = False
		Me.lblGuestInvoiceToName1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGuestInvoiceToName1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGuestInvoiceToName1.Location = New System.Drawing.Point(344, 536)
		Me.lblGuestInvoiceToName1.Name = "lblGuestInvoiceToName1"
		Me.lblGuestInvoiceToName1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGuestInvoiceToName1.Size = New System.Drawing.Size(129, 25)
		Me.lblGuestInvoiceToName1.TabIndex = 125
		Me.lblGuestInvoiceToName1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblGuestName1
		'
		Me.lblGuestName1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblGuestName1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblGuestName1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGuestName1.Enabled = False
		Me.lblGuestName1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGuestName1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGuestName1.Location = New System.Drawing.Point(304, 536)
		Me.lblGuestName1.Name = "lblGuestName1"
		Me.lblGuestName1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGuestName1.Size = New System.Drawing.Size(129, 25)
		Me.lblGuestName1.TabIndex = 124
		Me.lblGuestName1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblRoomNoCat
		'
		Me.lblRoomNoCat.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.lblRoomNoCat.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblRoomNoCat.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRoomNoCat.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRoomNoCat.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRoomNoCat.Location = New System.Drawing.Point(200, 216)
		Me.lblRoomNoCat.Name = "lblRoomNoCat"
		Me.lblRoomNoCat.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRoomNoCat.Size = New System.Drawing.Size(145, 25)
		Me.lblRoomNoCat.TabIndex = 121
		Me.lblRoomNoCat.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label230
		'
		Me.Label230.BackColor = System.Drawing.SystemColors.Control
		Me.Label230.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label230.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label230.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label230.Location = New System.Drawing.Point(656, 488)
		Me.Label230.Name = "Label230"
		Me.Label230.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label230.Size = New System.Drawing.Size(9, 25)
		Me.Label230.TabIndex = 120
		Me.Label230.Text = "_"
		Me.Label230.Visible = False
		'
		'lblGuestCodeInv
		'
		Me.lblGuestCodeInv.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.lblGuestCodeInv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblGuestCodeInv.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGuestCodeInv.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGuestCodeInv.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGuestCodeInv.Location = New System.Drawing.Point(120, 408)
		Me.lblGuestCodeInv.Name = "lblGuestCodeInv"
		Me.lblGuestCodeInv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGuestCodeInv.Size = New System.Drawing.Size(73, 25)
		Me.lblGuestCodeInv.TabIndex = 119
		Me.lblGuestCodeInv.Text = "guestno"
		Me.lblGuestCodeInv.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label37
		'
		Me.Label37.AutoSize = True
		Me.Label37.BackColor = System.Drawing.SystemColors.Control
		Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label37.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label37.Location = New System.Drawing.Point(16, 416)
		Me.Label37.Name = "Label37"
		Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label37.Size = New System.Drawing.Size(72, 17)
		Me.Label37.TabIndex = 118
		Me.Label37.Text = "Invoice To:"
		Me.Label37.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label39
		'
		Me.Label39.BackColor = System.Drawing.SystemColors.Control
		Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label39.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label39.ForeColor = System.Drawing.Color.Black
		Me.Label39.Location = New System.Drawing.Point(104, 440)
		Me.Label39.Name = "Label39"
		Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label39.Size = New System.Drawing.Size(241, 17)
		Me.Label39.TabIndex = 117
		Me.Label39.Text = "[ Leave blank if it is the same as the above Guest ]"
		'
		'lblDate
		'
		Me.lblDate.BackColor = System.Drawing.Color.Transparent
		Me.lblDate.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDate.Location = New System.Drawing.Point(120, 32)
		Me.lblDate.Name = "lblDate"
		Me.lblDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDate.Size = New System.Drawing.Size(129, 17)
		Me.lblDate.TabIndex = 69
		Me.lblDate.Text = "date"
		Me.lblDate.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblRoomRate
		'
		Me.lblRoomRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.lblRoomRate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblRoomRate.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRoomRate.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRoomRate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRoomRate.Location = New System.Drawing.Point(120, 248)
		Me.lblRoomRate.Name = "lblRoomRate"
		Me.lblRoomRate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRoomRate.Size = New System.Drawing.Size(201, 25)
		Me.lblRoomRate.TabIndex = 8
		Me.lblRoomRate.Tag = "0"
		Me.lblRoomRate.Text = "UNKNOWN"
		Me.lblRoomRate.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(16, 248)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(76, 17)
		Me.Label5.TabIndex = 45
		Me.Label5.Text = "Room Rate:"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblNights
		'
		Me.lblNights.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.lblNights.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblNights.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNights.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNights.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblNights.Location = New System.Drawing.Point(120, 120)
		Me.lblNights.Name = "lblNights"
		Me.lblNights.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNights.Size = New System.Drawing.Size(73, 25)
		Me.lblNights.TabIndex = 2
		Me.lblNights.Text = "1"
		Me.lblNights.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(16, 120)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(97, 17)
		Me.Label3.TabIndex = 44
		Me.Label3.Text = "Nights:"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label28
		'
		Me.Label28.BackColor = System.Drawing.SystemColors.Control
		Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label28.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label28.Location = New System.Drawing.Point(16, 344)
		Me.Label28.Name = "Label28"
		Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label28.Size = New System.Drawing.Size(97, 17)
		Me.Label28.TabIndex = 43
		Me.Label28.Text = "Notes:"
		Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label20
		'
		Me.Label20.BackColor = System.Drawing.SystemColors.Control
		Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label20.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label20.Location = New System.Drawing.Point(16, 312)
		Me.Label20.Name = "Label20"
		Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label20.Size = New System.Drawing.Size(97, 17)
		Me.Label20.TabIndex = 42
		Me.Label20.Text = "Deposit:"
		Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblRoomNo
		'
		Me.lblRoomNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.lblRoomNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblRoomNo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRoomNo.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRoomNo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRoomNo.Location = New System.Drawing.Point(120, 216)
		Me.lblRoomNo.Name = "lblRoomNo"
		Me.lblRoomNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRoomNo.Size = New System.Drawing.Size(73, 25)
		Me.lblRoomNo.TabIndex = 7
		Me.lblRoomNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblGuestCode
		'
		Me.lblGuestCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.lblGuestCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblGuestCode.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGuestCode.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGuestCode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGuestCode.Location = New System.Drawing.Point(120, 184)
		Me.lblGuestCode.Name = "lblGuestCode"
		Me.lblGuestCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGuestCode.Size = New System.Drawing.Size(73, 25)
		Me.lblGuestCode.TabIndex = 5
		Me.lblGuestCode.Text = "guestno"
		Me.lblGuestCode.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label21
		'
		Me.Label21.BackColor = System.Drawing.SystemColors.Control
		Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label21.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label21.Location = New System.Drawing.Point(16, 88)
		Me.Label21.Name = "Label21"
		Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label21.Size = New System.Drawing.Size(97, 17)
		Me.Label21.TabIndex = 41
		Me.Label21.Text = "Check In Date:"
		Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblTransCode
		'
		Me.lblTransCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.lblTransCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblTransCode.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTransCode.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTransCode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTransCode.Location = New System.Drawing.Point(120, 56)
		Me.lblTransCode.Name = "lblTransCode"
		Me.lblTransCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTransCode.Size = New System.Drawing.Size(129, 25)
		Me.lblTransCode.TabIndex = 0
		Me.lblTransCode.Text = "1"
		Me.lblTransCode.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'datelbl
		'
		Me.datelbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.datelbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.datelbl.Cursor = System.Windows.Forms.Cursors.Default
		Me.datelbl.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.datelbl.ForeColor = System.Drawing.SystemColors.ControlText
		Me.datelbl.Location = New System.Drawing.Point(120, 88)
		Me.datelbl.Name = "datelbl"
		Me.datelbl.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.datelbl.Size = New System.Drawing.Size(129, 25)
		Me.datelbl.TabIndex = 1
		Me.datelbl.Text = "date"
		Me.datelbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label17
		'
		Me.Label17.BackColor = System.Drawing.SystemColors.Control
		Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label17.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label17.Location = New System.Drawing.Point(24, 152)
		Me.Label17.Name = "Label17"
		Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label17.Size = New System.Drawing.Size(97, 17)
		Me.Label17.TabIndex = 40
		Me.Label17.Text = "Checkout Date:"
		Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label16
		'
		Me.Label16.AutoSize = True
		Me.Label16.BackColor = System.Drawing.SystemColors.Control
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label16.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label16.Location = New System.Drawing.Point(56, 216)
		Me.Label16.Name = "Label16"
		Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label16.Size = New System.Drawing.Size(65, 17)
		Me.Label16.TabIndex = 39
		Me.Label16.Text = "Room No:"
		Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label15
		'
		Me.Label15.AutoSize = True
		Me.Label15.BackColor = System.Drawing.SystemColors.Control
		Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label15.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label15.Location = New System.Drawing.Point(16, 184)
		Me.Label15.Name = "Label15"
		Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label15.Size = New System.Drawing.Size(61, 17)
		Me.Label15.TabIndex = 38
		Me.Label15.Text = "Guest ID:"
		Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label13
		'
		Me.Label13.BackColor = System.Drawing.SystemColors.Control
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(16, 56)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.Size = New System.Drawing.Size(97, 17)
		Me.Label13.TabIndex = 37
		Me.Label13.Text = "Reservation No:"
		Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(73, 280)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(48, 17)
		Me.Label1.TabIndex = 36
		Me.Label1.Text = "Adults:"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(216, 280)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(60, 17)
		Me.Label2.TabIndex = 35
		Me.Label2.Text = "Children:"
		'
		'Shape3
		'
		Me.Shape3.BackColor = System.Drawing.SystemColors.Control
		Me.Shape3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape3.Location = New System.Drawing.Point(8, 16)
		Me.Shape3.Name = "Shape3"
		Me.Shape3.Size = New System.Drawing.Size(713, 462)
		Me.Shape3.TabIndex = 133
		'
		'frmSumm
		'
		Me.frmSumm.BackColor = System.Drawing.SystemColors.Control
		Me.frmSumm.Controls.Add(Me.cmdPrintReservation)
		Me.frmSumm.Controls.Add(Me.cmdPSumm)
		Me.frmSumm.Controls.Add(Me.cmdSummUpdate)
		Me.frmSumm.Controls.Add(Me.cmdSummCancel)
		Me.frmSumm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmSumm.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmSumm.Location = New System.Drawing.Point(8, 40)
		Me.frmSumm.Name = "frmSumm"
		Me.frmSumm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmSumm.Size = New System.Drawing.Size(733, 425)
		Me.frmSumm.TabIndex = 80
		Me.frmSumm.TabStop = False
		Me.frmSumm.Visible = False
		'
		'cmdPrintReservation
		'
		Me.cmdPrintReservation.BackColor = System.Drawing.Color.White
		Me.cmdPrintReservation.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPrintReservation.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPrintReservation.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPrintReservation.Location = New System.Drawing.Point(408, 344)
		Me.cmdPrintReservation.Name = "cmdPrintReservation"
		Me.cmdPrintReservation.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPrintReservation.Size = New System.Drawing.Size(97, 57)
		Me.cmdPrintReservation.TabIndex = 133
		Me.cmdPrintReservation.Text = "Print Reservation"
		Me.cmdPrintReservation.UseVisualStyleBackColor = False
		'
		'cmdPSumm
		'
		Me.cmdPSumm.BackColor = System.Drawing.Color.White
		Me.cmdPSumm.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPSumm.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPSumm.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPSumm.Location = New System.Drawing.Point(512, 344)
		Me.cmdPSumm.Name = "cmdPSumm"
		Me.cmdPSumm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPSumm.Size = New System.Drawing.Size(97, 57)
		Me.cmdPSumm.TabIndex = 112
		Me.cmdPSumm.Text = "&Print Summary"
		Me.cmdPSumm.UseVisualStyleBackColor = False
		'
		'cmdSummUpdate
		'
		Me.cmdSummUpdate.BackColor = System.Drawing.Color.White
		Me.cmdSummUpdate.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSummUpdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSummUpdate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSummUpdate.Location = New System.Drawing.Point(616, 344)
		Me.cmdSummUpdate.Name = "cmdSummUpdate"
		Me.cmdSummUpdate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSummUpdate.Size = New System.Drawing.Size(97, 57)
		Me.cmdSummUpdate.TabIndex = 111
		Me.cmdSummUpdate.Text = "&Reserve"
		Me.cmdSummUpdate.UseVisualStyleBackColor = False
		'
		'cmdSummCancel
		'
		Me.cmdSummCancel.BackColor = System.Drawing.Color.White
		Me.cmdSummCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSummCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSummCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSummCancel.Location = New System.Drawing.Point(296, 344)
		Me.cmdSummCancel.Name = "cmdSummCancel"
		Me.cmdSummCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSummCancel.Size = New System.Drawing.Size(105, 57)
		Me.cmdSummCancel.TabIndex = 110
		Me.cmdSummCancel.Text = "&Back"
		Me.cmdSummCancel.UseVisualStyleBackColor = False
		'
		'TabControl1
		'
		Me.TabControl1.Controls.Add(Me.TabPage1)
		Me.TabControl1.Controls.Add(Me.TabPage2)
		Me.TabControl1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TabControl1.Location = New System.Drawing.Point(8, 14)
		Me.TabControl1.Name = "TabControl1"
		Me.TabControl1.SelectedIndex = 0
		Me.TabControl1.Size = New System.Drawing.Size(733, 303)
		Me.TabControl1.TabIndex = 135
		'
		'TabPage1
		'
		Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
		Me.TabPage1.Controls.Add(Me._frmTab_0)
		Me.TabPage1.Location = New System.Drawing.Point(4, 23)
		Me.TabPage1.Name = "TabPage1"
		Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage1.Size = New System.Drawing.Size(725, 276)
		Me.TabPage1.TabIndex = 0
		Me.TabPage1.Text = "Summary"
		'
		'_frmTab_0
		'
		Me._frmTab_0.BackColor = System.Drawing.SystemColors.Control
		Me._frmTab_0.Controls.Add(Me.Frame6)
		Me._frmTab_0.Controls.Add(Me.Frame5)
		Me._frmTab_0.Controls.Add(Me.Frame4)
		Me._frmTab_0.Controls.Add(Me.Label233)
		Me._frmTab_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._frmTab_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._frmTab_0.Location = New System.Drawing.Point(6, 3)
		Me._frmTab_0.Name = "_frmTab_0"
		Me._frmTab_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._frmTab_0.Size = New System.Drawing.Size(719, 278)
		Me._frmTab_0.TabIndex = 72
		Me._frmTab_0.TabStop = False
		'
		'Frame6
		'
		Me.Frame6.BackColor = System.Drawing.SystemColors.Control
		Me.Frame6.Controls.Add(Me.lblTotal)
		Me.Frame6.Controls.Add(Me.lblAvgNight)
		Me.Frame6.Controls.Add(Me.txtDep2)
		Me.Frame6.Controls.Add(Me.Label35)
		Me.Frame6.Controls.Add(Me.Label34)
		Me.Frame6.Controls.Add(Me.Label32)
		Me.Frame6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame6.Location = New System.Drawing.Point(8, 168)
		Me.Frame6.Name = "Frame6"
		Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame6.Size = New System.Drawing.Size(313, 105)
		Me.Frame6.TabIndex = 76
		Me.Frame6.TabStop = False
		Me.Frame6.Text = "Payment Information"
		'
		'lblTotal
		'
		Me.lblTotal.BackColor = System.Drawing.SystemColors.Control
		Me.lblTotal.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTotal.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTotal.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTotal.Location = New System.Drawing.Point(112, 48)
		Me.lblTotal.Name = "lblTotal"
		Me.lblTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTotal.Size = New System.Drawing.Size(97, 17)
		Me.lblTotal.TabIndex = 93
		Me.lblTotal.Text = "Total  :"
		'
		'lblAvgNight
		'
		Me.lblAvgNight.BackColor = System.Drawing.SystemColors.Control
		Me.lblAvgNight.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAvgNight.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAvgNight.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAvgNight.Location = New System.Drawing.Point(112, 72)
		Me.lblAvgNight.Name = "lblAvgNight"
		Me.lblAvgNight.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAvgNight.Size = New System.Drawing.Size(97, 17)
		Me.lblAvgNight.TabIndex = 92
		Me.lblAvgNight.Text = "Avg night  :"
		'
		'txtDep2
		'
		Me.txtDep2.BackColor = System.Drawing.SystemColors.Control
		Me.txtDep2.Cursor = System.Windows.Forms.Cursors.Default
		Me.txtDep2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDep2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtDep2.Location = New System.Drawing.Point(112, 24)
		Me.txtDep2.Name = "txtDep2"
		Me.txtDep2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDep2.Size = New System.Drawing.Size(97, 17)
		Me.txtDep2.TabIndex = 91
		Me.txtDep2.Text = "Deposit  :"
		'
		'Label35
		'
		Me.Label35.BackColor = System.Drawing.SystemColors.Control
		Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label35.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label35.Location = New System.Drawing.Point(8, 48)
		Me.Label35.Name = "Label35"
		Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label35.Size = New System.Drawing.Size(97, 17)
		Me.Label35.TabIndex = 82
		Me.Label35.Text = "Total  :"
		Me.Label35.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label34
		'
		Me.Label34.BackColor = System.Drawing.SystemColors.Control
		Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label34.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label34.Location = New System.Drawing.Point(8, 72)
		Me.Label34.Name = "Label34"
		Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label34.Size = New System.Drawing.Size(97, 17)
		Me.Label34.TabIndex = 81
		Me.Label34.Text = "Avg night  :"
		Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label32
		'
		Me.Label32.BackColor = System.Drawing.SystemColors.Control
		Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label32.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label32.Location = New System.Drawing.Point(8, 24)
		Me.Label32.Name = "Label32"
		Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label32.Size = New System.Drawing.Size(97, 17)
		Me.Label32.TabIndex = 80
		Me.Label32.Text = "Deposit  :"
		Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Frame5
		'
		Me.Frame5.BackColor = System.Drawing.SystemColors.Control
		Me.Frame5.Controls.Add(Me.lstRate)
		Me.Frame5.Controls.Add(Me.lblRoomNo2)
		Me.Frame5.Controls.Add(Me.Label38)
		Me.Frame5.Controls.Add(Me.Label36)
		Me.Frame5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.Location = New System.Drawing.Point(336, 56)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame5.Size = New System.Drawing.Size(353, 217)
		Me.Frame5.TabIndex = 75
		Me.Frame5.TabStop = False
		Me.Frame5.Text = "Room/Rate Information"
		'
		'lstRate
		'
		Me.lstRate.Location = New System.Drawing.Point(120, 48)
		Me.lstRate.Name = "lstRate"
		Me.lstRate.OcxState = CType(resources.GetObject("lstRate.OcxState"), System.Windows.Forms.AxHost.State)
		Me.lstRate.Size = New System.Drawing.Size(225, 161)
		Me.lstRate.TabIndex = 87
		'
		'lblRoomNo2
		'
		Me.lblRoomNo2.BackColor = System.Drawing.SystemColors.Control
		Me.lblRoomNo2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRoomNo2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRoomNo2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRoomNo2.Location = New System.Drawing.Point(120, 24)
		Me.lblRoomNo2.Name = "lblRoomNo2"
		Me.lblRoomNo2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRoomNo2.Size = New System.Drawing.Size(105, 17)
		Me.lblRoomNo2.TabIndex = 94
		Me.lblRoomNo2.Text = "Room Type  :"
		'
		'Label38
		'
		Me.Label38.BackColor = System.Drawing.SystemColors.Control
		Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label38.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label38.Location = New System.Drawing.Point(8, 48)
		Me.Label38.Name = "Label38"
		Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label38.Size = New System.Drawing.Size(105, 17)
		Me.Label38.TabIndex = 84
		Me.Label38.Text = "Rate(s) Applied  :"
		Me.Label38.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label36
		'
		Me.Label36.BackColor = System.Drawing.SystemColors.Control
		Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label36.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label36.Location = New System.Drawing.Point(8, 24)
		Me.Label36.Name = "Label36"
		Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label36.Size = New System.Drawing.Size(105, 17)
		Me.Label36.TabIndex = 83
		Me.Label36.Text = "Room Number  :"
		Me.Label36.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.lblNights2)
		Me.Frame4.Controls.Add(Me.datelbl2)
		Me.Frame4.Controls.Add(Me.txtEndDate2)
		Me.Frame4.Controls.Add(Me.Label33)
		Me.Frame4.Controls.Add(Me.Label31)
		Me.Frame4.Controls.Add(Me.Label30)
		Me.Frame4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(8, 56)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(313, 105)
		Me.Frame4.TabIndex = 74
		Me.Frame4.TabStop = False
		Me.Frame4.Text = "Stay Information"
		'
		'lblNights2
		'
		Me.lblNights2.BackColor = System.Drawing.SystemColors.Control
		Me.lblNights2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNights2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNights2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblNights2.Location = New System.Drawing.Point(112, 48)
		Me.lblNights2.Name = "lblNights2"
		Me.lblNights2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNights2.Size = New System.Drawing.Size(97, 17)
		Me.lblNights2.TabIndex = 90
		Me.lblNights2.Text = "No. of nights  :"
		'
		'datelbl2
		'
		Me.datelbl2.BackColor = System.Drawing.SystemColors.Control
		Me.datelbl2.Cursor = System.Windows.Forms.Cursors.Default
		Me.datelbl2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.datelbl2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.datelbl2.Location = New System.Drawing.Point(112, 24)
		Me.datelbl2.Name = "datelbl2"
		Me.datelbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.datelbl2.Size = New System.Drawing.Size(193, 17)
		Me.datelbl2.TabIndex = 89
		Me.datelbl2.Text = "CheckIn  :"
		'
		'txtEndDate2
		'
		Me.txtEndDate2.BackColor = System.Drawing.SystemColors.Control
		Me.txtEndDate2.Cursor = System.Windows.Forms.Cursors.Default
		Me.txtEndDate2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEndDate2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtEndDate2.Location = New System.Drawing.Point(112, 72)
		Me.txtEndDate2.Name = "txtEndDate2"
		Me.txtEndDate2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEndDate2.Size = New System.Drawing.Size(193, 17)
		Me.txtEndDate2.TabIndex = 88
		Me.txtEndDate2.Text = "CheckOut  :"
		'
		'Label33
		'
		Me.Label33.BackColor = System.Drawing.SystemColors.Control
		Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label33.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label33.Location = New System.Drawing.Point(8, 48)
		Me.Label33.Name = "Label33"
		Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label33.Size = New System.Drawing.Size(97, 17)
		Me.Label33.TabIndex = 79
		Me.Label33.Text = "No. of nights  :"
		Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label31
		'
		Me.Label31.BackColor = System.Drawing.SystemColors.Control
		Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label31.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label31.Location = New System.Drawing.Point(8, 24)
		Me.Label31.Name = "Label31"
		Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label31.Size = New System.Drawing.Size(97, 17)
		Me.Label31.TabIndex = 78
		Me.Label31.Text = "CheckIn  :"
		Me.Label31.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label30
		'
		Me.Label30.BackColor = System.Drawing.SystemColors.Control
		Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label30.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label30.Location = New System.Drawing.Point(8, 72)
		Me.Label30.Name = "Label30"
		Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label30.Size = New System.Drawing.Size(97, 17)
		Me.Label30.TabIndex = 77
		Me.Label30.Text = "CheckOut  :"
		Me.Label30.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label233
		'
		Me.Label233.BackColor = System.Drawing.SystemColors.Control
		Me.Label233.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label233.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label233.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label233.Location = New System.Drawing.Point(8, 16)
		Me.Label233.Name = "Label233"
		Me.Label233.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label233.Size = New System.Drawing.Size(673, 41)
		Me.Label233.TabIndex = 73
		Me.Label233.Text = "The following simulates the posting cycle for the current rate for the entire sta" &
	"y. This amount should be collected from the guest if paying at checkin."
		'
		'TabPage2
		'
		Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
		Me.TabPage2.Controls.Add(Me._frmTab_1)
		Me.TabPage2.Location = New System.Drawing.Point(4, 23)
		Me.TabPage2.Name = "TabPage2"
		Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage2.Size = New System.Drawing.Size(725, 276)
		Me.TabPage2.TabIndex = 1
		Me.TabPage2.Text = "Daily Information"
		'
		'_frmTab_1
		'
		Me._frmTab_1.BackColor = System.Drawing.SystemColors.Control
		Me._frmTab_1.Controls.Add(Me.lstDaily)
		Me._frmTab_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._frmTab_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._frmTab_1.Location = New System.Drawing.Point(0, 1)
		Me._frmTab_1.Name = "_frmTab_1"
		Me._frmTab_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._frmTab_1.Size = New System.Drawing.Size(722, 281)
		Me._frmTab_1.TabIndex = 85
		Me._frmTab_1.TabStop = False
		'
		'lstDaily
		'
		Me.lstDaily.Location = New System.Drawing.Point(8, 16)
		Me.lstDaily.Name = "lstDaily"
		Me.lstDaily.OcxState = CType(resources.GetObject("lstDaily.OcxState"), System.Windows.Forms.AxHost.State)
		Me.lstDaily.Size = New System.Drawing.Size(711, 260)
		Me.lstDaily.TabIndex = 86
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.Frame3)
		Me.Frame1.Controls.Add(Me.txtTaxNo)
		Me.Frame1.Controls.Add(Me.cmdGSave)
		Me.Frame1.Controls.Add(Me.cmdGBack)
		Me.Frame1.Controls.Add(Me.cmbSex)
		Me.Frame1.Controls.Add(Me.cmbNational)
		Me.Frame1.Controls.Add(Me.Option2)
		Me.Frame1.Controls.Add(Me.Command4)
		Me.Frame1.Controls.Add(Me.txtLN)
		Me.Frame1.Controls.Add(Me.txtFN)
		Me.Frame1.Controls.Add(Me.txtMI)
		Me.Frame1.Controls.Add(Me.txtAddress)
		Me.Frame1.Controls.Add(Me.Option1)
		Me.Frame1.Controls.Add(Me.txtAge)
		Me.Frame1.Controls.Add(Me.txtTelNo)
		Me.Frame1.Controls.Add(Me.txtCompany)
		Me.Frame1.Controls.Add(Me.txtEmail)
		Me.Frame1.Controls.Add(Me.txtCellNo)
		Me.Frame1.Controls.Add(Me.txtFaxNo)
		Me.Frame1.Controls.Add(Me.Label23T)
		Me.Frame1.Controls.Add(Me.Label19)
		Me.Frame1.Controls.Add(Me.Label18)
		Me.Frame1.Controls.Add(Me.Label14)
		Me.Frame1.Controls.Add(Me.Label12)
		Me.Frame1.Controls.Add(Me.Label4)
		Me.Frame1.Controls.Add(Me.Label6)
		Me.Frame1.Controls.Add(Me.Label7)
		Me.Frame1.Controls.Add(Me.Label8)
		Me.Frame1.Controls.Add(Me.Label9)
		Me.Frame1.Controls.Add(Me.Label10)
		Me.Frame1.Controls.Add(Me.Label11)
		Me.Frame1.Controls.Add(Me.lblGC)
		Me.Frame1.Controls.Add(Me.lblOCDate)
		Me.Frame1.Controls.Add(Me.lblCharges)
		Me.Frame1.Controls.Add(Me.Label22)
		Me.Frame1.Controls.Add(Me.Label26)
		Me.Frame1.Controls.Add(Me.Label27)
		Me.Frame1.Controls.Add(Me.Shape1)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(15, 40)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(717, 425)
		Me.Frame1.TabIndex = 77
		Me.Frame1.TabStop = False
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.l)
		Me.Frame3.Controls.Add(Me.cmdSearch)
		Me.Frame3.Controls.Add(Me.Command2)
		Me.Frame3.Controls.Add(Me.txtsearch)
		Me.Frame3.Controls.Add(Me.Label25)
		Me.Frame3.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(9, 73)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(697, 346)
		Me.Frame3.TabIndex = 60
		Me.Frame3.TabStop = False
		'
		'l
		'
		Me.l.Location = New System.Drawing.Point(8, 56)
		Me.l.Name = "l"
		Me.l.OcxState = CType(resources.GetObject("l.OcxState"), System.Windows.Forms.AxHost.State)
		Me.l.Size = New System.Drawing.Size(681, 281)
		Me.l.TabIndex = 66
		'
		'cmdSearch
		'
		Me.cmdSearch.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSearch.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSearch.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSearch.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSearch.Location = New System.Drawing.Point(394, 21)
		Me.cmdSearch.Name = "cmdSearch"
		Me.cmdSearch.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSearch.Size = New System.Drawing.Size(73, 21)
		Me.cmdSearch.TabIndex = 65
		Me.cmdSearch.Text = "Search"
		Me.cmdSearch.UseVisualStyleBackColor = False
		'
		'Command2
		'
		Me.Command2.BackColor = System.Drawing.SystemColors.Control
		Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command2.Location = New System.Drawing.Point(474, 21)
		Me.Command2.Name = "Command2"
		Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command2.Size = New System.Drawing.Size(81, 21)
		Me.Command2.TabIndex = 63
		Me.Command2.Text = "Back"
		Me.Command2.UseVisualStyleBackColor = False
		'
		'txtsearch
		'
		Me.txtsearch.AcceptsReturn = True
		Me.txtsearch.BackColor = System.Drawing.SystemColors.Window
		Me.txtsearch.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtsearch.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtsearch.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtsearch.Location = New System.Drawing.Point(78, 23)
		Me.txtsearch.MaxLength = 0
		Me.txtsearch.Name = "txtsearch"
		Me.txtsearch.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtsearch.Size = New System.Drawing.Size(306, 20)
		Me.txtsearch.TabIndex = 62
		Me.txtsearch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Label25
		'
		Me.Label25.BackColor = System.Drawing.SystemColors.Control
		Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label25.Location = New System.Drawing.Point(9, 25)
		Me.Label25.Name = "Label25"
		Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label25.Size = New System.Drawing.Size(65, 17)
		Me.Label25.TabIndex = 68
		Me.Label25.Text = "Search for"
		'
		'txtTaxNo
		'
		Me.txtTaxNo.AcceptsReturn = True
		Me.txtTaxNo.BackColor = System.Drawing.Color.White
		Me.txtTaxNo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTaxNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTaxNo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTaxNo.Location = New System.Drawing.Point(135, 289)
		Me.txtTaxNo.MaxLength = 20
		Me.txtTaxNo.Name = "txtTaxNo"
		Me.txtTaxNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTaxNo.Size = New System.Drawing.Size(561, 21)
		Me.txtTaxNo.TabIndex = 32
		Me.txtTaxNo.Tag = "tax_no"
		Me.txtTaxNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'cmdGSave
		'
		Me.cmdGSave.BackColor = System.Drawing.Color.White
		Me.cmdGSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdGSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdGSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdGSave.Location = New System.Drawing.Point(620, 317)
		Me.cmdGSave.Name = "cmdGSave"
		Me.cmdGSave.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdGSave.Size = New System.Drawing.Size(81, 57)
		Me.cmdGSave.TabIndex = 104
		Me.cmdGSave.Text = "&Exit"
		Me.cmdGSave.UseVisualStyleBackColor = False
		'
		'cmdGBack
		'
		Me.cmdGBack.BackColor = System.Drawing.Color.White
		Me.cmdGBack.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdGBack.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdGBack.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdGBack.Location = New System.Drawing.Point(532, 317)
		Me.cmdGBack.Name = "cmdGBack"
		Me.cmdGBack.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdGBack.Size = New System.Drawing.Size(81, 57)
		Me.cmdGBack.TabIndex = 103
		Me.cmdGBack.Text = "&Back"
		Me.cmdGBack.UseVisualStyleBackColor = False
		'
		'cmbSex
		'
		Me.cmbSex.BackColor = System.Drawing.Color.White
		Me.cmbSex.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbSex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbSex.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbSex.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbSex.Items.AddRange(New Object() {"Male", "Female"})
		Me.cmbSex.Location = New System.Drawing.Point(264, 134)
		Me.cmbSex.Name = "cmbSex"
		Me.cmbSex.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbSex.Size = New System.Drawing.Size(129, 23)
		Me.cmbSex.TabIndex = 23
		Me.cmbSex.Tag = "sex"
		'
		'cmbNational
		'
		Me.cmbNational.BackColor = System.Drawing.Color.White
		Me.cmbNational.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbNational.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbNational.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbNational.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbNational.Location = New System.Drawing.Point(486, 133)
		Me.cmbNational.Name = "cmbNational"
		Me.cmbNational.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbNational.Size = New System.Drawing.Size(211, 23)
		Me.cmbNational.TabIndex = 25
		Me.cmbNational.Tag = "nationality"
		'
		'Option2
		'
		Me.Option2.BackColor = System.Drawing.SystemColors.Control
		Me.Option2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Option2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Option2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Option2.Location = New System.Drawing.Point(380, 29)
		Me.Option2.Name = "Option2"
		Me.Option2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Option2.Size = New System.Drawing.Size(118, 18)
		Me.Option2.TabIndex = 16
		Me.Option2.TabStop = True
		Me.Option2.Text = "Existing"
		Me.Option2.UseVisualStyleBackColor = False
		'
		'Command4
		'
		Me.Command4.BackColor = System.Drawing.SystemColors.Control
		Me.Command4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command4.Location = New System.Drawing.Point(580, 392)
		Me.Command4.Name = "Command4"
		Me.Command4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command4.Size = New System.Drawing.Size(121, 21)
		Me.Command4.TabIndex = 39
		Me.Command4.Text = "Choose Guest"
		Me.Command4.UseVisualStyleBackColor = False
		Me.Command4.Visible = False
		'
		'txtLN
		'
		Me.txtLN.AcceptsReturn = True
		Me.txtLN.BackColor = System.Drawing.Color.White
		Me.txtLN.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLN.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLN.Location = New System.Drawing.Point(136, 105)
		Me.txtLN.MaxLength = 0
		Me.txtLN.Name = "txtLN"
		Me.txtLN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLN.Size = New System.Drawing.Size(257, 21)
		Me.txtLN.TabIndex = 18
		Me.txtLN.Tag = "last_name"
		Me.txtLN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtFN
		'
		Me.txtFN.AcceptsReturn = True
		Me.txtFN.BackColor = System.Drawing.Color.White
		Me.txtFN.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFN.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFN.Location = New System.Drawing.Point(486, 104)
		Me.txtFN.MaxLength = 0
		Me.txtFN.Name = "txtFN"
		Me.txtFN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFN.Size = New System.Drawing.Size(211, 21)
		Me.txtFN.TabIndex = 19
		Me.txtFN.Tag = "first_name"
		Me.txtFN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtMI
		'
		Me.txtMI.AcceptsReturn = True
		Me.txtMI.BackColor = System.Drawing.Color.White
		Me.txtMI.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtMI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtMI.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtMI.Location = New System.Drawing.Point(264, 74)
		Me.txtMI.MaxLength = 1
		Me.txtMI.Name = "txtMI"
		Me.txtMI.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtMI.Size = New System.Drawing.Size(129, 21)
		Me.txtMI.TabIndex = 17
		Me.txtMI.Tag = "mi"
		Me.txtMI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtAddress
		'
		Me.txtAddress.AcceptsReturn = True
		Me.txtAddress.BackColor = System.Drawing.Color.White
		Me.txtAddress.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtAddress.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtAddress.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAddress.Location = New System.Drawing.Point(136, 166)
		Me.txtAddress.MaxLength = 0
		Me.txtAddress.Multiline = True
		Me.txtAddress.Name = "txtAddress"
		Me.txtAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtAddress.Size = New System.Drawing.Size(257, 51)
		Me.txtAddress.TabIndex = 26
		Me.txtAddress.Tag = "address"
		Me.txtAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Option1
		'
		Me.Option1.BackColor = System.Drawing.SystemColors.Control
		Me.Option1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Option1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Option1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Option1.Location = New System.Drawing.Point(323, 29)
		Me.Option1.Name = "Option1"
		Me.Option1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Option1.Size = New System.Drawing.Size(51, 18)
		Me.Option1.TabIndex = 15
		Me.Option1.TabStop = True
		Me.Option1.Text = "New"
		Me.Option1.UseVisualStyleBackColor = False
		'
		'txtAge
		'
		Me.txtAge.AcceptsReturn = True
		Me.txtAge.BackColor = System.Drawing.Color.White
		Me.txtAge.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtAge.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtAge.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAge.Location = New System.Drawing.Point(136, 134)
		Me.txtAge.MaxLength = 3
		Me.txtAge.Name = "txtAge"
		Me.txtAge.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtAge.Size = New System.Drawing.Size(74, 21)
		Me.txtAge.TabIndex = 20
		Me.txtAge.Tag = "age"
		Me.txtAge.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtTelNo
		'
		Me.txtTelNo.AcceptsReturn = True
		Me.txtTelNo.BackColor = System.Drawing.Color.White
		Me.txtTelNo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTelNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTelNo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTelNo.Location = New System.Drawing.Point(486, 165)
		Me.txtTelNo.MaxLength = 20
		Me.txtTelNo.Name = "txtTelNo"
		Me.txtTelNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTelNo.Size = New System.Drawing.Size(211, 21)
		Me.txtTelNo.TabIndex = 27
		Me.txtTelNo.Tag = "tel_no"
		Me.txtTelNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtCompany
		'
		Me.txtCompany.AcceptsReturn = True
		Me.txtCompany.BackColor = System.Drawing.Color.White
		Me.txtCompany.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCompany.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCompany.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCompany.Location = New System.Drawing.Point(136, 258)
		Me.txtCompany.MaxLength = 0
		Me.txtCompany.Name = "txtCompany"
		Me.txtCompany.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCompany.Size = New System.Drawing.Size(561, 21)
		Me.txtCompany.TabIndex = 31
		Me.txtCompany.Tag = "company"
		Me.txtCompany.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtEmail
		'
		Me.txtEmail.AcceptsReturn = True
		Me.txtEmail.BackColor = System.Drawing.Color.White
		Me.txtEmail.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtEmail.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEmail.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtEmail.Location = New System.Drawing.Point(486, 227)
		Me.txtEmail.MaxLength = 0
		Me.txtEmail.Name = "txtEmail"
		Me.txtEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtEmail.Size = New System.Drawing.Size(211, 21)
		Me.txtEmail.TabIndex = 30
		Me.txtEmail.Tag = "email"
		Me.txtEmail.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtCellNo
		'
		Me.txtCellNo.AcceptsReturn = True
		Me.txtCellNo.BackColor = System.Drawing.Color.White
		Me.txtCellNo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCellNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCellNo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCellNo.Location = New System.Drawing.Point(486, 195)
		Me.txtCellNo.MaxLength = 20
		Me.txtCellNo.Name = "txtCellNo"
		Me.txtCellNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCellNo.Size = New System.Drawing.Size(211, 21)
		Me.txtCellNo.TabIndex = 28
		Me.txtCellNo.Tag = "cell_no"
		Me.txtCellNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtFaxNo
		'
		Me.txtFaxNo.AcceptsReturn = True
		Me.txtFaxNo.BackColor = System.Drawing.Color.White
		Me.txtFaxNo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFaxNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFaxNo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFaxNo.Location = New System.Drawing.Point(136, 227)
		Me.txtFaxNo.MaxLength = 20
		Me.txtFaxNo.Name = "txtFaxNo"
		Me.txtFaxNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFaxNo.Size = New System.Drawing.Size(257, 21)
		Me.txtFaxNo.TabIndex = 29
		Me.txtFaxNo.Tag = "fax_no"
		Me.txtFaxNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Label23T
		'
		Me.Label23T.BackColor = System.Drawing.SystemColors.Control
		Me.Label23T.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label23T.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label23T.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label23T.Location = New System.Drawing.Point(56, 290)
		Me.Label23T.Name = "Label23T"
		Me.Label23T.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label23T.Size = New System.Drawing.Size(89, 17)
		Me.Label23T.TabIndex = 112
		Me.Label23T.Text = "TAX / VAT No."
		'
		'Label19
		'
		Me.Label19.BackColor = System.Drawing.SystemColors.Control
		Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label19.Location = New System.Drawing.Point(272, 29)
		Me.Label19.Name = "Label19"
		Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label19.Size = New System.Drawing.Size(50, 21)
		Me.Label19.TabIndex = 56
		Me.Label19.Text = "Guest"
		'
		'Label18
		'
		Me.Label18.BackColor = System.Drawing.SystemColors.Control
		Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label18.Location = New System.Drawing.Point(55, 79)
		Me.Label18.Name = "Label18"
		Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label18.Size = New System.Drawing.Size(73, 17)
		Me.Label18.TabIndex = 55
		Me.Label18.Text = "Guest ID"
		'
		'Label14
		'
		Me.Label14.BackColor = System.Drawing.SystemColors.Control
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(56, 108)
		Me.Label14.Name = "Label14"
		Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label14.Size = New System.Drawing.Size(89, 17)
		Me.Label14.TabIndex = 54
		Me.Label14.Text = "Last Name"
		'
		'Label12
		'
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(403, 108)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(89, 17)
		Me.Label12.TabIndex = 53
		Me.Label12.Text = "First Name"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(216, 79)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(73, 17)
		Me.Label4.TabIndex = 52
		Me.Label4.Text = "Init."
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(56, 166)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(89, 17)
		Me.Label6.TabIndex = 51
		Me.Label6.Text = "Address"
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(56, 134)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(89, 17)
		Me.Label7.TabIndex = 50
		Me.Label7.Text = "Age"
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(216, 137)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(41, 17)
		Me.Label8.TabIndex = 49
		Me.Label8.Text = "Sex"
		'
		'Label9
		'
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(403, 136)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(89, 17)
		Me.Label9.TabIndex = 48
		Me.Label9.Text = "Nationality"
		'
		'Label10
		'
		Me.Label10.BackColor = System.Drawing.SystemColors.Control
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(56, 226)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(89, 17)
		Me.Label10.TabIndex = 47
		Me.Label10.Text = "Fax No."
		'
		'Label11
		'
		Me.Label11.BackColor = System.Drawing.SystemColors.Control
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(56, 258)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(89, 17)
		Me.Label11.TabIndex = 46
		Me.Label11.Text = "Company"
		'
		'lblGC
		'
		Me.lblGC.BackColor = System.Drawing.Color.White
		Me.lblGC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblGC.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGC.Location = New System.Drawing.Point(135, 76)
		Me.lblGC.Name = "lblGC"
		Me.lblGC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGC.Size = New System.Drawing.Size(73, 20)
		Me.lblGC.TabIndex = 17
		Me.lblGC.Text = "guestno"
		Me.lblGC.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblOCDate
		'
		Me.lblOCDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.lblOCDate.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOCDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOCDate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOCDate.Location = New System.Drawing.Point(501, 392)
		Me.lblOCDate.Name = "lblOCDate"
		Me.lblOCDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOCDate.Size = New System.Drawing.Size(73, 17)
		Me.lblOCDate.TabIndex = 45
		Me.lblOCDate.Text = "origdate"
		Me.lblOCDate.Visible = False
		'
		'lblCharges
		'
		Me.lblCharges.BackColor = System.Drawing.SystemColors.Control
		Me.lblCharges.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCharges.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCharges.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCharges.Location = New System.Drawing.Point(184, 224)
		Me.lblCharges.Name = "lblCharges"
		Me.lblCharges.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCharges.Size = New System.Drawing.Size(41, 17)
		Me.lblCharges.TabIndex = 44
		Me.lblCharges.Text = "0"
		'
		'Label22
		'
		Me.Label22.BackColor = System.Drawing.SystemColors.Control
		Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label22.Location = New System.Drawing.Point(406, 228)
		Me.Label22.Name = "Label22"
		Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label22.Size = New System.Drawing.Size(89, 17)
		Me.Label22.TabIndex = 43
		Me.Label22.Text = "E-mail:"
		'
		'Label26
		'
		Me.Label26.BackColor = System.Drawing.SystemColors.Control
		Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label26.Location = New System.Drawing.Point(406, 197)
		Me.Label26.Name = "Label26"
		Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label26.Size = New System.Drawing.Size(89, 17)
		Me.Label26.TabIndex = 42
		Me.Label26.Text = "Cell No."
		'
		'Label27
		'
		Me.Label27.BackColor = System.Drawing.SystemColors.Control
		Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label27.Location = New System.Drawing.Point(405, 168)
		Me.Label27.Name = "Label27"
		Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label27.Size = New System.Drawing.Size(49, 17)
		Me.Label27.TabIndex = 41
		Me.Label27.Text = "Tel No."
		'
		'Shape1
		'
		Me.Shape1.BackColor = System.Drawing.SystemColors.Control
		Me.Shape1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape1.Location = New System.Drawing.Point(2, 13)
		Me.Shape1.Name = "Shape1"
		Me.Shape1.Size = New System.Drawing.Size(713, 409)
		Me.Shape1.TabIndex = 113
		'
		'MonthView1
		'
		Me.MonthView1.Location = New System.Drawing.Point(72, 568)
		Me.MonthView1.Name = "MonthView1"
		Me.MonthView1.OcxState = CType(resources.GetObject("MonthView1.OcxState"), System.Windows.Forms.AxHost.State)
		Me.MonthView1.Size = New System.Drawing.Size(173, 168)
		Me.MonthView1.TabIndex = 107
		Me.MonthView1.Visible = False
		'
		'MonthView2
		'
		Me.MonthView2.Location = New System.Drawing.Point(72, 560)
		Me.MonthView2.Name = "MonthView2"
		Me.MonthView2.OcxState = CType(resources.GetObject("MonthView2.OcxState"), System.Windows.Forms.AxHost.State)
		Me.MonthView2.Size = New System.Drawing.Size(173, 168)
		Me.MonthView2.TabIndex = 67
		Me.MonthView2.Visible = False
		'
		'EditReservation_NEW
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(742, 501)
		Me.ControlBox = False
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.TabControl1)
		Me.Controls.Add(Me.MonthView1)
		Me.Controls.Add(Me.MonthView2)
		Me.Controls.Add(Me.DTPicker1)
		Me.Controls.Add(Me.DTPicker2)
		Me.Controls.Add(Me.frmRate)
		Me.Controls.Add(Me.frmSumm)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(3, 29)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "EditReservation_NEW"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Edit Room Reservations"
		Me.frmRate.ResumeLayout(False)
		Me.frmRate.PerformLayout()
		CType(Me.txtChilds, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtAdults, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lvroom, System.ComponentModel.ISupportInitialize).EndInit()
		Me.frmSumm.ResumeLayout(False)
		CType(Me.frmTab, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TabControl1.ResumeLayout(False)
		Me.TabPage1.ResumeLayout(False)
		Me._frmTab_0.ResumeLayout(False)
		Me.Frame6.ResumeLayout(False)
		Me.Frame5.ResumeLayout(False)
		CType(Me.lstRate, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Frame4.ResumeLayout(False)
		Me.TabPage2.ResumeLayout(False)
		Me._frmTab_1.ResumeLayout(False)
		CType(Me.lstDaily, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.Frame3.ResumeLayout(False)
		Me.Frame3.PerformLayout()
		CType(Me.l, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.MonthView1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.MonthView2, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
