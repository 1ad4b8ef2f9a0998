Partial Class frmGuestInfo
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGuestInfo))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cmdExit = New System.Windows.Forms.Button
		Me.framMain = New System.Windows.Forms.GroupBox
		Me.lblRoomRate = New System.Windows.Forms.Label
		Me.Label50 = New System.Windows.Forms.Label
		Me.cmdEditReservation = New System.Windows.Forms.Button
		Me.cmdEditGuest = New System.Windows.Forms.Button
		Me.framReservation = New System.Windows.Forms.GroupBox
		Me.txtNote = New System.Windows.Forms.TextBox
		Me.txtDep = New System.Windows.Forms.TextBox
		Me.cmdDeposit = New System.Windows.Forms.Button
		Me.txtChilds = New System.Windows.Forms.TextBox
		Me.txtAdults = New System.Windows.Forms.TextBox
		Me.cmdDateTo = New System.Windows.Forms.Button
		Me.cmdDateFrom = New System.Windows.Forms.Button
		Me.Command1 = New System.Windows.Forms.Button
		Me.cmdDoneEditingReservation = New System.Windows.Forms.Button
		Me.udAdults = New System.Windows.Forms.Label
		Me.upChilds = New System.Windows.Forms.Label
		Me.Label49 = New System.Windows.Forms.Label
		Me.Label47 = New System.Windows.Forms.Label
		Me.Label48 = New System.Windows.Forms.Label
		Me.Label45 = New System.Windows.Forms.Label
		Me.Label46 = New System.Windows.Forms.Label
		Me.lblReservedNights = New System.Windows.Forms.Label
		Me.Label44 = New System.Windows.Forms.Label
		Me.Label43 = New System.Windows.Forms.Label
		Me.Label42 = New System.Windows.Forms.Label
		Me.Label41 = New System.Windows.Forms.Label
		Me.Label40 = New System.Windows.Forms.Label
		Me.Label39 = New System.Windows.Forms.Label
		Me.framGuestInfor = New System.Windows.Forms.GroupBox
		Me.lblGuestFax = New System.Windows.Forms.TextBox
		Me.lblGuestCell = New System.Windows.Forms.TextBox
		Me.lblGuestAddress = New System.Windows.Forms.TextBox
		Me.lblGuestEmail = New System.Windows.Forms.TextBox
		Me.lblGuestTelephone = New System.Windows.Forms.TextBox
		Me.lblGuestLastName = New System.Windows.Forms.TextBox
		Me.cmdGuestCode = New System.Windows.Forms.Button
		Me.lblGuestFirstName = New System.Windows.Forms.TextBox
		Me.cmdDoneEditingGuest = New System.Windows.Forms.Button
		Me.Label31 = New System.Windows.Forms.Label
		Me.Label29 = New System.Windows.Forms.Label
		Me.Label27 = New System.Windows.Forms.Label
		Me.Label25 = New System.Windows.Forms.Label
		Me.Label23 = New System.Windows.Forms.Label
		Me.Label19 = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		Me.Label14 = New System.Windows.Forms.Label
		Me.lblGuestCode = New System.Windows.Forms.Label
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.cmbsearch = New System.Windows.Forms.ComboBox
		Me.txtsearch = New System.Windows.Forms.TextBox
		Me.Command2 = New System.Windows.Forms.Button
		Me.chkE = New System.Windows.Forms.CheckBox
		Me.cmdSearch = New System.Windows.Forms.Button
		Me.l = New AxMSComctlLib.AxListView
		Me.Label38 = New System.Windows.Forms.Label
		Me.Label37 = New System.Windows.Forms.Label
		Me.Label33 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.lblFName = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.lblInt = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.lblLName = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.lblAdd = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.lblTel = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.lblCell = New System.Windows.Forms.Label
		Me.Label13 = New System.Windows.Forms.Label
		Me.lblEmail = New System.Windows.Forms.Label
		Me.Label15 = New System.Windows.Forms.Label
		Me.lblFax = New System.Windows.Forms.Label
		Me.lblRoom = New System.Windows.Forms.Label
		Me.Label18 = New System.Windows.Forms.Label
		Me.lblLOS = New System.Windows.Forms.Label
		Me.Label20 = New System.Windows.Forms.Label
		Me.lblDep = New System.Windows.Forms.Label
		Me.Label22 = New System.Windows.Forms.Label
		Me.Line1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.lblSDate = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.lblEDate = New System.Windows.Forms.Label
		Me.lblNote = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.lblGuestID = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.lblAC = New System.Windows.Forms.Label
		Me._data_1 = New System.Windows.Forms.TextBox
		Me._data_0 = New System.Windows.Forms.TextBox
		Me.Label36 = New System.Windows.Forms.Label
		Me.Label35 = New System.Windows.Forms.Label
		Me.Label34 = New System.Windows.Forms.Label
		Me.lblFNameInv = New System.Windows.Forms.Label
		Me.Label32 = New System.Windows.Forms.Label
		Me.lblIntInv = New System.Windows.Forms.Label
		Me.Label30 = New System.Windows.Forms.Label
		Me.lblLNameInv = New System.Windows.Forms.Label
		Me.Label28 = New System.Windows.Forms.Label
		Me.lblAddInv = New System.Windows.Forms.Label
		Me.Label26 = New System.Windows.Forms.Label
		Me.lblTelInv = New System.Windows.Forms.Label
		Me.Label24 = New System.Windows.Forms.Label
		Me.lblCellInv = New System.Windows.Forms.Label
		Me.Label21 = New System.Windows.Forms.Label
		Me.lblEmailInv = New System.Windows.Forms.Label
		Me.Label17 = New System.Windows.Forms.Label
		Me.lblFaxInv = New System.Windows.Forms.Label
		Me.lblGuestIDInv = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me.Shape1 = New System.Windows.Forms.Label
		Me.Shape2 = New System.Windows.Forms.Label
		Me.data = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.framMain.SuspendLayout()
		Me.framReservation.SuspendLayout()
		Me.framGuestInfor.SuspendLayout()
		Me.Frame3.SuspendLayout()
		CType(Me.l, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.data, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmdExit
		'
		Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit.Location = New System.Drawing.Point(616, 576)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExit.Size = New System.Drawing.Size(81, 33)
		Me.cmdExit.TabIndex = 112
		Me.cmdExit.Text = "Exit"
		Me.cmdExit.UseVisualStyleBackColor = False
		'
		'framMain
		'
		Me.framMain.BackColor = System.Drawing.SystemColors.Control
		Me.framMain.Controls.Add(Me.lblRoomRate)
		Me.framMain.Controls.Add(Me.Label50)
		Me.framMain.Controls.Add(Me.cmdEditReservation)
		Me.framMain.Controls.Add(Me.cmdEditGuest)
		Me.framMain.Controls.Add(Me.framReservation)
		Me.framMain.Controls.Add(Me.framGuestInfor)
		Me.framMain.Controls.Add(Me.Frame3)
		Me.framMain.Controls.Add(Me.Label1)
		Me.framMain.Controls.Add(Me.lblFName)
		Me.framMain.Controls.Add(Me.Label3)
		Me.framMain.Controls.Add(Me.lblInt)
		Me.framMain.Controls.Add(Me.Label5)
		Me.framMain.Controls.Add(Me.lblLName)
		Me.framMain.Controls.Add(Me.Label7)
		Me.framMain.Controls.Add(Me.lblAdd)
		Me.framMain.Controls.Add(Me.Label9)
		Me.framMain.Controls.Add(Me.lblTel)
		Me.framMain.Controls.Add(Me.Label11)
		Me.framMain.Controls.Add(Me.lblCell)
		Me.framMain.Controls.Add(Me.Label13)
		Me.framMain.Controls.Add(Me.lblEmail)
		Me.framMain.Controls.Add(Me.Label15)
		Me.framMain.Controls.Add(Me.lblFax)
		Me.framMain.Controls.Add(Me.lblRoom)
		Me.framMain.Controls.Add(Me.Label18)
		Me.framMain.Controls.Add(Me.lblLOS)
		Me.framMain.Controls.Add(Me.Label20)
		Me.framMain.Controls.Add(Me.lblDep)
		Me.framMain.Controls.Add(Me.Label22)
		Me.framMain.Controls.Add(Me.Line1)
		Me.framMain.Controls.Add(Me.Label2)
		Me.framMain.Controls.Add(Me.lblSDate)
		Me.framMain.Controls.Add(Me.Label6)
		Me.framMain.Controls.Add(Me.lblEDate)
		Me.framMain.Controls.Add(Me.lblNote)
		Me.framMain.Controls.Add(Me.Label8)
		Me.framMain.Controls.Add(Me.lblGuestID)
		Me.framMain.Controls.Add(Me.Label10)
		Me.framMain.Controls.Add(Me.Label4)
		Me.framMain.Controls.Add(Me.lblAC)
		Me.framMain.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.framMain.ForeColor = System.Drawing.SystemColors.ControlText
		Me.framMain.Location = New System.Drawing.Point(16, 40)
		Me.framMain.Name = "framMain"
		Me.framMain.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.framMain.Size = New System.Drawing.Size(673, 321)
		Me.framMain.TabIndex = 24
		Me.framMain.TabStop = False
		'
		'lblRoomRate
		'
		Me.lblRoomRate.AutoSize = True
		Me.lblRoomRate.BackColor = System.Drawing.SystemColors.Control
		Me.lblRoomRate.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRoomRate.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRoomRate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRoomRate.Location = New System.Drawing.Point(98, 256)
		Me.lblRoomRate.Name = "lblRoomRate"
		Me.lblRoomRate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRoomRate.Size = New System.Drawing.Size(23, 16)
		Me.lblRoomRate.TabIndex = 83
		Me.lblRoomRate.Text = "     "
		'
		'Label50
		'
		Me.Label50.BackColor = System.Drawing.SystemColors.Control
		Me.Label50.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label50.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label50.Location = New System.Drawing.Point(11, 256)
		Me.Label50.Name = "Label50"
		Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label50.Size = New System.Drawing.Size(86, 17)
		Me.Label50.TabIndex = 82
		Me.Label50.Text = "Room Rate  :"
		Me.Label50.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'cmdEditReservation
		'
		Me.cmdEditReservation.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEditReservation.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEditReservation.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdEditReservation.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEditReservation.Location = New System.Drawing.Point(608, 336)
		Me.cmdEditReservation.Name = "cmdEditReservation"
		Me.cmdEditReservation.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEditReservation.Size = New System.Drawing.Size(41, 25)
		Me.cmdEditReservation.TabIndex = 58
		Me.cmdEditReservation.Text = "&Edit"
		Me.cmdEditReservation.UseVisualStyleBackColor = False
		Me.cmdEditReservation.Visible = False
		'
		'cmdEditGuest
		'
		Me.cmdEditGuest.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEditGuest.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEditGuest.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdEditGuest.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEditGuest.Location = New System.Drawing.Point(584, 344)
		Me.cmdEditGuest.Name = "cmdEditGuest"
		Me.cmdEditGuest.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEditGuest.Size = New System.Drawing.Size(33, 17)
		Me.cmdEditGuest.TabIndex = 57
		Me.cmdEditGuest.Text = "&Edit"
		Me.cmdEditGuest.UseVisualStyleBackColor = False
		'
		'framReservation
		'
		Me.framReservation.BackColor = System.Drawing.SystemColors.Control
		Me.framReservation.Controls.Add(Me.txtNote)
		Me.framReservation.Controls.Add(Me.txtDep)
		Me.framReservation.Controls.Add(Me.cmdDeposit)
		Me.framReservation.Controls.Add(Me.txtChilds)
		Me.framReservation.Controls.Add(Me.txtAdults)
		Me.framReservation.Controls.Add(Me.cmdDateTo)
		Me.framReservation.Controls.Add(Me.cmdDateFrom)
		Me.framReservation.Controls.Add(Me.Command1)
		Me.framReservation.Controls.Add(Me.cmdDoneEditingReservation)
		Me.framReservation.Controls.Add(Me.udAdults)
		Me.framReservation.Controls.Add(Me.upChilds)
		Me.framReservation.Controls.Add(Me.Label49)
		Me.framReservation.Controls.Add(Me.Label47)
		Me.framReservation.Controls.Add(Me.Label48)
		Me.framReservation.Controls.Add(Me.Label45)
		Me.framReservation.Controls.Add(Me.Label46)
		Me.framReservation.Controls.Add(Me.lblReservedNights)
		Me.framReservation.Controls.Add(Me.Label44)
		Me.framReservation.Controls.Add(Me.Label43)
		Me.framReservation.Controls.Add(Me.Label42)
		Me.framReservation.Controls.Add(Me.Label41)
		Me.framReservation.Controls.Add(Me.Label40)
		Me.framReservation.Controls.Add(Me.Label39)
		Me.framReservation.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.framReservation.ForeColor = System.Drawing.SystemColors.ControlText
		Me.framReservation.Location = New System.Drawing.Point(48, 336)
		Me.framReservation.Name = "framReservation"
		Me.framReservation.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.framReservation.Size = New System.Drawing.Size(673, 177)
		Me.framReservation.TabIndex = 61
		Me.framReservation.TabStop = False
		Me.framReservation.Text = "Reservation Information"
		Me.framReservation.Visible = False
		'
		'txtNote
		'
		Me.txtNote.AcceptsReturn = True
		Me.txtNote.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.txtNote.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtNote.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNote.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNote.Location = New System.Drawing.Point(482, 80)
		Me.txtNote.MaxLength = 0
		Me.txtNote.Multiline = True
		Me.txtNote.Name = "txtNote"
		Me.txtNote.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtNote.Size = New System.Drawing.Size(180, 57)
		Me.txtNote.TabIndex = 110
		'
		'txtDep
		'
		Me.txtDep.AcceptsReturn = True
		Me.txtDep.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.txtDep.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDep.Enabled = False
		Me.txtDep.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDep.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDep.Location = New System.Drawing.Point(480, 48)
		Me.txtDep.MaxLength = 0
		Me.txtDep.Name = "txtDep"
		Me.txtDep.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDep.Size = New System.Drawing.Size(121, 22)
		Me.txtDep.TabIndex = 108
		Me.txtDep.Text = "0.00"
		Me.txtDep.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'cmdDeposit
		'
		Me.cmdDeposit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDeposit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDeposit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdDeposit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDeposit.Location = New System.Drawing.Point(608, 48)
		Me.cmdDeposit.Name = "cmdDeposit"
		Me.cmdDeposit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDeposit.Size = New System.Drawing.Size(55, 25)
		Me.cmdDeposit.TabIndex = 107
		Me.cmdDeposit.Text = "&Update"
		Me.cmdDeposit.UseVisualStyleBackColor = False
		'
		'txtChilds
		'
		Me.txtChilds.AcceptsReturn = True
		Me.txtChilds.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.txtChilds.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtChilds.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtChilds.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtChilds.Location = New System.Drawing.Point(600, 16)
		Me.txtChilds.MaxLength = 8
		Me.txtChilds.Name = "txtChilds"
		Me.txtChilds.ReadOnly = True
		Me.txtChilds.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtChilds.Size = New System.Drawing.Size(47, 22)
		Me.txtChilds.TabIndex = 103
		Me.txtChilds.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtAdults
		'
		Me.txtAdults.AcceptsReturn = True
		Me.txtAdults.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.txtAdults.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtAdults.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtAdults.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAdults.Location = New System.Drawing.Point(480, 16)
		Me.txtAdults.MaxLength = 8
		Me.txtAdults.Name = "txtAdults"
		Me.txtAdults.ReadOnly = True
		Me.txtAdults.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtAdults.Size = New System.Drawing.Size(39, 22)
		Me.txtAdults.TabIndex = 102
		Me.txtAdults.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'cmdDateTo
		'
		Me.cmdDateTo.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDateTo.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDateTo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdDateTo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDateTo.Location = New System.Drawing.Point(248, 72)
		Me.cmdDateTo.Name = "cmdDateTo"
		Me.cmdDateTo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDateTo.Size = New System.Drawing.Size(25, 21)
		Me.cmdDateTo.TabIndex = 98
		Me.cmdDateTo.Text = "))"
		Me.cmdDateTo.UseVisualStyleBackColor = False
		'
		'cmdDateFrom
		'
		Me.cmdDateFrom.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDateFrom.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDateFrom.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdDateFrom.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDateFrom.Location = New System.Drawing.Point(248, 48)
		Me.cmdDateFrom.Name = "cmdDateFrom"
		Me.cmdDateFrom.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDateFrom.Size = New System.Drawing.Size(25, 21)
		Me.cmdDateFrom.TabIndex = 95
		Me.cmdDateFrom.Text = "))"
		Me.cmdDateFrom.UseVisualStyleBackColor = False
		'
		'Command1
		'
		Me.Command1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Image = CType(resources.GetObject("Command1.Image"), System.Drawing.Image)
		Me.Command1.Location = New System.Drawing.Point(160, 24)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command1.Size = New System.Drawing.Size(25, 25)
		Me.Command1.TabIndex = 90
		Me.Command1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.Command1.UseVisualStyleBackColor = False
		'
		'cmdDoneEditingReservation
		'
		Me.cmdDoneEditingReservation.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDoneEditingReservation.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDoneEditingReservation.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdDoneEditingReservation.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDoneEditingReservation.Location = New System.Drawing.Point(616, 144)
		Me.cmdDoneEditingReservation.Name = "cmdDoneEditingReservation"
		Me.cmdDoneEditingReservation.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDoneEditingReservation.Size = New System.Drawing.Size(49, 25)
		Me.cmdDoneEditingReservation.TabIndex = 62
		Me.cmdDoneEditingReservation.Text = "Done"
		Me.cmdDoneEditingReservation.UseVisualStyleBackColor = False
		'
		'udAdults
		'
		Me.udAdults.BackColor = System.Drawing.Color.Red
		Me.udAdults.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.udAdults.Location = New System.Drawing.Point(520, 16)
		Me.udAdults.Name = "udAdults"
		Me.udAdults.Size = New System.Drawing.Size(17, 25)
		Me.udAdults.TabIndex = 104
		Me.udAdults.Text = "udAdults"
		'
		'upChilds
		'
		Me.upChilds.BackColor = System.Drawing.Color.Red
		Me.upChilds.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.upChilds.Location = New System.Drawing.Point(648, 16)
		Me.upChilds.Name = "upChilds"
		Me.upChilds.Size = New System.Drawing.Size(17, 25)
		Me.upChilds.TabIndex = 105
		Me.upChilds.Text = "upChilds"
		'
		'Label49
		'
		Me.Label49.BackColor = System.Drawing.SystemColors.Control
		Me.Label49.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label49.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label49.Location = New System.Drawing.Point(408, 72)
		Me.Label49.Name = "Label49"
		Me.Label49.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label49.Size = New System.Drawing.Size(65, 17)
		Me.Label49.TabIndex = 111
		Me.Label49.Text = "Notes"
		'
		'Label47
		'
		Me.Label47.BackColor = System.Drawing.SystemColors.Control
		Me.Label47.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label47.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label47.Location = New System.Drawing.Point(432, 48)
		Me.Label47.Name = "Label47"
		Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label47.Size = New System.Drawing.Size(49, 17)
		Me.Label47.TabIndex = 109
		Me.Label47.Text = "Deposit"
		'
		'Label48
		'
		Me.Label48.AutoSize = True
		Me.Label48.BackColor = System.Drawing.SystemColors.Control
		Me.Label48.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label48.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label48.Location = New System.Drawing.Point(544, 16)
		Me.Label48.Name = "Label48"
		Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label48.Size = New System.Drawing.Size(57, 17)
		Me.Label48.TabIndex = 106
		Me.Label48.Text = "Children"
		'
		'Label45
		'
		Me.Label45.BackColor = System.Drawing.SystemColors.Control
		Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label45.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label45.Location = New System.Drawing.Point(440, 16)
		Me.Label45.Name = "Label45"
		Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label45.Size = New System.Drawing.Size(33, 17)
		Me.Label45.TabIndex = 101
		Me.Label45.Text = "Adults"
		'
		'Label46
		'
		Me.Label46.BackColor = System.Drawing.SystemColors.Control
		Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label46.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label46.Location = New System.Drawing.Point(16, 96)
		Me.Label46.Name = "Label46"
		Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label46.Size = New System.Drawing.Size(65, 17)
		Me.Label46.TabIndex = 100
		Me.Label46.Text = "No of Nights"
		'
		'lblReservedNights
		'
		Me.lblReservedNights.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.lblReservedNights.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblReservedNights.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblReservedNights.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblReservedNights.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblReservedNights.Location = New System.Drawing.Point(88, 96)
		Me.lblReservedNights.Name = "lblReservedNights"
		Me.lblReservedNights.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblReservedNights.Size = New System.Drawing.Size(73, 21)
		Me.lblReservedNights.TabIndex = 99
		Me.lblReservedNights.Text = "1"
		Me.lblReservedNights.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label44
		'
		Me.Label44.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label44.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label44.Location = New System.Drawing.Point(88, 72)
		Me.Label44.Name = "Label44"
		Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label44.Size = New System.Drawing.Size(161, 21)
		Me.Label44.TabIndex = 97
		Me.Label44.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label43
		'
		Me.Label43.BackColor = System.Drawing.SystemColors.Control
		Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label43.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label43.Location = New System.Drawing.Point(16, 80)
		Me.Label43.Name = "Label43"
		Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label43.Size = New System.Drawing.Size(57, 17)
		Me.Label43.TabIndex = 96
		Me.Label43.Text = "To"
		'
		'Label42
		'
		Me.Label42.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label42.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label42.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label42.Location = New System.Drawing.Point(88, 48)
		Me.Label42.Name = "Label42"
		Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label42.Size = New System.Drawing.Size(161, 21)
		Me.Label42.TabIndex = 94
		Me.Label42.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label41
		'
		Me.Label41.BackColor = System.Drawing.SystemColors.Control
		Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label41.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label41.Location = New System.Drawing.Point(16, 56)
		Me.Label41.Name = "Label41"
		Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label41.Size = New System.Drawing.Size(57, 17)
		Me.Label41.TabIndex = 93
		Me.Label41.Text = "From Period"
		'
		'Label40
		'
		Me.Label40.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label40.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label40.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label40.Location = New System.Drawing.Point(88, 24)
		Me.Label40.Name = "Label40"
		Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label40.Size = New System.Drawing.Size(73, 21)
		Me.Label40.TabIndex = 92
		Me.Label40.Text = "guestno"
		Me.Label40.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label39
		'
		Me.Label39.BackColor = System.Drawing.SystemColors.Control
		Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label39.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label39.Location = New System.Drawing.Point(16, 24)
		Me.Label39.Name = "Label39"
		Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label39.Size = New System.Drawing.Size(57, 17)
		Me.Label39.TabIndex = 91
		Me.Label39.Text = "RoomNo"
		'
		'framGuestInfor
		'
		Me.framGuestInfor.BackColor = System.Drawing.SystemColors.Control
		Me.framGuestInfor.Controls.Add(Me.lblGuestFax)
		Me.framGuestInfor.Controls.Add(Me.lblGuestCell)
		Me.framGuestInfor.Controls.Add(Me.lblGuestAddress)
		Me.framGuestInfor.Controls.Add(Me.lblGuestEmail)
		Me.framGuestInfor.Controls.Add(Me.lblGuestTelephone)
		Me.framGuestInfor.Controls.Add(Me.lblGuestLastName)
		Me.framGuestInfor.Controls.Add(Me.cmdGuestCode)
		Me.framGuestInfor.Controls.Add(Me.lblGuestFirstName)
		Me.framGuestInfor.Controls.Add(Me.cmdDoneEditingGuest)
		Me.framGuestInfor.Controls.Add(Me.Label31)
		Me.framGuestInfor.Controls.Add(Me.Label29)
		Me.framGuestInfor.Controls.Add(Me.Label27)
		Me.framGuestInfor.Controls.Add(Me.Label25)
		Me.framGuestInfor.Controls.Add(Me.Label23)
		Me.framGuestInfor.Controls.Add(Me.Label19)
		Me.framGuestInfor.Controls.Add(Me.Label16)
		Me.framGuestInfor.Controls.Add(Me.Label14)
		Me.framGuestInfor.Controls.Add(Me.lblGuestCode)
		Me.framGuestInfor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.framGuestInfor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.framGuestInfor.Location = New System.Drawing.Point(112, 336)
		Me.framGuestInfor.Name = "framGuestInfor"
		Me.framGuestInfor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.framGuestInfor.Size = New System.Drawing.Size(673, 161)
		Me.framGuestInfor.TabIndex = 59
		Me.framGuestInfor.TabStop = False
		Me.framGuestInfor.Text = "Guest"
		Me.framGuestInfor.Visible = False
		'
		'lblGuestFax
		'
		Me.lblGuestFax.AcceptsReturn = True
		Me.lblGuestFax.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblGuestFax.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.lblGuestFax.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGuestFax.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGuestFax.Location = New System.Drawing.Point(496, 88)
		Me.lblGuestFax.MaxLength = 0
		Me.lblGuestFax.Name = "lblGuestFax"
		Me.lblGuestFax.ReadOnly = True
		Me.lblGuestFax.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGuestFax.Size = New System.Drawing.Size(129, 20)
		Me.lblGuestFax.TabIndex = 78
		'
		'lblGuestCell
		'
		Me.lblGuestCell.AcceptsReturn = True
		Me.lblGuestCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblGuestCell.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.lblGuestCell.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGuestCell.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGuestCell.Location = New System.Drawing.Point(496, 64)
		Me.lblGuestCell.MaxLength = 0
		Me.lblGuestCell.Name = "lblGuestCell"
		Me.lblGuestCell.ReadOnly = True
		Me.lblGuestCell.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGuestCell.Size = New System.Drawing.Size(129, 20)
		Me.lblGuestCell.TabIndex = 76
		'
		'lblGuestAddress
		'
		Me.lblGuestAddress.AcceptsReturn = True
		Me.lblGuestAddress.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblGuestAddress.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.lblGuestAddress.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGuestAddress.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGuestAddress.Location = New System.Drawing.Point(80, 112)
		Me.lblGuestAddress.MaxLength = 0
		Me.lblGuestAddress.Multiline = True
		Me.lblGuestAddress.Name = "lblGuestAddress"
		Me.lblGuestAddress.ReadOnly = True
		Me.lblGuestAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGuestAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.lblGuestAddress.Size = New System.Drawing.Size(297, 37)
		Me.lblGuestAddress.TabIndex = 74
		'
		'lblGuestEmail
		'
		Me.lblGuestEmail.AcceptsReturn = True
		Me.lblGuestEmail.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblGuestEmail.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.lblGuestEmail.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGuestEmail.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGuestEmail.Location = New System.Drawing.Point(80, 88)
		Me.lblGuestEmail.MaxLength = 0
		Me.lblGuestEmail.Name = "lblGuestEmail"
		Me.lblGuestEmail.ReadOnly = True
		Me.lblGuestEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGuestEmail.Size = New System.Drawing.Size(129, 20)
		Me.lblGuestEmail.TabIndex = 72
		'
		'lblGuestTelephone
		'
		Me.lblGuestTelephone.AcceptsReturn = True
		Me.lblGuestTelephone.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblGuestTelephone.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.lblGuestTelephone.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGuestTelephone.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGuestTelephone.Location = New System.Drawing.Point(80, 64)
		Me.lblGuestTelephone.MaxLength = 0
		Me.lblGuestTelephone.Name = "lblGuestTelephone"
		Me.lblGuestTelephone.ReadOnly = True
		Me.lblGuestTelephone.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGuestTelephone.Size = New System.Drawing.Size(129, 20)
		Me.lblGuestTelephone.TabIndex = 70
		'
		'lblGuestLastName
		'
		Me.lblGuestLastName.AcceptsReturn = True
		Me.lblGuestLastName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblGuestLastName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.lblGuestLastName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGuestLastName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGuestLastName.Location = New System.Drawing.Point(496, 40)
		Me.lblGuestLastName.MaxLength = 0
		Me.lblGuestLastName.Name = "lblGuestLastName"
		Me.lblGuestLastName.ReadOnly = True
		Me.lblGuestLastName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGuestLastName.Size = New System.Drawing.Size(129, 20)
		Me.lblGuestLastName.TabIndex = 68
		'
		'cmdGuestCode
		'
		Me.cmdGuestCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.cmdGuestCode.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdGuestCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdGuestCode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdGuestCode.Image = CType(resources.GetObject("cmdGuestCode.Image"), System.Drawing.Image)
		Me.cmdGuestCode.Location = New System.Drawing.Point(152, 16)
		Me.cmdGuestCode.Name = "cmdGuestCode"
		Me.cmdGuestCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdGuestCode.Size = New System.Drawing.Size(25, 25)
		Me.cmdGuestCode.TabIndex = 64
		Me.cmdGuestCode.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.cmdGuestCode.UseVisualStyleBackColor = False
		'
		'lblGuestFirstName
		'
		Me.lblGuestFirstName.AcceptsReturn = True
		Me.lblGuestFirstName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblGuestFirstName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.lblGuestFirstName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGuestFirstName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblGuestFirstName.Location = New System.Drawing.Point(80, 40)
		Me.lblGuestFirstName.MaxLength = 0
		Me.lblGuestFirstName.Name = "lblGuestFirstName"
		Me.lblGuestFirstName.ReadOnly = True
		Me.lblGuestFirstName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGuestFirstName.Size = New System.Drawing.Size(129, 20)
		Me.lblGuestFirstName.TabIndex = 63
		'
		'cmdDoneEditingGuest
		'
		Me.cmdDoneEditingGuest.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDoneEditingGuest.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDoneEditingGuest.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdDoneEditingGuest.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDoneEditingGuest.Location = New System.Drawing.Point(544, 152)
		Me.cmdDoneEditingGuest.Name = "cmdDoneEditingGuest"
		Me.cmdDoneEditingGuest.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDoneEditingGuest.Size = New System.Drawing.Size(49, 25)
		Me.cmdDoneEditingGuest.TabIndex = 60
		Me.cmdDoneEditingGuest.Text = "Done"
		Me.cmdDoneEditingGuest.UseVisualStyleBackColor = False
		'
		'Label31
		'
		Me.Label31.BackColor = System.Drawing.SystemColors.Control
		Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label31.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label31.Location = New System.Drawing.Point(432, 88)
		Me.Label31.Name = "Label31"
		Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label31.Size = New System.Drawing.Size(49, 17)
		Me.Label31.TabIndex = 79
		Me.Label31.Text = "Fax"
		'
		'Label29
		'
		Me.Label29.BackColor = System.Drawing.SystemColors.Control
		Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label29.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label29.Location = New System.Drawing.Point(432, 64)
		Me.Label29.Name = "Label29"
		Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label29.Size = New System.Drawing.Size(49, 17)
		Me.Label29.TabIndex = 77
		Me.Label29.Text = "Cell"
		'
		'Label27
		'
		Me.Label27.BackColor = System.Drawing.SystemColors.Control
		Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label27.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label27.Location = New System.Drawing.Point(8, 112)
		Me.Label27.Name = "Label27"
		Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label27.Size = New System.Drawing.Size(65, 17)
		Me.Label27.TabIndex = 75
		Me.Label27.Text = "Address"
		'
		'Label25
		'
		Me.Label25.BackColor = System.Drawing.SystemColors.Control
		Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label25.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label25.Location = New System.Drawing.Point(8, 88)
		Me.Label25.Name = "Label25"
		Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label25.Size = New System.Drawing.Size(65, 17)
		Me.Label25.TabIndex = 73
		Me.Label25.Text = "Email"
		'
		'Label23
		'
		Me.Label23.BackColor = System.Drawing.SystemColors.Control
		Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label23.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label23.Location = New System.Drawing.Point(8, 64)
		Me.Label23.Name = "Label23"
		Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label23.Size = New System.Drawing.Size(65, 17)
		Me.Label23.TabIndex = 71
		Me.Label23.Text = "Telephone"
		'
		'Label19
		'
		Me.Label19.BackColor = System.Drawing.SystemColors.Control
		Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label19.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label19.Location = New System.Drawing.Point(432, 40)
		Me.Label19.Name = "Label19"
		Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label19.Size = New System.Drawing.Size(49, 17)
		Me.Label19.TabIndex = 69
		Me.Label19.Text = "LastName"
		'
		'Label16
		'
		Me.Label16.BackColor = System.Drawing.SystemColors.Control
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label16.Location = New System.Drawing.Point(8, 16)
		Me.Label16.Name = "Label16"
		Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label16.Size = New System.Drawing.Size(57, 17)
		Me.Label16.TabIndex = 67
		Me.Label16.Text = "GuestID"
		'
		'Label14
		'
		Me.Label14.BackColor = System.Drawing.SystemColors.Control
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(8, 40)
		Me.Label14.Name = "Label14"
		Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label14.Size = New System.Drawing.Size(57, 17)
		Me.Label14.TabIndex = 66
		Me.Label14.Text = "FirstName"
		'
		'lblGuestCode
		'
		Me.lblGuestCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.lblGuestCode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblGuestCode.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGuestCode.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGuestCode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGuestCode.Location = New System.Drawing.Point(80, 16)
		Me.lblGuestCode.Name = "lblGuestCode"
		Me.lblGuestCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGuestCode.Size = New System.Drawing.Size(73, 21)
		Me.lblGuestCode.TabIndex = 65
		Me.lblGuestCode.Text = "guestno"
		Me.lblGuestCode.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.cmbsearch)
		Me.Frame3.Controls.Add(Me.txtsearch)
		Me.Frame3.Controls.Add(Me.Command2)
		Me.Frame3.Controls.Add(Me.chkE)
		Me.Frame3.Controls.Add(Me.cmdSearch)
		Me.Frame3.Controls.Add(Me.l)
		Me.Frame3.Controls.Add(Me.Label38)
		Me.Frame3.Controls.Add(Me.Label37)
		Me.Frame3.Controls.Add(Me.Label33)
		Me.Frame3.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(328, 336)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(673, 297)
		Me.Frame3.TabIndex = 80
		Me.Frame3.TabStop = False
		Me.Frame3.Visible = False
		'
		'cmbsearch
		'
		Me.cmbsearch.BackColor = System.Drawing.SystemColors.Window
		Me.cmbsearch.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbsearch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbsearch.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbsearch.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbsearch.Items.AddRange(New Object() {"Guest ID", "Last Name", "First Name", "MI", "Address", "Age", "Sex", "Nationality", "Tel No.", "Company"})
		Me.cmbsearch.Location = New System.Drawing.Point(64, 24)
		Me.cmbsearch.Name = "cmbsearch"
		Me.cmbsearch.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbsearch.Size = New System.Drawing.Size(97, 22)
		Me.cmbsearch.TabIndex = 85
		'
		'txtsearch
		'
		Me.txtsearch.AcceptsReturn = True
		Me.txtsearch.BackColor = System.Drawing.SystemColors.Window
		Me.txtsearch.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtsearch.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtsearch.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtsearch.Location = New System.Drawing.Point(224, 24)
		Me.txtsearch.MaxLength = 0
		Me.txtsearch.Name = "txtsearch"
		Me.txtsearch.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtsearch.Size = New System.Drawing.Size(161, 20)
		Me.txtsearch.TabIndex = 84
		Me.txtsearch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Command2
		'
		Me.Command2.BackColor = System.Drawing.SystemColors.Control
		Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command2.Location = New System.Drawing.Point(600, 24)
		Me.Command2.Name = "Command2"
		Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command2.Size = New System.Drawing.Size(65, 21)
		Me.Command2.TabIndex = 83
		Me.Command2.Text = "Exit"
		Me.Command2.UseVisualStyleBackColor = False
		'
		'chkE
		'
		Me.chkE.BackColor = System.Drawing.SystemColors.Control
		Me.chkE.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkE.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkE.Location = New System.Drawing.Point(432, 26)
		Me.chkE.Name = "chkE"
		Me.chkE.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkE.Size = New System.Drawing.Size(81, 17)
		Me.chkE.TabIndex = 82
		Me.chkE.Text = "Exact Match"
		Me.chkE.UseVisualStyleBackColor = False
		'
		'cmdSearch
		'
		Me.cmdSearch.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSearch.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSearch.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSearch.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSearch.Location = New System.Drawing.Point(520, 24)
		Me.cmdSearch.Name = "cmdSearch"
		Me.cmdSearch.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSearch.Size = New System.Drawing.Size(73, 21)
		Me.cmdSearch.TabIndex = 81
		Me.cmdSearch.Text = "Search"
		Me.cmdSearch.UseVisualStyleBackColor = False
		'
		'l
		'
		Me.l.Location = New System.Drawing.Point(8, 56)
		Me.l.Name = "l"
		Me.l.OcxState = CType(resources.GetObject("l.OcxState"), System.Windows.Forms.AxHost.State)
		Me.l.Size = New System.Drawing.Size(657, 233)
		Me.l.TabIndex = 86
		'
		'Label38
		'
		Me.Label38.BackColor = System.Drawing.SystemColors.Control
		Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label38.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label38.Location = New System.Drawing.Point(8, 26)
		Me.Label38.Name = "Label38"
		Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label38.Size = New System.Drawing.Size(65, 17)
		Me.Label38.TabIndex = 89
		Me.Label38.Text = "Search by"
		'
		'Label37
		'
		Me.Label37.BackColor = System.Drawing.SystemColors.Control
		Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label37.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label37.Location = New System.Drawing.Point(168, 26)
		Me.Label37.Name = "Label37"
		Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label37.Size = New System.Drawing.Size(65, 17)
		Me.Label37.TabIndex = 88
		Me.Label37.Text = "Search for"
		'
		'Label33
		'
		Me.Label33.BackColor = System.Drawing.SystemColors.Control
		Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label33.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label33.Location = New System.Drawing.Point(392, 25)
		Me.Label33.Name = "Label33"
		Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label33.Size = New System.Drawing.Size(41, 17)
		Me.Label33.TabIndex = 87
		Me.Label33.Text = "Criteria"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(24, 40)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(73, 17)
		Me.Label1.TabIndex = 56
		Me.Label1.Text = "First Name  :"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblFName
		'
		Me.lblFName.AutoSize = True
		Me.lblFName.BackColor = System.Drawing.SystemColors.Control
		Me.lblFName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFName.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFName.Location = New System.Drawing.Point(104, 40)
		Me.lblFName.Name = "lblFName"
		Me.lblFName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFName.Size = New System.Drawing.Size(20, 16)
		Me.lblFName.TabIndex = 55
		Me.lblFName.Text = "    "
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(376, 16)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(73, 17)
		Me.Label3.TabIndex = 54
		Me.Label3.Text = "Initials  :"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblInt
		'
		Me.lblInt.AutoSize = True
		Me.lblInt.BackColor = System.Drawing.SystemColors.Control
		Me.lblInt.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblInt.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblInt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblInt.Location = New System.Drawing.Point(456, 16)
		Me.lblInt.Name = "lblInt"
		Me.lblInt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblInt.Size = New System.Drawing.Size(20, 16)
		Me.lblInt.TabIndex = 53
		Me.lblInt.Text = "    "
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(376, 40)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(73, 17)
		Me.Label5.TabIndex = 52
		Me.Label5.Text = "Last Name  :"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblLName
		'
		Me.lblLName.AutoSize = True
		Me.lblLName.BackColor = System.Drawing.SystemColors.Control
		Me.lblLName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLName.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLName.Location = New System.Drawing.Point(456, 40)
		Me.lblLName.Name = "lblLName"
		Me.lblLName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLName.Size = New System.Drawing.Size(20, 16)
		Me.lblLName.TabIndex = 51
		Me.lblLName.Text = "    "
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(24, 112)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(73, 17)
		Me.Label7.TabIndex = 50
		Me.Label7.Text = "Address  :"
		Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblAdd
		'
		Me.lblAdd.BackColor = System.Drawing.SystemColors.Control
		Me.lblAdd.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAdd.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAdd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAdd.Location = New System.Drawing.Point(104, 120)
		Me.lblAdd.Name = "lblAdd"
		Me.lblAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAdd.Size = New System.Drawing.Size(372, 32)
		Me.lblAdd.TabIndex = 49
		Me.lblAdd.Text = "    W[ERPTWPRMB POWRPTWEPTIW PPWOTRPWTRPW PWTIWPETIWPTPWRITPWRITPWOEITRPWOITR"
		'
		'Label9
		'
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(24, 64)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(73, 17)
		Me.Label9.TabIndex = 48
		Me.Label9.Text = "Tel. No.  :"
		Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblTel
		'
		Me.lblTel.AutoSize = True
		Me.lblTel.BackColor = System.Drawing.SystemColors.Control
		Me.lblTel.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTel.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTel.Location = New System.Drawing.Point(104, 64)
		Me.lblTel.Name = "lblTel"
		Me.lblTel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTel.Size = New System.Drawing.Size(20, 16)
		Me.lblTel.TabIndex = 47
		Me.lblTel.Text = "    "
		'
		'Label11
		'
		Me.Label11.BackColor = System.Drawing.SystemColors.Control
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(376, 64)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(73, 17)
		Me.Label11.TabIndex = 46
		Me.Label11.Text = "Cell No.  :"
		Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblCell
		'
		Me.lblCell.AutoSize = True
		Me.lblCell.BackColor = System.Drawing.SystemColors.Control
		Me.lblCell.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCell.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCell.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCell.Location = New System.Drawing.Point(456, 64)
		Me.lblCell.Name = "lblCell"
		Me.lblCell.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCell.Size = New System.Drawing.Size(20, 16)
		Me.lblCell.TabIndex = 45
		Me.lblCell.Text = "    "
		'
		'Label13
		'
		Me.Label13.BackColor = System.Drawing.SystemColors.Control
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(24, 88)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.Size = New System.Drawing.Size(73, 17)
		Me.Label13.TabIndex = 44
		Me.Label13.Text = "Email  :"
		Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblEmail
		'
		Me.lblEmail.AutoSize = True
		Me.lblEmail.BackColor = System.Drawing.SystemColors.Control
		Me.lblEmail.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEmail.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEmail.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEmail.Location = New System.Drawing.Point(104, 88)
		Me.lblEmail.Name = "lblEmail"
		Me.lblEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEmail.Size = New System.Drawing.Size(20, 16)
		Me.lblEmail.TabIndex = 43
		Me.lblEmail.Text = "    "
		'
		'Label15
		'
		Me.Label15.BackColor = System.Drawing.SystemColors.Control
		Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label15.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label15.Location = New System.Drawing.Point(376, 88)
		Me.Label15.Name = "Label15"
		Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label15.Size = New System.Drawing.Size(73, 17)
		Me.Label15.TabIndex = 42
		Me.Label15.Text = "Fax No.  :"
		Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblFax
		'
		Me.lblFax.AutoSize = True
		Me.lblFax.BackColor = System.Drawing.SystemColors.Control
		Me.lblFax.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFax.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFax.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFax.Location = New System.Drawing.Point(456, 88)
		Me.lblFax.Name = "lblFax"
		Me.lblFax.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFax.Size = New System.Drawing.Size(20, 16)
		Me.lblFax.TabIndex = 41
		Me.lblFax.Text = "    "
		'
		'lblRoom
		'
		Me.lblRoom.AutoSize = True
		Me.lblRoom.BackColor = System.Drawing.SystemColors.Control
		Me.lblRoom.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRoom.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRoom.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRoom.Location = New System.Drawing.Point(104, 184)
		Me.lblRoom.Name = "lblRoom"
		Me.lblRoom.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRoom.Size = New System.Drawing.Size(23, 16)
		Me.lblRoom.TabIndex = 40
		Me.lblRoom.Text = "     "
		'
		'Label18
		'
		Me.Label18.BackColor = System.Drawing.SystemColors.Control
		Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label18.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label18.Location = New System.Drawing.Point(24, 184)
		Me.Label18.Name = "Label18"
		Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label18.Size = New System.Drawing.Size(73, 17)
		Me.Label18.TabIndex = 39
		Me.Label18.Text = "Room No.  :"
		Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblLOS
		'
		Me.lblLOS.AutoSize = True
		Me.lblLOS.BackColor = System.Drawing.SystemColors.Control
		Me.lblLOS.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLOS.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLOS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLOS.Location = New System.Drawing.Point(104, 208)
		Me.lblLOS.Name = "lblLOS"
		Me.lblLOS.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLOS.Size = New System.Drawing.Size(23, 16)
		Me.lblLOS.TabIndex = 38
		Me.lblLOS.Text = "     "
		'
		'Label20
		'
		Me.Label20.BackColor = System.Drawing.SystemColors.Control
		Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label20.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label20.Location = New System.Drawing.Point(8, 208)
		Me.Label20.Name = "Label20"
		Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label20.Size = New System.Drawing.Size(89, 17)
		Me.Label20.TabIndex = 37
		Me.Label20.Text = "No. of nights  :"
		Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblDep
		'
		Me.lblDep.AutoSize = True
		Me.lblDep.BackColor = System.Drawing.SystemColors.Control
		Me.lblDep.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDep.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDep.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDep.Location = New System.Drawing.Point(104, 232)
		Me.lblDep.Name = "lblDep"
		Me.lblDep.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDep.Size = New System.Drawing.Size(23, 16)
		Me.lblDep.TabIndex = 36
		Me.lblDep.Text = "     "
		'
		'Label22
		'
		Me.Label22.BackColor = System.Drawing.SystemColors.Control
		Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label22.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label22.Location = New System.Drawing.Point(24, 232)
		Me.Label22.Name = "Label22"
		Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label22.Size = New System.Drawing.Size(73, 17)
		Me.Label22.TabIndex = 35
		Me.Label22.Text = "Deposit  :"
		Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Line1
		'
		Me.Line1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Line1.Location = New System.Drawing.Point(8, 168)
		Me.Line1.Name = "Line1"
		Me.Line1.Size = New System.Drawing.Size(640, 1)
		Me.Line1.TabIndex = 81
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(352, 208)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(97, 17)
		Me.Label2.TabIndex = 34
		Me.Label2.Text = "For the period  :"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblSDate
		'
		Me.lblSDate.AutoSize = True
		Me.lblSDate.BackColor = System.Drawing.SystemColors.Control
		Me.lblSDate.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSDate.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSDate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSDate.Location = New System.Drawing.Point(456, 208)
		Me.lblSDate.Name = "lblSDate"
		Me.lblSDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSDate.Size = New System.Drawing.Size(23, 16)
		Me.lblSDate.TabIndex = 33
		Me.lblSDate.Text = "     "
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(376, 232)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(73, 17)
		Me.Label6.TabIndex = 32
		Me.Label6.Text = "To  :"
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblEDate
		'
		Me.lblEDate.AutoSize = True
		Me.lblEDate.BackColor = System.Drawing.SystemColors.Control
		Me.lblEDate.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEDate.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEDate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEDate.Location = New System.Drawing.Point(456, 232)
		Me.lblEDate.Name = "lblEDate"
		Me.lblEDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEDate.Size = New System.Drawing.Size(23, 16)
		Me.lblEDate.TabIndex = 31
		Me.lblEDate.Text = "     "
		'
		'lblNote
		'
		Me.lblNote.BackColor = System.Drawing.SystemColors.Control
		Me.lblNote.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNote.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNote.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblNote.Location = New System.Drawing.Point(456, 256)
		Me.lblNote.Name = "lblNote"
		Me.lblNote.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNote.Size = New System.Drawing.Size(196, 56)
		Me.lblNote.TabIndex = 30
		Me.lblNote.Text = "    "
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(376, 256)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(73, 17)
		Me.Label8.TabIndex = 29
		Me.Label8.Text = "Notes  :"
		Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblGuestID
		'
		Me.lblGuestID.AutoSize = True
		Me.lblGuestID.BackColor = System.Drawing.SystemColors.Control
		Me.lblGuestID.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGuestID.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGuestID.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGuestID.Location = New System.Drawing.Point(104, 16)
		Me.lblGuestID.Name = "lblGuestID"
		Me.lblGuestID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGuestID.Size = New System.Drawing.Size(20, 16)
		Me.lblGuestID.TabIndex = 28
		Me.lblGuestID.Text = "    "
		'
		'Label10
		'
		Me.Label10.BackColor = System.Drawing.SystemColors.Control
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(32, 16)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(65, 17)
		Me.Label10.TabIndex = 27
		Me.Label10.Text = "Guest ID  :"
		Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(352, 184)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(97, 17)
		Me.Label4.TabIndex = 26
		Me.Label4.Text = "Adults / Childs  :"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblAC
		'
		Me.lblAC.AutoSize = True
		Me.lblAC.BackColor = System.Drawing.SystemColors.Control
		Me.lblAC.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAC.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAC.Location = New System.Drawing.Point(456, 184)
		Me.lblAC.Name = "lblAC"
		Me.lblAC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAC.Size = New System.Drawing.Size(23, 16)
		Me.lblAC.TabIndex = 25
		Me.lblAC.Text = "     "
		'
		'_data_1
		'
		Me._data_1.AcceptsReturn = True
		Me._data_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._data_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._data_1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._data_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.data.SetIndex(Me._data_1, CType(1, Short))
		Me._data_1.Location = New System.Drawing.Point(336, 640)
		Me._data_1.MaxLength = 0
		Me._data_1.Name = "_data_1"
		Me._data_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._data_1.Size = New System.Drawing.Size(217, 22)
		Me._data_1.TabIndex = 2
		Me._data_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'_data_0
		'
		Me._data_0.AcceptsReturn = True
		Me._data_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._data_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._data_0.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._data_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.data.SetIndex(Me._data_0, CType(0, Short))
		Me._data_0.Location = New System.Drawing.Point(264, 648)
		Me._data_0.MaxLength = 0
		Me._data_0.Name = "_data_0"
		Me._data_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._data_0.Size = New System.Drawing.Size(65, 22)
		Me._data_0.TabIndex = 0
		Me._data_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Label36
		'
		Me.Label36.AutoSize = True
		Me.Label36.BackColor = System.Drawing.SystemColors.Control
		Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label36.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label36.Location = New System.Drawing.Point(8, 0)
		Me.Label36.Name = "Label36"
		Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label36.Size = New System.Drawing.Size(148, 16)
		Me.Label36.TabIndex = 22
		Me.Label36.Text = "Reservation Information:"
		'
		'Label35
		'
		Me.Label35.AutoSize = True
		Me.Label35.BackColor = System.Drawing.SystemColors.Control
		Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label35.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label35.Location = New System.Drawing.Point(8, 376)
		Me.Label35.Name = "Label35"
		Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label35.Size = New System.Drawing.Size(73, 16)
		Me.Label35.TabIndex = 21
		Me.Label35.Text = "Invoice to :"
		'
		'Label34
		'
		Me.Label34.BackColor = System.Drawing.SystemColors.Control
		Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label34.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label34.Location = New System.Drawing.Point(16, 440)
		Me.Label34.Name = "Label34"
		Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label34.Size = New System.Drawing.Size(73, 17)
		Me.Label34.TabIndex = 20
		Me.Label34.Text = "First Name  :"
		Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblFNameInv
		'
		Me.lblFNameInv.AutoSize = True
		Me.lblFNameInv.BackColor = System.Drawing.SystemColors.Control
		Me.lblFNameInv.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFNameInv.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFNameInv.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFNameInv.Location = New System.Drawing.Point(96, 440)
		Me.lblFNameInv.Name = "lblFNameInv"
		Me.lblFNameInv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFNameInv.Size = New System.Drawing.Size(20, 16)
		Me.lblFNameInv.TabIndex = 19
		Me.lblFNameInv.Text = "    "
		'
		'Label32
		'
		Me.Label32.BackColor = System.Drawing.SystemColors.Control
		Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label32.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label32.Location = New System.Drawing.Point(392, 416)
		Me.Label32.Name = "Label32"
		Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label32.Size = New System.Drawing.Size(73, 17)
		Me.Label32.TabIndex = 18
		Me.Label32.Text = "Initials  :"
		Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblIntInv
		'
		Me.lblIntInv.AutoSize = True
		Me.lblIntInv.BackColor = System.Drawing.SystemColors.Control
		Me.lblIntInv.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblIntInv.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblIntInv.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblIntInv.Location = New System.Drawing.Point(472, 416)
		Me.lblIntInv.Name = "lblIntInv"
		Me.lblIntInv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblIntInv.Size = New System.Drawing.Size(20, 16)
		Me.lblIntInv.TabIndex = 17
		Me.lblIntInv.Text = "    "
		'
		'Label30
		'
		Me.Label30.BackColor = System.Drawing.SystemColors.Control
		Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label30.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label30.Location = New System.Drawing.Point(392, 440)
		Me.Label30.Name = "Label30"
		Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label30.Size = New System.Drawing.Size(73, 17)
		Me.Label30.TabIndex = 16
		Me.Label30.Text = "Last Name  :"
		Me.Label30.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblLNameInv
		'
		Me.lblLNameInv.AutoSize = True
		Me.lblLNameInv.BackColor = System.Drawing.SystemColors.Control
		Me.lblLNameInv.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLNameInv.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLNameInv.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLNameInv.Location = New System.Drawing.Point(472, 440)
		Me.lblLNameInv.Name = "lblLNameInv"
		Me.lblLNameInv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLNameInv.Size = New System.Drawing.Size(20, 16)
		Me.lblLNameInv.TabIndex = 15
		Me.lblLNameInv.Text = "    "
		'
		'Label28
		'
		Me.Label28.BackColor = System.Drawing.SystemColors.Control
		Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label28.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label28.Location = New System.Drawing.Point(16, 520)
		Me.Label28.Name = "Label28"
		Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label28.Size = New System.Drawing.Size(73, 17)
		Me.Label28.TabIndex = 14
		Me.Label28.Text = "Address  :"
		Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblAddInv
		'
		Me.lblAddInv.BackColor = System.Drawing.SystemColors.Control
		Me.lblAddInv.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAddInv.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAddInv.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAddInv.Location = New System.Drawing.Point(96, 524)
		Me.lblAddInv.Name = "lblAddInv"
		Me.lblAddInv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAddInv.Size = New System.Drawing.Size(500, 32)
		Me.lblAddInv.TabIndex = 13
		Me.lblAddInv.Text = "PTWPRMB POWRPTWEPTIW PPWOTRPWTRPW PWTIWPETIWPTPWRITPWRITPWOEITRPW  "
		'
		'Label26
		'
		Me.Label26.BackColor = System.Drawing.SystemColors.Control
		Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label26.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label26.Location = New System.Drawing.Point(16, 464)
		Me.Label26.Name = "Label26"
		Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label26.Size = New System.Drawing.Size(73, 17)
		Me.Label26.TabIndex = 12
		Me.Label26.Text = "Tel. No.  :"
		Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblTelInv
		'
		Me.lblTelInv.AutoSize = True
		Me.lblTelInv.BackColor = System.Drawing.SystemColors.Control
		Me.lblTelInv.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTelInv.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTelInv.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTelInv.Location = New System.Drawing.Point(96, 464)
		Me.lblTelInv.Name = "lblTelInv"
		Me.lblTelInv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTelInv.Size = New System.Drawing.Size(20, 16)
		Me.lblTelInv.TabIndex = 11
		Me.lblTelInv.Text = "    "
		'
		'Label24
		'
		Me.Label24.BackColor = System.Drawing.SystemColors.Control
		Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label24.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label24.Location = New System.Drawing.Point(392, 464)
		Me.Label24.Name = "Label24"
		Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label24.Size = New System.Drawing.Size(73, 17)
		Me.Label24.TabIndex = 10
		Me.Label24.Text = "Cell No.  :"
		Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblCellInv
		'
		Me.lblCellInv.AutoSize = True
		Me.lblCellInv.BackColor = System.Drawing.SystemColors.Control
		Me.lblCellInv.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCellInv.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCellInv.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCellInv.Location = New System.Drawing.Point(472, 464)
		Me.lblCellInv.Name = "lblCellInv"
		Me.lblCellInv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCellInv.Size = New System.Drawing.Size(20, 16)
		Me.lblCellInv.TabIndex = 9
		Me.lblCellInv.Text = "    "
		'
		'Label21
		'
		Me.Label21.BackColor = System.Drawing.SystemColors.Control
		Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label21.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label21.Location = New System.Drawing.Point(16, 488)
		Me.Label21.Name = "Label21"
		Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label21.Size = New System.Drawing.Size(73, 17)
		Me.Label21.TabIndex = 8
		Me.Label21.Text = "Email  :"
		Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblEmailInv
		'
		Me.lblEmailInv.AutoSize = True
		Me.lblEmailInv.BackColor = System.Drawing.SystemColors.Control
		Me.lblEmailInv.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEmailInv.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEmailInv.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEmailInv.Location = New System.Drawing.Point(96, 488)
		Me.lblEmailInv.Name = "lblEmailInv"
		Me.lblEmailInv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEmailInv.Size = New System.Drawing.Size(20, 16)
		Me.lblEmailInv.TabIndex = 7
		Me.lblEmailInv.Text = "    "
		'
		'Label17
		'
		Me.Label17.BackColor = System.Drawing.SystemColors.Control
		Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label17.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label17.Location = New System.Drawing.Point(392, 488)
		Me.Label17.Name = "Label17"
		Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label17.Size = New System.Drawing.Size(73, 17)
		Me.Label17.TabIndex = 6
		Me.Label17.Text = "Fax No.  :"
		Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'lblFaxInv
		'
		Me.lblFaxInv.AutoSize = True
		Me.lblFaxInv.BackColor = System.Drawing.SystemColors.Control
		Me.lblFaxInv.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFaxInv.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFaxInv.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFaxInv.Location = New System.Drawing.Point(472, 488)
		Me.lblFaxInv.Name = "lblFaxInv"
		Me.lblFaxInv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFaxInv.Size = New System.Drawing.Size(20, 16)
		Me.lblFaxInv.TabIndex = 5
		Me.lblFaxInv.Text = "    "
		'
		'lblGuestIDInv
		'
		Me.lblGuestIDInv.AutoSize = True
		Me.lblGuestIDInv.BackColor = System.Drawing.SystemColors.Control
		Me.lblGuestIDInv.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGuestIDInv.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGuestIDInv.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGuestIDInv.Location = New System.Drawing.Point(96, 416)
		Me.lblGuestIDInv.Name = "lblGuestIDInv"
		Me.lblGuestIDInv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGuestIDInv.Size = New System.Drawing.Size(20, 16)
		Me.lblGuestIDInv.TabIndex = 4
		Me.lblGuestIDInv.Text = "    "
		'
		'Label12
		'
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(16, 416)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(73, 17)
		Me.Label12.TabIndex = 3
		Me.Label12.Text = "Guest ID  :"
		Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Shape1
		'
		Me.Shape1.BackColor = System.Drawing.SystemColors.Control
		Me.Shape1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape1.Location = New System.Drawing.Point(8, 32)
		Me.Shape1.Name = "Shape1"
		Me.Shape1.Size = New System.Drawing.Size(689, 337)
		Me.Shape1.TabIndex = 116
		'
		'Shape2
		'
		Me.Shape2.BackColor = System.Drawing.SystemColors.Control
		Me.Shape2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape2.Location = New System.Drawing.Point(8, 400)
		Me.Shape2.Name = "Shape2"
		Me.Shape2.Size = New System.Drawing.Size(689, 161)
		Me.Shape2.TabIndex = 117
		'
		'frmGuestInfo
		'
		Me.AcceptButton = Me.cmdSearch
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(705, 616)
		Me.Controls.Add(Me.cmdExit)
		Me.Controls.Add(Me.framMain)
		Me.Controls.Add(Me._data_1)
		Me.Controls.Add(Me._data_0)
		Me.Controls.Add(Me.Label36)
		Me.Controls.Add(Me.Label35)
		Me.Controls.Add(Me.Label34)
		Me.Controls.Add(Me.lblFNameInv)
		Me.Controls.Add(Me.Label32)
		Me.Controls.Add(Me.lblIntInv)
		Me.Controls.Add(Me.Label30)
		Me.Controls.Add(Me.lblLNameInv)
		Me.Controls.Add(Me.Label28)
		Me.Controls.Add(Me.lblAddInv)
		Me.Controls.Add(Me.Label26)
		Me.Controls.Add(Me.lblTelInv)
		Me.Controls.Add(Me.Label24)
		Me.Controls.Add(Me.lblCellInv)
		Me.Controls.Add(Me.Label21)
		Me.Controls.Add(Me.lblEmailInv)
		Me.Controls.Add(Me.Label17)
		Me.Controls.Add(Me.lblFaxInv)
		Me.Controls.Add(Me.lblGuestIDInv)
		Me.Controls.Add(Me.Label12)
		Me.Controls.Add(Me.Shape1)
		Me.Controls.Add(Me.Shape2)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 29)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmGuestInfo"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Reservation Information"
		Me.framMain.ResumeLayout(False)
		Me.framMain.PerformLayout()
		Me.framReservation.ResumeLayout(False)
		Me.framReservation.PerformLayout()
		Me.framGuestInfor.ResumeLayout(False)
		Me.framGuestInfor.PerformLayout()
		Me.Frame3.ResumeLayout(False)
		Me.Frame3.PerformLayout()
		CType(Me.l, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.data, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
End Class
