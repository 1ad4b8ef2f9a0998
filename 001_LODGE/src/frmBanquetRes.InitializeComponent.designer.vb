Partial Class frmBanquetRes
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		'Required by the Windows Form Designer
		components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBanquetRes))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.txtDateReserved = New System.Windows.Forms.DateTimePicker
		Me.cmdGuest = New System.Windows.Forms.Button
		Me.txtClient = New System.Windows.Forms.TextBox
		Me.txtAddress = New System.Windows.Forms.TextBox
		Me.txtContactNo = New System.Windows.Forms.TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.cmdMeal = New System.Windows.Forms.Button
		Me.lblMealPrice = New System.Windows.Forms.TextBox
		Me.cmdMealDes = New System.Windows.Forms.Button
		Me.cmdEng = New System.Windows.Forms.Button
		Me.cmdLoc = New System.Windows.Forms.Button
		Me.txtQuantity = New System.Windows.Forms.TextBox
		Me.cboLoc = New System.Windows.Forms.ComboBox
		Me.cboEng = New System.Windows.Forms.ComboBox
		Me.cboMealType = New System.Windows.Forms.ComboBox
		Me.cboMealDes = New System.Windows.Forms.ComboBox
		Me.Label30 = New System.Windows.Forms.Label
		Me.Label29 = New System.Windows.Forms.Label
		Me.Label28 = New System.Windows.Forms.Label
		Me.Label25 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label13 = New System.Windows.Forms.Label
		Me.Label19 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label21 = New System.Windows.Forms.Label
		Me.lblMealPrice0 = New System.Windows.Forms.Label
		Me.Label22 = New System.Windows.Forms.Label
		Me.Label23 = New System.Windows.Forms.Label
		Me.lblAmount = New System.Windows.Forms.Label
		Me.lblCap = New System.Windows.Forms.Label
		Me.Label24 = New System.Windows.Forms.Label
		Me.Command1 = New System.Windows.Forms.Button
		Me.Frame4 = New System.Windows.Forms.GroupBox
		Me.txtConfirmDate = New System.Windows.Forms.DateTimePicker
		Me.BtnExit = New System.Windows.Forms.Button
		Me.BtnUpdate = New System.Windows.Forms.Button
		Me.txtDep = New System.Windows.Forms.TextBox
		Me.cmdDeposit = New System.Windows.Forms.Button
		Me.Label31 = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.txtTimeServed = New System.Windows.Forms.DateTimePicker
		Me.Combo2 = New System.Windows.Forms.DateTimePicker
		Me.Combo1 = New System.Windows.Forms.DateTimePicker
		Me.cmdSetup = New System.Windows.Forms.Button
		Me.cmdFunc = New System.Windows.Forms.Button
		Me.txtBackdrop = New System.Windows.Forms.TextBox
		Me.cboSetup = New System.Windows.Forms.ComboBox
		Me.txtTimeServed0 = New System.Windows.Forms.TextBox
		Me.cboFunc = New System.Windows.Forms.ComboBox
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label17 = New System.Windows.Forms.Label
		Me.Label18 = New System.Windows.Forms.Label
		Me.lvtran = New AxMSComctlLib.AxListView
		Me.lblDate = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label27 = New System.Windows.Forms.Label
		Me.Label26 = New System.Windows.Forms.Label
		Me.lblEngNo = New System.Windows.Forms.Label
		Me.lblSetupNo = New System.Windows.Forms.Label
		Me.lblMealNo = New System.Windows.Forms.Label
		Me.lblMTNo = New System.Windows.Forms.Label
		Me.lblBanquetNo = New System.Windows.Forms.Label
		Me.Label15 = New System.Windows.Forms.Label
		Me.Label14 = New System.Windows.Forms.Label
		Me.lblFno = New System.Windows.Forms.Label
		Me.Label20 = New System.Windows.Forms.Label
		Me.Frame1.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.Frame4.SuspendLayout()
		Me.Frame2.SuspendLayout()
		CType(Me.lvtran, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.txtDateReserved)
		Me.Frame1.Controls.Add(Me.cmdGuest)
		Me.Frame1.Controls.Add(Me.txtClient)
		Me.Frame1.Controls.Add(Me.txtAddress)
		Me.Frame1.Controls.Add(Me.txtContactNo)
		Me.Frame1.Controls.Add(Me.Label1)
		Me.Frame1.Controls.Add(Me.Label2)
		Me.Frame1.Controls.Add(Me.Label3)
		Me.Frame1.Controls.Add(Me.Label5)
		Me.Frame1.Controls.Add(Me.Label6)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(8, 32)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(361, 169)
		Me.Frame1.TabIndex = 30
		Me.Frame1.TabStop = False
		'
		'txtDateReserved
		'
		Me.txtDateReserved.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me.txtDateReserved.Location = New System.Drawing.Point(89, 15)
		Me.txtDateReserved.Name = "txtDateReserved"
		Me.txtDateReserved.Size = New System.Drawing.Size(120, 20)
		Me.txtDateReserved.TabIndex = 73
		'
		'cmdGuest
		'
		Me.cmdGuest.BackColor = System.Drawing.SystemColors.Control
		Me.cmdGuest.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdGuest.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdGuest.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdGuest.Image = CType(resources.GetObject("cmdGuest.Image"), System.Drawing.Image)
		Me.cmdGuest.Location = New System.Drawing.Point(317, 47)
		Me.cmdGuest.Name = "cmdGuest"
		Me.cmdGuest.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdGuest.Size = New System.Drawing.Size(25, 23)
		Me.cmdGuest.TabIndex = 72
		Me.cmdGuest.Text = "..."
		Me.cmdGuest.UseVisualStyleBackColor = False
		'
		'txtClient
		'
		Me.txtClient.AcceptsReturn = True
		Me.txtClient.BackColor = System.Drawing.Color.White
		Me.txtClient.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtClient.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtClient.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtClient.Location = New System.Drawing.Point(88, 48)
		Me.txtClient.MaxLength = 0
		Me.txtClient.Name = "txtClient"
		Me.txtClient.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtClient.Size = New System.Drawing.Size(225, 20)
		Me.txtClient.TabIndex = 1
		Me.txtClient.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtAddress
		'
		Me.txtAddress.AcceptsReturn = True
		Me.txtAddress.BackColor = System.Drawing.Color.White
		Me.txtAddress.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtAddress.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtAddress.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAddress.Location = New System.Drawing.Point(88, 80)
		Me.txtAddress.MaxLength = 0
		Me.txtAddress.Multiline = True
		Me.txtAddress.Name = "txtAddress"
		Me.txtAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtAddress.Size = New System.Drawing.Size(265, 49)
		Me.txtAddress.TabIndex = 2
		Me.txtAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtContactNo
		'
		Me.txtContactNo.AcceptsReturn = True
		Me.txtContactNo.BackColor = System.Drawing.Color.White
		Me.txtContactNo.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtContactNo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtContactNo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtContactNo.Location = New System.Drawing.Point(88, 136)
		Me.txtContactNo.MaxLength = 15
		Me.txtContactNo.Name = "txtContactNo"
		Me.txtContactNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtContactNo.Size = New System.Drawing.Size(265, 20)
		Me.txtContactNo.TabIndex = 3
		Me.txtContactNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(232, 16)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(113, 25)
		Me.Label1.TabIndex = 56
		Me.Label1.Text = "+15"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(8, 16)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(79, 14)
		Me.Label2.TabIndex = 35
		Me.Label2.Text = "Date Reserved"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(8, 48)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(33, 14)
		Me.Label3.TabIndex = 34
		Me.Label3.Text = "Client"
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(8, 80)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(49, 14)
		Me.Label5.TabIndex = 33
		Me.Label5.Text = "Address"
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(8, 136)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(63, 14)
		Me.Label6.TabIndex = 32
		Me.Label6.Text = "Contact No."
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.cmdMeal)
		Me.Frame3.Controls.Add(Me.lblMealPrice)
		Me.Frame3.Controls.Add(Me.cmdMealDes)
		Me.Frame3.Controls.Add(Me.cmdEng)
		Me.Frame3.Controls.Add(Me.cmdLoc)
		Me.Frame3.Controls.Add(Me.txtQuantity)
		Me.Frame3.Controls.Add(Me.cboLoc)
		Me.Frame3.Controls.Add(Me.cboEng)
		Me.Frame3.Controls.Add(Me.cboMealType)
		Me.Frame3.Controls.Add(Me.cboMealDes)
		Me.Frame3.Controls.Add(Me.Label30)
		Me.Frame3.Controls.Add(Me.Label29)
		Me.Frame3.Controls.Add(Me.Label28)
		Me.Frame3.Controls.Add(Me.Label25)
		Me.Frame3.Controls.Add(Me.Label7)
		Me.Frame3.Controls.Add(Me.Label13)
		Me.Frame3.Controls.Add(Me.Label19)
		Me.Frame3.Controls.Add(Me.Label8)
		Me.Frame3.Controls.Add(Me.Label21)
		Me.Frame3.Controls.Add(Me.lblMealPrice0)
		Me.Frame3.Controls.Add(Me.Label22)
		Me.Frame3.Controls.Add(Me.Label23)
		Me.Frame3.Controls.Add(Me.lblAmount)
		Me.Frame3.Controls.Add(Me.lblCap)
		Me.Frame3.Controls.Add(Me.Label24)
		Me.Frame3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(376, 32)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(305, 273)
		Me.Frame3.TabIndex = 43
		Me.Frame3.TabStop = False
		'
		'cmdMeal
		'
		Me.cmdMeal.BackColor = System.Drawing.SystemColors.Control
		Me.cmdMeal.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdMeal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdMeal.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMeal.Image = CType(resources.GetObject("cmdMeal.Image"), System.Drawing.Image)
		Me.cmdMeal.Location = New System.Drawing.Point(270, 144)
		Me.cmdMeal.Name = "cmdMeal"
		Me.cmdMeal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdMeal.Size = New System.Drawing.Size(25, 24)
		Me.cmdMeal.TabIndex = 72
		Me.cmdMeal.Text = "..."
		Me.cmdMeal.UseVisualStyleBackColor = False
		'
		'lblMealPrice
		'
		Me.lblMealPrice.AcceptsReturn = True
		Me.lblMealPrice.BackColor = System.Drawing.SystemColors.Window
		Me.lblMealPrice.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.lblMealPrice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMealPrice.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lblMealPrice.Location = New System.Drawing.Point(72, 176)
		Me.lblMealPrice.MaxLength = 0
		Me.lblMealPrice.Name = "lblMealPrice"
		Me.lblMealPrice.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMealPrice.Size = New System.Drawing.Size(113, 20)
		Me.lblMealPrice.TabIndex = 69
		Me.lblMealPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'cmdMealDes
		'
		Me.cmdMealDes.BackColor = System.Drawing.SystemColors.Control
		Me.cmdMealDes.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdMealDes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdMealDes.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMealDes.Image = CType(resources.GetObject("cmdMealDes.Image"), System.Drawing.Image)
		Me.cmdMealDes.Location = New System.Drawing.Point(168, 111)
		Me.cmdMealDes.Name = "cmdMealDes"
		Me.cmdMealDes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdMealDes.Size = New System.Drawing.Size(25, 24)
		Me.cmdMealDes.TabIndex = 64
		Me.cmdMealDes.Text = "..."
		Me.cmdMealDes.UseVisualStyleBackColor = False
		'
		'cmdEng
		'
		Me.cmdEng.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEng.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEng.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdEng.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEng.Image = CType(resources.GetObject("cmdEng.Image"), System.Drawing.Image)
		Me.cmdEng.Location = New System.Drawing.Point(272, 80)
		Me.cmdEng.Name = "cmdEng"
		Me.cmdEng.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEng.Size = New System.Drawing.Size(25, 24)
		Me.cmdEng.TabIndex = 63
		Me.cmdEng.Text = "..."
		Me.cmdEng.UseVisualStyleBackColor = False
		'
		'cmdLoc
		'
		Me.cmdLoc.BackColor = System.Drawing.SystemColors.Control
		Me.cmdLoc.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdLoc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdLoc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdLoc.Image = CType(resources.GetObject("cmdLoc.Image"), System.Drawing.Image)
		Me.cmdLoc.Location = New System.Drawing.Point(272, 16)
		Me.cmdLoc.Name = "cmdLoc"
		Me.cmdLoc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdLoc.Size = New System.Drawing.Size(25, 25)
		Me.cmdLoc.TabIndex = 62
		Me.cmdLoc.Text = "..."
		Me.cmdLoc.UseVisualStyleBackColor = False
		'
		'txtQuantity
		'
		Me.txtQuantity.AcceptsReturn = True
		Me.txtQuantity.BackColor = System.Drawing.Color.White
		Me.txtQuantity.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtQuantity.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtQuantity.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtQuantity.Location = New System.Drawing.Point(72, 208)
		Me.txtQuantity.MaxLength = 5
		Me.txtQuantity.Name = "txtQuantity"
		Me.txtQuantity.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtQuantity.Size = New System.Drawing.Size(113, 20)
		Me.txtQuantity.TabIndex = 15
		Me.txtQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'cboLoc
		'
		Me.cboLoc.BackColor = System.Drawing.Color.White
		Me.cboLoc.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboLoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboLoc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboLoc.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboLoc.Location = New System.Drawing.Point(72, 16)
		Me.cboLoc.Name = "cboLoc"
		Me.cboLoc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboLoc.Size = New System.Drawing.Size(196, 22)
		Me.cboLoc.TabIndex = 10
		'
		'cboEng
		'
		Me.cboEng.BackColor = System.Drawing.Color.White
		Me.cboEng.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboEng.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboEng.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboEng.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboEng.Location = New System.Drawing.Point(72, 80)
		Me.cboEng.Name = "cboEng"
		Me.cboEng.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboEng.Size = New System.Drawing.Size(197, 22)
		Me.cboEng.TabIndex = 12
		'
		'cboMealType
		'
		Me.cboMealType.BackColor = System.Drawing.Color.White
		Me.cboMealType.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboMealType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboMealType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboMealType.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboMealType.Items.AddRange(New Object() {"Buffet", "Plate-in"})
		Me.cboMealType.Location = New System.Drawing.Point(72, 112)
		Me.cboMealType.Name = "cboMealType"
		Me.cboMealType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboMealType.Size = New System.Drawing.Size(94, 22)
		Me.cboMealType.TabIndex = 13
		'
		'cboMealDes
		'
		Me.cboMealDes.BackColor = System.Drawing.Color.White
		Me.cboMealDes.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboMealDes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboMealDes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboMealDes.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboMealDes.Location = New System.Drawing.Point(72, 144)
		Me.cboMealDes.Name = "cboMealDes"
		Me.cboMealDes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboMealDes.Size = New System.Drawing.Size(196, 22)
		Me.cboMealDes.Sorted = True
		Me.cboMealDes.TabIndex = 14
		'
		'Label30
		'
		Me.Label30.BackColor = System.Drawing.SystemColors.Control
		Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label30.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Label30.Location = New System.Drawing.Point(190, 244)
		Me.Label30.Name = "Label30"
		Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label30.Size = New System.Drawing.Size(105, 17)
		Me.Label30.TabIndex = 68
		Me.Label30.Text = "[ Total for this event ]"
		'
		'Label29
		'
		Me.Label29.BackColor = System.Drawing.SystemColors.Control
		Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label29.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Label29.Location = New System.Drawing.Point(190, 212)
		Me.Label29.Name = "Label29"
		Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label29.Size = New System.Drawing.Size(105, 17)
		Me.Label29.TabIndex = 67
		Me.Label29.Text = "[ No. of People ]"
		'
		'Label28
		'
		Me.Label28.BackColor = System.Drawing.SystemColors.Control
		Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label28.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Label28.Location = New System.Drawing.Point(190, 179)
		Me.Label28.Name = "Label28"
		Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label28.Size = New System.Drawing.Size(105, 17)
		Me.Label28.TabIndex = 66
		Me.Label28.Text = "[ Price per Person ]"
		'
		'Label25
		'
		Me.Label25.BackColor = System.Drawing.SystemColors.Control
		Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label25.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Label25.Location = New System.Drawing.Point(190, 51)
		Me.Label25.Name = "Label25"
		Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label25.Size = New System.Drawing.Size(105, 17)
		Me.Label25.TabIndex = 65
		Me.Label25.Text = "[ Max no. of People ]"
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(8, 240)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(49, 17)
		Me.Label7.TabIndex = 51
		Me.Label7.Text = "Amount"
		'
		'Label13
		'
		Me.Label13.BackColor = System.Drawing.SystemColors.Control
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(8, 16)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.Size = New System.Drawing.Size(105, 17)
		Me.Label13.TabIndex = 50
		Me.Label13.Text = "Location"
		'
		'Label19
		'
		Me.Label19.BackColor = System.Drawing.SystemColors.Control
		Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label19.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label19.Location = New System.Drawing.Point(8, 80)
		Me.Label19.Name = "Label19"
		Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label19.Size = New System.Drawing.Size(129, 17)
		Me.Label19.TabIndex = 49
		Me.Label19.Text = "Engineering"
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(8, 112)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(129, 17)
		Me.Label8.TabIndex = 48
		Me.Label8.Text = "Meal Type"
		'
		'Label21
		'
		Me.Label21.BackColor = System.Drawing.SystemColors.Control
		Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label21.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label21.Location = New System.Drawing.Point(8, 208)
		Me.Label21.Name = "Label21"
		Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label21.Size = New System.Drawing.Size(81, 17)
		Me.Label21.TabIndex = 47
		Me.Label21.Text = "Quantity"
		'
		'lblMealPrice0
		'
		Me.lblMealPrice0.BackColor = System.Drawing.Color.White
		Me.lblMealPrice0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblMealPrice0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMealPrice0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMealPrice0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMealPrice0.Location = New System.Drawing.Point(184, 192)
		Me.lblMealPrice0.Name = "lblMealPrice0"
		Me.lblMealPrice0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMealPrice0.Size = New System.Drawing.Size(113, 25)
		Me.lblMealPrice0.TabIndex = 71
		Me.lblMealPrice0.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label22
		'
		Me.Label22.BackColor = System.Drawing.SystemColors.Control
		Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label22.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label22.Location = New System.Drawing.Point(8, 176)
		Me.Label22.Name = "Label22"
		Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label22.Size = New System.Drawing.Size(73, 17)
		Me.Label22.TabIndex = 46
		Me.Label22.Text = "Price"
		'
		'Label23
		'
		Me.Label23.BackColor = System.Drawing.SystemColors.Control
		Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label23.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label23.Location = New System.Drawing.Point(8, 144)
		Me.Label23.Name = "Label23"
		Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label23.Size = New System.Drawing.Size(129, 17)
		Me.Label23.TabIndex = 45
		Me.Label23.Text = "Description"
		'
		'lblAmount
		'
		Me.lblAmount.BackColor = System.Drawing.Color.White
		Me.lblAmount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblAmount.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAmount.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAmount.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAmount.Location = New System.Drawing.Point(72, 240)
		Me.lblAmount.Name = "lblAmount"
		Me.lblAmount.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAmount.Size = New System.Drawing.Size(113, 25)
		Me.lblAmount.TabIndex = 16
		Me.lblAmount.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblCap
		'
		Me.lblCap.BackColor = System.Drawing.Color.White
		Me.lblCap.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblCap.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCap.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCap.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCap.Location = New System.Drawing.Point(72, 48)
		Me.lblCap.Name = "lblCap"
		Me.lblCap.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCap.Size = New System.Drawing.Size(113, 25)
		Me.lblCap.TabIndex = 11
		Me.lblCap.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label24
		'
		Me.Label24.BackColor = System.Drawing.SystemColors.Control
		Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label24.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label24.Location = New System.Drawing.Point(8, 48)
		Me.Label24.Name = "Label24"
		Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label24.Size = New System.Drawing.Size(73, 17)
		Me.Label24.TabIndex = 44
		Me.Label24.Text = "Pax"
		'
		'Command1
		'
		Me.Command1.BackColor = System.Drawing.SystemColors.Control
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Location = New System.Drawing.Point(8, 552)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command1.Size = New System.Drawing.Size(121, 25)
		Me.Command1.TabIndex = 57
		Me.Command1.Text = ">> Proceed >>"
		Me.Command1.UseVisualStyleBackColor = False
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.txtConfirmDate)
		Me.Frame4.Controls.Add(Me.BtnExit)
		Me.Frame4.Controls.Add(Me.BtnUpdate)
		Me.Frame4.Controls.Add(Me.txtDep)
		Me.Frame4.Controls.Add(Me.cmdDeposit)
		Me.Frame4.Controls.Add(Me.Label31)
		Me.Frame4.Controls.Add(Me.Label16)
		Me.Frame4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(376, 304)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(305, 137)
		Me.Frame4.TabIndex = 52
		Me.Frame4.TabStop = False
		'
		'txtConfirmDate
		'
		Me.txtConfirmDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me.txtConfirmDate.Location = New System.Drawing.Point(71, 13)
		Me.txtConfirmDate.Name = "txtConfirmDate"
		Me.txtConfirmDate.Size = New System.Drawing.Size(114, 20)
		Me.txtConfirmDate.TabIndex = 78
		Me.txtConfirmDate.Value = New Date(2025, 6, 5, 8, 1, 42, 0)
		'
		'BtnExit
		'
		Me.BtnExit.BackColor = System.Drawing.Color.White
		Me.BtnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.BtnExit.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BtnExit.Location = New System.Drawing.Point(174, 91)
		Me.BtnExit.Name = "BtnExit"
		Me.BtnExit.Size = New System.Drawing.Size(79, 40)
		Me.BtnExit.TabIndex = 77
		Me.BtnExit.Tag = "Cancel"
		Me.BtnExit.Text = "Exit"
		Me.BtnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
		Me.BtnExit.UseVisualStyleBackColor = False
		'
		'BtnUpdate
		'
		Me.BtnUpdate.BackColor = System.Drawing.Color.White
		Me.BtnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.BtnUpdate.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BtnUpdate.ImageAlign = System.Drawing.ContentAlignment.TopLeft
		Me.BtnUpdate.Location = New System.Drawing.Point(78, 91)
		Me.BtnUpdate.Name = "BtnUpdate"
		Me.BtnUpdate.Size = New System.Drawing.Size(93, 40)
		Me.BtnUpdate.TabIndex = 76
		Me.BtnUpdate.Tag = "Save"
		Me.BtnUpdate.Text = "Update"
		Me.BtnUpdate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
		Me.BtnUpdate.UseVisualStyleBackColor = False
		'
		'txtDep
		'
		Me.txtDep.AcceptsReturn = True
		Me.txtDep.BackColor = System.Drawing.Color.White
		Me.txtDep.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDep.Enabled = False
		Me.txtDep.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDep.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDep.Location = New System.Drawing.Point(72, 48)
		Me.txtDep.MaxLength = 0
		Me.txtDep.Name = "txtDep"
		Me.txtDep.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDep.Size = New System.Drawing.Size(113, 20)
		Me.txtDep.TabIndex = 75
		Me.txtDep.Text = "0.00"
		Me.txtDep.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'cmdDeposit
		'
		Me.cmdDeposit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDeposit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDeposit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdDeposit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDeposit.Location = New System.Drawing.Point(192, 48)
		Me.cmdDeposit.Name = "cmdDeposit"
		Me.cmdDeposit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDeposit.Size = New System.Drawing.Size(61, 25)
		Me.cmdDeposit.TabIndex = 73
		Me.cmdDeposit.Text = "&Update"
		Me.cmdDeposit.UseVisualStyleBackColor = False
		'
		'Label31
		'
		Me.Label31.AutoSize = True
		Me.Label31.BackColor = System.Drawing.SystemColors.Control
		Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label31.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label31.Location = New System.Drawing.Point(6, 52)
		Me.Label31.Name = "Label31"
		Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label31.Size = New System.Drawing.Size(43, 14)
		Me.Label31.TabIndex = 74
		Me.Label31.Text = "Deposit"
		'
		'Label16
		'
		Me.Label16.BackColor = System.Drawing.SystemColors.Control
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label16.Location = New System.Drawing.Point(3, 16)
		Me.Label16.Name = "Label16"
		Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label16.Size = New System.Drawing.Size(69, 30)
		Me.Label16.TabIndex = 55
		Me.Label16.Text = "Confirmation Date"
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.txtTimeServed)
		Me.Frame2.Controls.Add(Me.Combo2)
		Me.Frame2.Controls.Add(Me.Combo1)
		Me.Frame2.Controls.Add(Me.cmdSetup)
		Me.Frame2.Controls.Add(Me.cmdFunc)
		Me.Frame2.Controls.Add(Me.txtBackdrop)
		Me.Frame2.Controls.Add(Me.cboSetup)
		Me.Frame2.Controls.Add(Me.txtTimeServed0)
		Me.Frame2.Controls.Add(Me.cboFunc)
		Me.Frame2.Controls.Add(Me.Label9)
		Me.Frame2.Controls.Add(Me.Label10)
		Me.Frame2.Controls.Add(Me.Label11)
		Me.Frame2.Controls.Add(Me.Label12)
		Me.Frame2.Controls.Add(Me.Label17)
		Me.Frame2.Controls.Add(Me.Label18)
		Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(8, 200)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(361, 201)
		Me.Frame2.TabIndex = 36
		Me.Frame2.TabStop = False
		'
		'txtTimeServed
		'
		Me.txtTimeServed.CustomFormat = "dd:mm tt"
		Me.txtTimeServed.Format = System.Windows.Forms.DateTimePickerFormat.Time
		Me.txtTimeServed.Location = New System.Drawing.Point(89, 46)
		Me.txtTimeServed.Name = "txtTimeServed"
		Me.txtTimeServed.ShowUpDown = True
		Me.txtTimeServed.Size = New System.Drawing.Size(102, 20)
		Me.txtTimeServed.TabIndex = 76
		'
		'Combo2
		'
		Me.Combo2.CustomFormat = "dd:mm tt"
		Me.Combo2.Format = System.Windows.Forms.DateTimePickerFormat.Time
		Me.Combo2.Location = New System.Drawing.Point(258, 13)
		Me.Combo2.Name = "Combo2"
		Me.Combo2.ShowUpDown = True
		Me.Combo2.Size = New System.Drawing.Size(95, 20)
		Me.Combo2.TabIndex = 75
		Me.Combo2.Value = New Date(2025, 6, 6, 0, 0, 0, 0)
		'
		'Combo1
		'
		Me.Combo1.CustomFormat = "dd:mm tt"
		Me.Combo1.Format = System.Windows.Forms.DateTimePickerFormat.Time
		Me.Combo1.Location = New System.Drawing.Point(88, 13)
		Me.Combo1.Name = "Combo1"
		Me.Combo1.ShowUpDown = True
		Me.Combo1.Size = New System.Drawing.Size(103, 20)
		Me.Combo1.TabIndex = 74
		Me.Combo1.Value = New Date(2025, 6, 10, 0, 0, 0, 0)
		'
		'cmdSetup
		'
		Me.cmdSetup.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSetup.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSetup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSetup.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSetup.Image = CType(resources.GetObject("cmdSetup.Image"), System.Drawing.Image)
		Me.cmdSetup.Location = New System.Drawing.Point(304, 112)
		Me.cmdSetup.Name = "cmdSetup"
		Me.cmdSetup.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSetup.Size = New System.Drawing.Size(25, 22)
		Me.cmdSetup.TabIndex = 61
		Me.cmdSetup.Text = "..."
		Me.cmdSetup.UseVisualStyleBackColor = False
		'
		'cmdFunc
		'
		Me.cmdFunc.BackColor = System.Drawing.SystemColors.Control
		Me.cmdFunc.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdFunc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdFunc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdFunc.Image = CType(resources.GetObject("cmdFunc.Image"), System.Drawing.Image)
		Me.cmdFunc.Location = New System.Drawing.Point(304, 80)
		Me.cmdFunc.Name = "cmdFunc"
		Me.cmdFunc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdFunc.Size = New System.Drawing.Size(25, 22)
		Me.cmdFunc.TabIndex = 60
		Me.cmdFunc.Text = "..."
		Me.cmdFunc.UseVisualStyleBackColor = False
		'
		'txtBackdrop
		'
		Me.txtBackdrop.AcceptsReturn = True
		Me.txtBackdrop.BackColor = System.Drawing.Color.White
		Me.txtBackdrop.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtBackdrop.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtBackdrop.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBackdrop.Location = New System.Drawing.Point(88, 144)
		Me.txtBackdrop.MaxLength = 0
		Me.txtBackdrop.Multiline = True
		Me.txtBackdrop.Name = "txtBackdrop"
		Me.txtBackdrop.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtBackdrop.Size = New System.Drawing.Size(265, 49)
		Me.txtBackdrop.TabIndex = 9
		Me.txtBackdrop.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'cboSetup
		'
		Me.cboSetup.BackColor = System.Drawing.Color.White
		Me.cboSetup.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboSetup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboSetup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboSetup.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboSetup.Items.AddRange(New Object() {"Blocktype", "Classroomtype"})
		Me.cboSetup.Location = New System.Drawing.Point(88, 112)
		Me.cboSetup.Name = "cboSetup"
		Me.cboSetup.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboSetup.Size = New System.Drawing.Size(215, 22)
		Me.cboSetup.TabIndex = 8
		'
		'txtTimeServed0
		'
		Me.txtTimeServed0.AcceptsReturn = True
		Me.txtTimeServed0.BackColor = System.Drawing.Color.White
		Me.txtTimeServed0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTimeServed0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTimeServed0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTimeServed0.Location = New System.Drawing.Point(224, 48)
		Me.txtTimeServed0.MaxLength = 0
		Me.txtTimeServed0.Name = "txtTimeServed0"
		Me.txtTimeServed0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTimeServed0.Size = New System.Drawing.Size(113, 20)
		Me.txtTimeServed0.TabIndex = 70
		Me.txtTimeServed0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.txtTimeServed0.Visible = False
		'
		'cboFunc
		'
		Me.cboFunc.BackColor = System.Drawing.Color.White
		Me.cboFunc.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboFunc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboFunc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboFunc.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboFunc.Location = New System.Drawing.Point(88, 80)
		Me.cboFunc.Name = "cboFunc"
		Me.cboFunc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboFunc.Size = New System.Drawing.Size(215, 22)
		Me.cboFunc.TabIndex = 7
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(8, 48)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(67, 14)
		Me.Label9.TabIndex = 42
		Me.Label9.Text = "Time Served"
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.BackColor = System.Drawing.SystemColors.Control
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(8, 80)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(48, 14)
		Me.Label10.TabIndex = 41
		Me.Label10.Text = "Function"
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.BackColor = System.Drawing.SystemColors.Control
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(8, 16)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(55, 14)
		Me.Label11.TabIndex = 40
		Me.Label11.Text = "Time Start"
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(200, 16)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(50, 14)
		Me.Label12.TabIndex = 39
		Me.Label12.Text = "Time End"
		'
		'Label17
		'
		Me.Label17.AutoSize = True
		Me.Label17.BackColor = System.Drawing.SystemColors.Control
		Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label17.Location = New System.Drawing.Point(8, 112)
		Me.Label17.Name = "Label17"
		Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label17.Size = New System.Drawing.Size(39, 14)
		Me.Label17.TabIndex = 38
		Me.Label17.Text = "Set-up"
		'
		'Label18
		'
		Me.Label18.AutoSize = True
		Me.Label18.BackColor = System.Drawing.SystemColors.Control
		Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label18.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label18.Location = New System.Drawing.Point(8, 144)
		Me.Label18.Name = "Label18"
		Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label18.Size = New System.Drawing.Size(53, 14)
		Me.Label18.TabIndex = 37
		Me.Label18.Text = "Backdrop"
		'
		'lvtran
		'
		Me.lvtran.Location = New System.Drawing.Point(8, 448)
		Me.lvtran.Name = "lvtran"
		Me.lvtran.OcxState = CType(resources.GetObject("lvtran.OcxState"), System.Windows.Forms.AxHost.State)
		Me.lvtran.Size = New System.Drawing.Size(673, 97)
		Me.lvtran.TabIndex = 27
		'
		'lblDate
		'
		Me.lblDate.BackColor = System.Drawing.Color.Transparent
		Me.lblDate.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDate.Location = New System.Drawing.Point(336, 464)
		Me.lblDate.Name = "lblDate"
		Me.lblDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDate.Size = New System.Drawing.Size(105, 25)
		Me.lblDate.TabIndex = 59
		Me.lblDate.Text = "date"
		Me.lblDate.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Monotype Corsiva", 18.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(8, 0)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(241, 41)
		Me.Label4.TabIndex = 58
		Me.Label4.Text = "Banquet Reservation"
		'
		'Label27
		'
		Me.Label27.BackColor = System.Drawing.SystemColors.Control
		Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label27.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label27.Location = New System.Drawing.Point(529, 552)
		Me.Label27.Name = "Label27"
		Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label27.Size = New System.Drawing.Size(57, 17)
		Me.Label27.TabIndex = 29
		Me.Label27.Text = "Total"
		'
		'Label26
		'
		Me.Label26.BackColor = System.Drawing.Color.White
		Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label26.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label26.Location = New System.Drawing.Point(600, 552)
		Me.Label26.Name = "Label26"
		Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label26.Size = New System.Drawing.Size(81, 25)
		Me.Label26.TabIndex = 28
		Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblEngNo
		'
		Me.lblEngNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblEngNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblEngNo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEngNo.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEngNo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblEngNo.Location = New System.Drawing.Point(8, 464)
		Me.lblEngNo.Name = "lblEngNo"
		Me.lblEngNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEngNo.Size = New System.Drawing.Size(57, 25)
		Me.lblEngNo.TabIndex = 26
		'
		'lblSetupNo
		'
		Me.lblSetupNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblSetupNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblSetupNo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSetupNo.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSetupNo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSetupNo.Location = New System.Drawing.Point(648, 640)
		Me.lblSetupNo.Name = "lblSetupNo"
		Me.lblSetupNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSetupNo.Size = New System.Drawing.Size(57, 25)
		Me.lblSetupNo.TabIndex = 25
		'
		'lblMealNo
		'
		Me.lblMealNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.lblMealNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblMealNo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMealNo.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMealNo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMealNo.Location = New System.Drawing.Point(344, 464)
		Me.lblMealNo.Name = "lblMealNo"
		Me.lblMealNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMealNo.Size = New System.Drawing.Size(57, 25)
		Me.lblMealNo.TabIndex = 24
		'
		'lblMTNo
		'
		Me.lblMTNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.lblMTNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblMTNo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMTNo.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMTNo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMTNo.Location = New System.Drawing.Point(288, 464)
		Me.lblMTNo.Name = "lblMTNo"
		Me.lblMTNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMTNo.Size = New System.Drawing.Size(57, 25)
		Me.lblMTNo.TabIndex = 23
		'
		'lblBanquetNo
		'
		Me.lblBanquetNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblBanquetNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblBanquetNo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBanquetNo.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBanquetNo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBanquetNo.Location = New System.Drawing.Point(64, 464)
		Me.lblBanquetNo.Name = "lblBanquetNo"
		Me.lblBanquetNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBanquetNo.Size = New System.Drawing.Size(57, 25)
		Me.lblBanquetNo.TabIndex = 22
		'
		'Label15
		'
		Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label15.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label15.Location = New System.Drawing.Point(176, 472)
		Me.Label15.Name = "Label15"
		Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label15.Size = New System.Drawing.Size(57, 25)
		Me.Label15.TabIndex = 21
		Me.Label15.Text = "stsrt"
		'
		'Label14
		'
		Me.Label14.BackColor = System.Drawing.SystemColors.Highlight
		Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label14.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(232, 472)
		Me.Label14.Name = "Label14"
		Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label14.Size = New System.Drawing.Size(57, 25)
		Me.Label14.TabIndex = 20
		Me.Label14.Text = "end"
		'
		'lblFno
		'
		Me.lblFno.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblFno.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblFno.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFno.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFno.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFno.Location = New System.Drawing.Point(120, 464)
		Me.lblFno.Name = "lblFno"
		Me.lblFno.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFno.Size = New System.Drawing.Size(57, 25)
		Me.lblFno.TabIndex = 19
		'
		'Label20
		'
		Me.Label20.BackColor = System.Drawing.Color.Transparent
		Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label20.Font = New System.Drawing.Font("Monotype Corsiva", 18.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label20.Location = New System.Drawing.Point(472, 0)
		Me.Label20.Name = "Label20"
		Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label20.Size = New System.Drawing.Size(241, 41)
		Me.Label20.TabIndex = 18
		Me.Label20.Text = "Reservation No. 1"
		Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'frmBanquetRes
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(690, 582)
		Me.ControlBox = False
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.Command1)
		Me.Controls.Add(Me.Frame4)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.lvtran)
		Me.Controls.Add(Me.lblDate)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label27)
		Me.Controls.Add(Me.Label26)
		Me.Controls.Add(Me.lblEngNo)
		Me.Controls.Add(Me.lblSetupNo)
		Me.Controls.Add(Me.lblMealNo)
		Me.Controls.Add(Me.lblMTNo)
		Me.Controls.Add(Me.lblBanquetNo)
		Me.Controls.Add(Me.Label15)
		Me.Controls.Add(Me.Label14)
		Me.Controls.Add(Me.lblFno)
		Me.Controls.Add(Me.Label20)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 3)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmBanquetRes"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.Frame3.ResumeLayout(False)
		Me.Frame3.PerformLayout()
		Me.Frame4.ResumeLayout(False)
		Me.Frame4.PerformLayout()
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		CType(Me.lvtran, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
