Option Strict Off
Option Explicit On
Partial Friend Class frmConfigure
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmConfigure))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.ToolTip1.Active = True
		Me.chkSounds = New System.Windows.Forms.CheckBox
		Me.chkGST = New System.Windows.Forms.CheckBox
		Me.chkA4Items = New System.Windows.Forms.CheckBox
		Me.chkSearchVID = New System.Windows.Forms.CheckBox
		Me.chkSaveTra = New System.Windows.Forms.CheckBox
		Me.chkAutoTen = New System.Windows.Forms.CheckBox
		Me.chkScale = New System.Windows.Forms.CheckBox
		Me.chkPOSPrinterLogo = New System.Windows.Forms.CheckBox
		Me.cmbCommPort = New System.Windows.Forms.ComboBox
		Me.cmbDataBits = New System.Windows.Forms.ComboBox
		Me.cmbStopBits = New System.Windows.Forms.ComboBox
		Me.cmbParity = New System.Windows.Forms.ComboBox
		Me.cmbBaudRate = New System.Windows.Forms.ComboBox
		Me.cmdSave = New System.Windows.Forms.Button
		Me.parameters_Default = New System.Windows.Forms.Button
		Me.cmdEdit = New System.Windows.Forms.Button
		Me.chkBackup = New System.Windows.Forms.CheckBox
		Me.chkPOSPrinterGraphics = New System.Windows.Forms.CheckBox
		Me._chkPrinter_8 = New System.Windows.Forms.CheckBox
		Me.chkPrinterCut = New System.Windows.Forms.CheckBox
		Me._chkPrinter_7 = New System.Windows.Forms.CheckBox
		Me._chkPrinter_6 = New System.Windows.Forms.CheckBox
		Me._chkPrinter_5 = New System.Windows.Forms.CheckBox
		Me._chkPrinter_4 = New System.Windows.Forms.CheckBox
		Me._chkPrinter_3 = New System.Windows.Forms.CheckBox
		Me._chkPrinter_2 = New System.Windows.Forms.CheckBox
		Me._chkPrinter_1 = New System.Windows.Forms.CheckBox
		Me._chkPrinter_0 = New System.Windows.Forms.CheckBox
		Me.cmdUndo = New System.Windows.Forms.Button
		Me.cmdExit = New System.Windows.Forms.Button
		Me.txtTillRight = New System.Windows.Forms.TextBox
		Me.txtTillLeft = New System.Windows.Forms.TextBox
		Me.txtTillSize = New System.Windows.Forms.TextBox
		Me.txtTillFont = New System.Windows.Forms.TextBox
		Me.cmbA4Printer = New System.Windows.Forms.ComboBox
		Me.cmbReceiptPrinter = New System.Windows.Forms.ComboBox
		Me.cmbDisplayPort = New System.Windows.Forms.ComboBox
		Me.cmbTillType = New System.Windows.Forms.ComboBox
		Me.txtTillChar = New System.Windows.Forms.TextBox
		Me.cmdLocate = New System.Windows.Forms.Button
		Me.txtServer = New System.Windows.Forms.TextBox
		Me._Shape1_9 = New System.Windows.Forms.Label
		Me._lblHead_9 = New System.Windows.Forms.Label
		Me._Shape1_8 = New System.Windows.Forms.Label
		Me._lblHead_8 = New System.Windows.Forms.Label
		Me._Shape1_7 = New System.Windows.Forms.Label
		Me._lblHead_7 = New System.Windows.Forms.Label
		Me.lblServer = New System.Windows.Forms.Label
		Me._lblHead_6 = New System.Windows.Forms.Label
		Me._lbl_10 = New System.Windows.Forms.Label
		Me._lbl_11 = New System.Windows.Forms.Label
		Me._lbl_12 = New System.Windows.Forms.Label
		Me._lbl_13 = New System.Windows.Forms.Label
		Me._lbl_14 = New System.Windows.Forms.Label
		Me._Shape1_5 = New System.Windows.Forms.Label
		Me._lblHead_5 = New System.Windows.Forms.Label
		Me._lblHead_1 = New System.Windows.Forms.Label
		Me._lblHead_0 = New System.Windows.Forms.Label
		Me._lbl_9 = New System.Windows.Forms.Label
		Me._lbl_8 = New System.Windows.Forms.Label
		Me._lbl_7 = New System.Windows.Forms.Label
		Me._lbl_6 = New System.Windows.Forms.Label
		Me._lbl_5 = New System.Windows.Forms.Label
		Me._lbl_4 = New System.Windows.Forms.Label
		Me._lbl_3 = New System.Windows.Forms.Label
		Me._lbl_2 = New System.Windows.Forms.Label
		Me._lbl_1 = New System.Windows.Forms.Label
		Me._lbl_0 = New System.Windows.Forms.Label
		Me._Shape1_0 = New System.Windows.Forms.Label
		Me._Shape1_1 = New System.Windows.Forms.Label
		Me._lblHead_2 = New System.Windows.Forms.Label
		Me._Shape1_2 = New System.Windows.Forms.Label
		Me._Shape1_3 = New System.Windows.Forms.Label
		Me._lblHead_3 = New System.Windows.Forms.Label
		Me._Shape1_4 = New System.Windows.Forms.Label
		Me._lblHead_4 = New System.Windows.Forms.Label
		Me._Shape1_6 = New System.Windows.Forms.Label
		Me.Shape1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.chkPrinter = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(components)
		Me.lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.lblHead = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		CType(Me.Shape1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkPrinter, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lbl, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblHead, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Text = "Configue This Computer into the 4POS Domain"
		Me.ClientSize = New System.Drawing.Size(677, 576)
		Me.Location = New System.Drawing.Point(3, 22)
		Me.ControlBox = False
		Me.KeyPreview = True
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.Enabled = True
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "frmConfigure"
		Me.chkSounds.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.chkSounds.Text = "Don't Play Sounds"
		Me.chkSounds.Size = New System.Drawing.Size(121, 13)
		Me.chkSounds.Location = New System.Drawing.Point(272, 272)
		Me.chkSounds.TabIndex = 66
		Me.chkSounds.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkSounds.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.chkSounds.CausesValidation = True
		Me.chkSounds.Enabled = True
		Me.chkSounds.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkSounds.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkSounds.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkSounds.Appearance = System.Windows.Forms.Appearance.Normal
		Me.chkSounds.TabStop = True
		Me.chkSounds.CheckState = System.Windows.Forms.CheckState.Unchecked
		Me.chkSounds.Visible = True
		Me.chkSounds.Name = "chkSounds"
		Me.chkGST.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.chkGST.Text = "Print slip with Tax / GST Exclusive"
		Me.chkGST.Size = New System.Drawing.Size(193, 13)
		Me.chkGST.Location = New System.Drawing.Point(16, 272)
		Me.chkGST.TabIndex = 65
		Me.chkGST.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkGST.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.chkGST.CausesValidation = True
		Me.chkGST.Enabled = True
		Me.chkGST.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkGST.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkGST.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkGST.Appearance = System.Windows.Forms.Appearance.Normal
		Me.chkGST.TabStop = True
		Me.chkGST.CheckState = System.Windows.Forms.CheckState.Unchecked
		Me.chkGST.Visible = True
		Me.chkGST.Name = "chkGST"
		Me.chkA4Items.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.chkA4Items.Text = "Sort Items on A4 Invoice Alphabetically"
		Me.chkA4Items.Size = New System.Drawing.Size(217, 13)
		Me.chkA4Items.Location = New System.Drawing.Point(32, 136)
		Me.chkA4Items.TabIndex = 64
		Me.chkA4Items.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkA4Items.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.chkA4Items.CausesValidation = True
		Me.chkA4Items.Enabled = True
		Me.chkA4Items.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkA4Items.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkA4Items.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkA4Items.Appearance = System.Windows.Forms.Appearance.Normal
		Me.chkA4Items.TabStop = True
		Me.chkA4Items.CheckState = System.Windows.Forms.CheckState.Unchecked
		Me.chkA4Items.Visible = True
		Me.chkA4Items.Name = "chkA4Items"
		Me.chkSearchVID.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.chkSearchVID.Text = " Search Voucher by ID && Amount"
		Me.chkSearchVID.Size = New System.Drawing.Size(225, 17)
		Me.chkSearchVID.Location = New System.Drawing.Point(424, 374)
		Me.chkSearchVID.TabIndex = 63
		Me.chkSearchVID.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkSearchVID.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.chkSearchVID.CausesValidation = True
		Me.chkSearchVID.Enabled = True
		Me.chkSearchVID.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkSearchVID.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkSearchVID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkSearchVID.Appearance = System.Windows.Forms.Appearance.Normal
		Me.chkSearchVID.TabStop = True
		Me.chkSearchVID.CheckState = System.Windows.Forms.CheckState.Unchecked
		Me.chkSearchVID.Visible = True
		Me.chkSearchVID.Name = "chkSearchVID"
		Me.chkSaveTra.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.chkSaveTra.Text = " Save Transactions at the Server"
		Me.chkSaveTra.Size = New System.Drawing.Size(225, 17)
		Me.chkSaveTra.Location = New System.Drawing.Point(424, 356)
		Me.chkSaveTra.TabIndex = 62
		Me.chkSaveTra.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkSaveTra.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.chkSaveTra.CausesValidation = True
		Me.chkSaveTra.Enabled = True
		Me.chkSaveTra.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkSaveTra.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkSaveTra.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkSaveTra.Appearance = System.Windows.Forms.Appearance.Normal
		Me.chkSaveTra.TabStop = True
		Me.chkSaveTra.CheckState = System.Windows.Forms.CheckState.Unchecked
		Me.chkSaveTra.Visible = True
		Me.chkSaveTra.Name = "chkSaveTra"
		Me.chkAutoTen.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.chkAutoTen.Text = " Automatic Tender"
		Me.chkAutoTen.Size = New System.Drawing.Size(121, 17)
		Me.chkAutoTen.Location = New System.Drawing.Point(424, 309)
		Me.chkAutoTen.TabIndex = 60
		Me.chkAutoTen.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkAutoTen.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.chkAutoTen.CausesValidation = True
		Me.chkAutoTen.Enabled = True
		Me.chkAutoTen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAutoTen.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkAutoTen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkAutoTen.Appearance = System.Windows.Forms.Appearance.Normal
		Me.chkAutoTen.TabStop = True
		Me.chkAutoTen.CheckState = System.Windows.Forms.CheckState.Unchecked
		Me.chkAutoTen.Visible = True
		Me.chkAutoTen.Name = "chkAutoTen"
		Me.chkScale.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.chkScale.Text = " Is your Barcodes Weight Embedded and        Not Price Embedded?"
		Me.chkScale.Size = New System.Drawing.Size(233, 29)
		Me.chkScale.Location = New System.Drawing.Point(424, 247)
		Me.chkScale.TabIndex = 58
		Me.chkScale.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkScale.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.chkScale.CausesValidation = True
		Me.chkScale.Enabled = True
		Me.chkScale.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkScale.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkScale.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkScale.Appearance = System.Windows.Forms.Appearance.Normal
		Me.chkScale.TabStop = True
		Me.chkScale.CheckState = System.Windows.Forms.CheckState.Unchecked
		Me.chkScale.Visible = True
		Me.chkScale.Name = "chkScale"
		Me.chkPOSPrinterLogo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.chkPOSPrinterLogo.Text = "Print Logo"
		Me.chkPOSPrinterLogo.Size = New System.Drawing.Size(97, 13)
		Me.chkPOSPrinterLogo.Location = New System.Drawing.Point(272, 253)
		Me.chkPOSPrinterLogo.TabIndex = 56
		Me.chkPOSPrinterLogo.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkPOSPrinterLogo.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.chkPOSPrinterLogo.CausesValidation = True
		Me.chkPOSPrinterLogo.Enabled = True
		Me.chkPOSPrinterLogo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPOSPrinterLogo.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkPOSPrinterLogo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkPOSPrinterLogo.Appearance = System.Windows.Forms.Appearance.Normal
		Me.chkPOSPrinterLogo.TabStop = True
		Me.chkPOSPrinterLogo.CheckState = System.Windows.Forms.CheckState.Unchecked
		Me.chkPOSPrinterLogo.Visible = True
		Me.chkPOSPrinterLogo.Name = "chkPOSPrinterLogo"
		Me.cmbCommPort.Size = New System.Drawing.Size(233, 21)
		Me.cmbCommPort.Location = New System.Drawing.Point(160, 448)
		Me.cmbCommPort.Items.AddRange(New Object(){"[Not Installed]", "Serial Port 1", "Serial Port 2", "Serial Port 3"})
		Me.cmbCommPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbCommPort.TabIndex = 49
		Me.cmbCommPort.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbCommPort.BackColor = System.Drawing.SystemColors.Window
		Me.cmbCommPort.CausesValidation = True
		Me.cmbCommPort.Enabled = True
		Me.cmbCommPort.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbCommPort.IntegralHeight = True
		Me.cmbCommPort.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbCommPort.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbCommPort.Sorted = False
		Me.cmbCommPort.TabStop = True
		Me.cmbCommPort.Visible = True
		Me.cmbCommPort.Name = "cmbCommPort"
		Me.cmbDataBits.Size = New System.Drawing.Size(233, 21)
		Me.cmbDataBits.Location = New System.Drawing.Point(160, 472)
		Me.cmbDataBits.Items.AddRange(New Object(){"4", "5", "6", "7", "8"})
		Me.cmbDataBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbDataBits.TabIndex = 48
		Me.cmbDataBits.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbDataBits.BackColor = System.Drawing.SystemColors.Window
		Me.cmbDataBits.CausesValidation = True
		Me.cmbDataBits.Enabled = True
		Me.cmbDataBits.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbDataBits.IntegralHeight = True
		Me.cmbDataBits.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbDataBits.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbDataBits.Sorted = False
		Me.cmbDataBits.TabStop = True
		Me.cmbDataBits.Visible = True
		Me.cmbDataBits.Name = "cmbDataBits"
		Me.cmbStopBits.Size = New System.Drawing.Size(233, 21)
		Me.cmbStopBits.Location = New System.Drawing.Point(160, 496)
		Me.cmbStopBits.Items.AddRange(New Object(){"1", "2"})
		Me.cmbStopBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbStopBits.TabIndex = 47
		Me.cmbStopBits.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbStopBits.BackColor = System.Drawing.SystemColors.Window
		Me.cmbStopBits.CausesValidation = True
		Me.cmbStopBits.Enabled = True
		Me.cmbStopBits.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbStopBits.IntegralHeight = True
		Me.cmbStopBits.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbStopBits.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbStopBits.Sorted = False
		Me.cmbStopBits.TabStop = True
		Me.cmbStopBits.Visible = True
		Me.cmbStopBits.Name = "cmbStopBits"
		Me.cmbParity.Size = New System.Drawing.Size(233, 21)
		Me.cmbParity.Location = New System.Drawing.Point(160, 520)
		Me.cmbParity.Items.AddRange(New Object(){"N", "E", "O"})
		Me.cmbParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbParity.TabIndex = 46
		Me.cmbParity.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbParity.BackColor = System.Drawing.SystemColors.Window
		Me.cmbParity.CausesValidation = True
		Me.cmbParity.Enabled = True
		Me.cmbParity.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbParity.IntegralHeight = True
		Me.cmbParity.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbParity.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbParity.Sorted = False
		Me.cmbParity.TabStop = True
		Me.cmbParity.Visible = True
		Me.cmbParity.Name = "cmbParity"
		Me.cmbBaudRate.Size = New System.Drawing.Size(233, 21)
		Me.cmbBaudRate.Location = New System.Drawing.Point(160, 544)
		Me.cmbBaudRate.Items.AddRange(New Object(){"9600", "14400", "19200", "38400"})
		Me.cmbBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbBaudRate.TabIndex = 45
		Me.cmbBaudRate.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbBaudRate.BackColor = System.Drawing.SystemColors.Window
		Me.cmbBaudRate.CausesValidation = True
		Me.cmbBaudRate.Enabled = True
		Me.cmbBaudRate.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbBaudRate.IntegralHeight = True
		Me.cmbBaudRate.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbBaudRate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbBaudRate.Sorted = False
		Me.cmbBaudRate.TabStop = True
		Me.cmbBaudRate.Visible = True
		Me.cmbBaudRate.Name = "cmbBaudRate"
		Me.cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdSave.Text = "Save Settings"
		Me.cmdSave.Size = New System.Drawing.Size(81, 25)
		Me.cmdSave.Location = New System.Drawing.Point(416, 536)
		Me.cmdSave.TabIndex = 44
		Me.cmdSave.Visible = False
		Me.cmdSave.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSave.CausesValidation = True
		Me.cmdSave.Enabled = True
		Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSave.TabStop = True
		Me.cmdSave.Name = "cmdSave"
		Me.parameters_Default.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.parameters_Default.Text = "Default Settings"
		Me.parameters_Default.Size = New System.Drawing.Size(89, 25)
		Me.parameters_Default.Location = New System.Drawing.Point(416, 496)
		Me.parameters_Default.TabIndex = 43
		Me.parameters_Default.Visible = False
		Me.parameters_Default.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.parameters_Default.BackColor = System.Drawing.SystemColors.Control
		Me.parameters_Default.CausesValidation = True
		Me.parameters_Default.Enabled = True
		Me.parameters_Default.ForeColor = System.Drawing.SystemColors.ControlText
		Me.parameters_Default.Cursor = System.Windows.Forms.Cursors.Default
		Me.parameters_Default.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.parameters_Default.TabStop = True
		Me.parameters_Default.Name = "parameters_Default"
		Me.cmdEdit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdEdit.Text = "Manual"
		Me.cmdEdit.Size = New System.Drawing.Size(60, 25)
		Me.cmdEdit.Location = New System.Drawing.Point(272, 51)
		Me.cmdEdit.TabIndex = 42
		Me.cmdEdit.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdEdit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEdit.CausesValidation = True
		Me.cmdEdit.Enabled = True
		Me.cmdEdit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEdit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEdit.TabStop = True
		Me.cmdEdit.Name = "cmdEdit"
		Me.chkBackup.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.chkBackup.Text = "Backup Database remotely"
		Me.chkBackup.Size = New System.Drawing.Size(148, 13)
		Me.chkBackup.Location = New System.Drawing.Point(99, 57)
		Me.chkBackup.TabIndex = 3
		Me.chkBackup.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkBackup.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.chkBackup.CausesValidation = True
		Me.chkBackup.Enabled = True
		Me.chkBackup.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkBackup.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkBackup.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkBackup.Appearance = System.Windows.Forms.Appearance.Normal
		Me.chkBackup.TabStop = True
		Me.chkBackup.CheckState = System.Windows.Forms.CheckState.Unchecked
		Me.chkBackup.Visible = True
		Me.chkBackup.Name = "chkBackup"
		Me.chkPOSPrinterGraphics.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.chkPOSPrinterGraphics.Text = "Print Graphics"
		Me.chkPOSPrinterGraphics.Size = New System.Drawing.Size(97, 13)
		Me.chkPOSPrinterGraphics.Location = New System.Drawing.Point(160, 253)
		Me.chkPOSPrinterGraphics.TabIndex = 20
		Me.chkPOSPrinterGraphics.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkPOSPrinterGraphics.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.chkPOSPrinterGraphics.CausesValidation = True
		Me.chkPOSPrinterGraphics.Enabled = True
		Me.chkPOSPrinterGraphics.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPOSPrinterGraphics.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkPOSPrinterGraphics.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkPOSPrinterGraphics.Appearance = System.Windows.Forms.Appearance.Normal
		Me.chkPOSPrinterGraphics.TabStop = True
		Me.chkPOSPrinterGraphics.CheckState = System.Windows.Forms.CheckState.Unchecked
		Me.chkPOSPrinterGraphics.Visible = True
		Me.chkPOSPrinterGraphics.Name = "chkPOSPrinterGraphics"
		Me._chkPrinter_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._chkPrinter_8.Text = "Deposit Credits"
		Me._chkPrinter_8.Size = New System.Drawing.Size(226, 13)
		Me._chkPrinter_8.Location = New System.Drawing.Point(429, 200)
		Me._chkPrinter_8.TabIndex = 38
		Me._chkPrinter_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkPrinter_8.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me._chkPrinter_8.CausesValidation = True
		Me._chkPrinter_8.Enabled = True
		Me._chkPrinter_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkPrinter_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkPrinter_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkPrinter_8.Appearance = System.Windows.Forms.Appearance.Normal
		Me._chkPrinter_8.TabStop = True
		Me._chkPrinter_8.CheckState = System.Windows.Forms.CheckState.Unchecked
		Me._chkPrinter_8.Visible = True
		Me._chkPrinter_8.Name = "_chkPrinter_8"
		Me.chkPrinterCut.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.chkPrinterCut.Text = "Printer has a Guillotine"
		Me.chkPrinterCut.Size = New System.Drawing.Size(217, 13)
		Me.chkPrinterCut.Location = New System.Drawing.Point(16, 253)
		Me.chkPrinterCut.TabIndex = 19
		Me.chkPrinterCut.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkPrinterCut.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.chkPrinterCut.CausesValidation = True
		Me.chkPrinterCut.Enabled = True
		Me.chkPrinterCut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPrinterCut.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkPrinterCut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkPrinterCut.Appearance = System.Windows.Forms.Appearance.Normal
		Me.chkPrinterCut.TabStop = True
		Me.chkPrinterCut.CheckState = System.Windows.Forms.CheckState.Unchecked
		Me.chkPrinterCut.Visible = True
		Me.chkPrinterCut.Name = "chkPrinterCut"
		Me._chkPrinter_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._chkPrinter_7.Text = "Cashup Declarations"
		Me._chkPrinter_7.Size = New System.Drawing.Size(226, 13)
		Me._chkPrinter_7.Location = New System.Drawing.Point(429, 184)
		Me._chkPrinter_7.TabIndex = 37
		Me._chkPrinter_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkPrinter_7.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me._chkPrinter_7.CausesValidation = True
		Me._chkPrinter_7.Enabled = True
		Me._chkPrinter_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkPrinter_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkPrinter_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkPrinter_7.Appearance = System.Windows.Forms.Appearance.Normal
		Me._chkPrinter_7.TabStop = True
		Me._chkPrinter_7.CheckState = System.Windows.Forms.CheckState.Unchecked
		Me._chkPrinter_7.Visible = True
		Me._chkPrinter_7.Name = "_chkPrinter_7"
		Me._chkPrinter_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._chkPrinter_6.Text = "Payouts"
		Me._chkPrinter_6.Size = New System.Drawing.Size(226, 13)
		Me._chkPrinter_6.Location = New System.Drawing.Point(429, 168)
		Me._chkPrinter_6.TabIndex = 36
		Me._chkPrinter_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkPrinter_6.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me._chkPrinter_6.CausesValidation = True
		Me._chkPrinter_6.Enabled = True
		Me._chkPrinter_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkPrinter_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkPrinter_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkPrinter_6.Appearance = System.Windows.Forms.Appearance.Normal
		Me._chkPrinter_6.TabStop = True
		Me._chkPrinter_6.CheckState = System.Windows.Forms.CheckState.Unchecked
		Me._chkPrinter_6.Visible = True
		Me._chkPrinter_6.Name = "_chkPrinter_6"
		Me._chkPrinter_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._chkPrinter_5.Text = "Consignment Sales"
		Me._chkPrinter_5.Size = New System.Drawing.Size(226, 13)
		Me._chkPrinter_5.Location = New System.Drawing.Point(429, 147)
		Me._chkPrinter_5.TabIndex = 35
		Me._chkPrinter_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkPrinter_5.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me._chkPrinter_5.CausesValidation = True
		Me._chkPrinter_5.Enabled = True
		Me._chkPrinter_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkPrinter_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkPrinter_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkPrinter_5.Appearance = System.Windows.Forms.Appearance.Normal
		Me._chkPrinter_5.TabStop = True
		Me._chkPrinter_5.CheckState = System.Windows.Forms.CheckState.Unchecked
		Me._chkPrinter_5.Visible = True
		Me._chkPrinter_5.Name = "_chkPrinter_5"
		Me._chkPrinter_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._chkPrinter_4.Text = "Quotes"
		Me._chkPrinter_4.Size = New System.Drawing.Size(226, 13)
		Me._chkPrinter_4.Location = New System.Drawing.Point(429, 129)
		Me._chkPrinter_4.TabIndex = 34
		Me._chkPrinter_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkPrinter_4.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me._chkPrinter_4.CausesValidation = True
		Me._chkPrinter_4.Enabled = True
		Me._chkPrinter_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkPrinter_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkPrinter_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkPrinter_4.Appearance = System.Windows.Forms.Appearance.Normal
		Me._chkPrinter_4.TabStop = True
		Me._chkPrinter_4.CheckState = System.Windows.Forms.CheckState.Unchecked
		Me._chkPrinter_4.Visible = True
		Me._chkPrinter_4.Name = "_chkPrinter_4"
		Me._chkPrinter_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._chkPrinter_3.Text = "Account Payments"
		Me._chkPrinter_3.Size = New System.Drawing.Size(226, 13)
		Me._chkPrinter_3.Location = New System.Drawing.Point(429, 111)
		Me._chkPrinter_3.TabIndex = 33
		Me._chkPrinter_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkPrinter_3.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me._chkPrinter_3.CausesValidation = True
		Me._chkPrinter_3.Enabled = True
		Me._chkPrinter_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkPrinter_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkPrinter_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkPrinter_3.Appearance = System.Windows.Forms.Appearance.Normal
		Me._chkPrinter_3.TabStop = True
		Me._chkPrinter_3.CheckState = System.Windows.Forms.CheckState.Unchecked
		Me._chkPrinter_3.Visible = True
		Me._chkPrinter_3.Name = "_chkPrinter_3"
		Me._chkPrinter_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._chkPrinter_2.Text = "Account COD Sales"
		Me._chkPrinter_2.Size = New System.Drawing.Size(226, 13)
		Me._chkPrinter_2.Location = New System.Drawing.Point(429, 93)
		Me._chkPrinter_2.TabIndex = 32
		Me._chkPrinter_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkPrinter_2.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me._chkPrinter_2.CausesValidation = True
		Me._chkPrinter_2.Enabled = True
		Me._chkPrinter_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkPrinter_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkPrinter_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkPrinter_2.Appearance = System.Windows.Forms.Appearance.Normal
		Me._chkPrinter_2.TabStop = True
		Me._chkPrinter_2.CheckState = System.Windows.Forms.CheckState.Unchecked
		Me._chkPrinter_2.Visible = True
		Me._chkPrinter_2.Name = "_chkPrinter_2"
		Me._chkPrinter_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._chkPrinter_1.Text = "Account Sales"
		Me._chkPrinter_1.Size = New System.Drawing.Size(226, 13)
		Me._chkPrinter_1.Location = New System.Drawing.Point(429, 75)
		Me._chkPrinter_1.TabIndex = 31
		Me._chkPrinter_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkPrinter_1.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me._chkPrinter_1.CausesValidation = True
		Me._chkPrinter_1.Enabled = True
		Me._chkPrinter_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkPrinter_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkPrinter_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkPrinter_1.Appearance = System.Windows.Forms.Appearance.Normal
		Me._chkPrinter_1.TabStop = True
		Me._chkPrinter_1.CheckState = System.Windows.Forms.CheckState.Unchecked
		Me._chkPrinter_1.Visible = True
		Me._chkPrinter_1.Name = "_chkPrinter_1"
		Me._chkPrinter_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._chkPrinter_0.Text = "Direct Sales (Cash, Card, Cheque)"
		Me._chkPrinter_0.Size = New System.Drawing.Size(226, 13)
		Me._chkPrinter_0.Location = New System.Drawing.Point(429, 57)
		Me._chkPrinter_0.TabIndex = 30
		Me._chkPrinter_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkPrinter_0.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me._chkPrinter_0.CausesValidation = True
		Me._chkPrinter_0.Enabled = True
		Me._chkPrinter_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkPrinter_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkPrinter_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkPrinter_0.Appearance = System.Windows.Forms.Appearance.Normal
		Me._chkPrinter_0.TabStop = True
		Me._chkPrinter_0.CheckState = System.Windows.Forms.CheckState.Unchecked
		Me._chkPrinter_0.Visible = True
		Me._chkPrinter_0.Name = "_chkPrinter_0"
		Me.cmdUndo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdUndo.Text = "&Undo"
		Me.cmdUndo.Size = New System.Drawing.Size(147, 49)
		Me.cmdUndo.Location = New System.Drawing.Point(520, 464)
		Me.cmdUndo.TabIndex = 39
		Me.cmdUndo.TabStop = False
		Me.cmdUndo.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdUndo.BackColor = System.Drawing.SystemColors.Control
		Me.cmdUndo.CausesValidation = True
		Me.cmdUndo.Enabled = True
		Me.cmdUndo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdUndo.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdUndo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdUndo.Name = "cmdUndo"
		Me.cmdExit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdExit.Text = "E&xit"
		Me.cmdExit.Size = New System.Drawing.Size(147, 49)
		Me.cmdExit.Location = New System.Drawing.Point(520, 520)
		Me.cmdExit.TabIndex = 40
		Me.cmdExit.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdExit.CausesValidation = True
		Me.cmdExit.Enabled = True
		Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExit.TabStop = True
		Me.cmdExit.Name = "cmdExit"
		Me.txtTillRight.AutoSize = False
		Me.txtTillRight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.txtTillRight.Size = New System.Drawing.Size(46, 19)
		Me.txtTillRight.Location = New System.Drawing.Point(285, 229)
		Me.txtTillRight.TabIndex = 18
		Me.txtTillRight.Text = "txtTillRight"
		Me.txtTillRight.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTillRight.AcceptsReturn = True
		Me.txtTillRight.BackColor = System.Drawing.SystemColors.Window
		Me.txtTillRight.CausesValidation = True
		Me.txtTillRight.Enabled = True
		Me.txtTillRight.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTillRight.HideSelection = True
		Me.txtTillRight.ReadOnly = False
		Me.txtTillRight.MaxLength = 0
		Me.txtTillRight.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTillRight.MultiLine = False
		Me.txtTillRight.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTillRight.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtTillRight.TabStop = True
		Me.txtTillRight.Visible = True
		Me.txtTillRight.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtTillRight.Name = "txtTillRight"
		Me.txtTillLeft.AutoSize = False
		Me.txtTillLeft.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.txtTillLeft.Size = New System.Drawing.Size(46, 19)
		Me.txtTillLeft.Location = New System.Drawing.Point(162, 229)
		Me.txtTillLeft.TabIndex = 16
		Me.txtTillLeft.Text = "txtTillLeft"
		Me.txtTillLeft.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTillLeft.AcceptsReturn = True
		Me.txtTillLeft.BackColor = System.Drawing.SystemColors.Window
		Me.txtTillLeft.CausesValidation = True
		Me.txtTillLeft.Enabled = True
		Me.txtTillLeft.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTillLeft.HideSelection = True
		Me.txtTillLeft.ReadOnly = False
		Me.txtTillLeft.MaxLength = 0
		Me.txtTillLeft.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTillLeft.MultiLine = False
		Me.txtTillLeft.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTillLeft.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtTillLeft.TabStop = True
		Me.txtTillLeft.Visible = True
		Me.txtTillLeft.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtTillLeft.Name = "txtTillLeft"
		Me.txtTillSize.AutoSize = False
		Me.txtTillSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.txtTillSize.Size = New System.Drawing.Size(46, 19)
		Me.txtTillSize.Location = New System.Drawing.Point(285, 208)
		Me.txtTillSize.TabIndex = 14
		Me.txtTillSize.Text = "txtTillSize"
		Me.txtTillSize.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTillSize.AcceptsReturn = True
		Me.txtTillSize.BackColor = System.Drawing.SystemColors.Window
		Me.txtTillSize.CausesValidation = True
		Me.txtTillSize.Enabled = True
		Me.txtTillSize.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTillSize.HideSelection = True
		Me.txtTillSize.ReadOnly = False
		Me.txtTillSize.MaxLength = 0
		Me.txtTillSize.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTillSize.MultiLine = False
		Me.txtTillSize.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTillSize.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtTillSize.TabStop = True
		Me.txtTillSize.Visible = True
		Me.txtTillSize.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtTillSize.Name = "txtTillSize"
		Me.txtTillFont.AutoSize = False
		Me.txtTillFont.Size = New System.Drawing.Size(91, 19)
		Me.txtTillFont.Location = New System.Drawing.Point(162, 208)
		Me.txtTillFont.TabIndex = 12
		Me.txtTillFont.Text = "txtTillFont"
		Me.txtTillFont.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTillFont.AcceptsReturn = True
		Me.txtTillFont.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtTillFont.BackColor = System.Drawing.SystemColors.Window
		Me.txtTillFont.CausesValidation = True
		Me.txtTillFont.Enabled = True
		Me.txtTillFont.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTillFont.HideSelection = True
		Me.txtTillFont.ReadOnly = False
		Me.txtTillFont.MaxLength = 0
		Me.txtTillFont.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTillFont.MultiLine = False
		Me.txtTillFont.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTillFont.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtTillFont.TabStop = True
		Me.txtTillFont.Visible = True
		Me.txtTillFont.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtTillFont.Name = "txtTillFont"
		Me.cmbA4Printer.Size = New System.Drawing.Size(302, 21)
		Me.cmbA4Printer.Location = New System.Drawing.Point(98, 108)
		Me.cmbA4Printer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbA4Printer.TabIndex = 7
		Me.cmbA4Printer.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbA4Printer.BackColor = System.Drawing.SystemColors.Window
		Me.cmbA4Printer.CausesValidation = True
		Me.cmbA4Printer.Enabled = True
		Me.cmbA4Printer.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbA4Printer.IntegralHeight = True
		Me.cmbA4Printer.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbA4Printer.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbA4Printer.Sorted = False
		Me.cmbA4Printer.TabStop = True
		Me.cmbA4Printer.Visible = True
		Me.cmbA4Printer.Name = "cmbA4Printer"
		Me.cmbReceiptPrinter.Size = New System.Drawing.Size(238, 21)
		Me.cmbReceiptPrinter.Location = New System.Drawing.Point(162, 184)
		Me.cmbReceiptPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbReceiptPrinter.TabIndex = 10
		Me.cmbReceiptPrinter.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbReceiptPrinter.BackColor = System.Drawing.SystemColors.Window
		Me.cmbReceiptPrinter.CausesValidation = True
		Me.cmbReceiptPrinter.Enabled = True
		Me.cmbReceiptPrinter.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbReceiptPrinter.IntegralHeight = True
		Me.cmbReceiptPrinter.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbReceiptPrinter.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbReceiptPrinter.Sorted = False
		Me.cmbReceiptPrinter.TabStop = True
		Me.cmbReceiptPrinter.Visible = True
		Me.cmbReceiptPrinter.Name = "cmbReceiptPrinter"
		Me.cmbDisplayPort.Size = New System.Drawing.Size(238, 21)
		Me.cmbDisplayPort.Location = New System.Drawing.Point(162, 393)
		Me.cmbDisplayPort.Items.AddRange(New Object(){"[Not Installed]", "Serial Port 1", "Serial Port 2", "Serial Port 3", "Serial Port 4", "Serial Port 5", "Serial Port 6"})
		Me.cmbDisplayPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbDisplayPort.TabIndex = 28
		Me.cmbDisplayPort.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbDisplayPort.BackColor = System.Drawing.SystemColors.Window
		Me.cmbDisplayPort.CausesValidation = True
		Me.cmbDisplayPort.Enabled = True
		Me.cmbDisplayPort.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbDisplayPort.IntegralHeight = True
		Me.cmbDisplayPort.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbDisplayPort.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbDisplayPort.Sorted = False
		Me.cmbDisplayPort.TabStop = True
		Me.cmbDisplayPort.Visible = True
		Me.cmbDisplayPort.Name = "cmbDisplayPort"
		Me.cmbTillType.Size = New System.Drawing.Size(238, 21)
		Me.cmbTillType.Location = New System.Drawing.Point(162, 320)
		Me.cmbTillType.Items.AddRange(New Object(){"Printer", "Serial Port 1", "Serial Port 2", "Serial Port 3", "Serial Port 4", "Serial Port 5", "Serial Port 6", "USB"})
		Me.cmbTillType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbTillType.TabIndex = 23
		Me.cmbTillType.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbTillType.BackColor = System.Drawing.SystemColors.Window
		Me.cmbTillType.CausesValidation = True
		Me.cmbTillType.Enabled = True
		Me.cmbTillType.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbTillType.IntegralHeight = True
		Me.cmbTillType.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbTillType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbTillType.Sorted = False
		Me.cmbTillType.TabStop = True
		Me.cmbTillType.Visible = True
		Me.cmbTillType.Name = "cmbTillType"
		Me.txtTillChar.AutoSize = False
		Me.txtTillChar.Size = New System.Drawing.Size(238, 19)
		Me.txtTillChar.Location = New System.Drawing.Point(162, 344)
		Me.txtTillChar.TabIndex = 25
		Me.txtTillChar.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTillChar.AcceptsReturn = True
		Me.txtTillChar.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtTillChar.BackColor = System.Drawing.SystemColors.Window
		Me.txtTillChar.CausesValidation = True
		Me.txtTillChar.Enabled = True
		Me.txtTillChar.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTillChar.HideSelection = True
		Me.txtTillChar.ReadOnly = False
		Me.txtTillChar.MaxLength = 0
		Me.txtTillChar.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTillChar.MultiLine = False
		Me.txtTillChar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTillChar.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtTillChar.TabStop = True
		Me.txtTillChar.Visible = True
		Me.txtTillChar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtTillChar.Name = "txtTillChar"
		Me.cmdLocate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdLocate.Text = "Locate ..."
		Me.cmdLocate.Size = New System.Drawing.Size(60, 25)
		Me.cmdLocate.Location = New System.Drawing.Point(340, 51)
		Me.cmdLocate.TabIndex = 4
		Me.cmdLocate.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdLocate.BackColor = System.Drawing.SystemColors.Control
		Me.cmdLocate.CausesValidation = True
		Me.cmdLocate.Enabled = True
		Me.cmdLocate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdLocate.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdLocate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdLocate.TabStop = True
		Me.cmdLocate.Name = "cmdLocate"
		Me.txtServer.AutoSize = False
		Me.txtServer.Size = New System.Drawing.Size(238, 19)
		Me.txtServer.Location = New System.Drawing.Point(162, 30)
		Me.txtServer.TabIndex = 41
		Me.txtServer.Visible = False
		Me.txtServer.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtServer.AcceptsReturn = True
		Me.txtServer.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtServer.BackColor = System.Drawing.SystemColors.Window
		Me.txtServer.CausesValidation = True
		Me.txtServer.Enabled = True
		Me.txtServer.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtServer.HideSelection = True
		Me.txtServer.ReadOnly = False
		Me.txtServer.MaxLength = 0
		Me.txtServer.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtServer.MultiLine = False
		Me.txtServer.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtServer.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtServer.TabStop = True
		Me.txtServer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtServer.Name = "txtServer"
		Me._Shape1_9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Shape1_9.Size = New System.Drawing.Size(247, 43)
		Me._Shape1_9.Location = New System.Drawing.Point(416, 352)
		Me._Shape1_9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._Shape1_9.Visible = True
		Me._Shape1_9.Name = "_Shape1_9"
		Me._lblHead_9.Text = "&9. Save Vouchers / Transations"
		Me._lblHead_9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblHead_9.Size = New System.Drawing.Size(233, 16)
		Me._lblHead_9.Location = New System.Drawing.Point(424, 336)
		Me._lblHead_9.TabIndex = 61
		Me._lblHead_9.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me._lblHead_9.BackColor = System.Drawing.Color.Transparent
		Me._lblHead_9.Enabled = True
		Me._lblHead_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblHead_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblHead_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblHead_9.UseMnemonic = True
		Me._lblHead_9.Visible = True
		Me._lblHead_9.AutoSize = False
		Me._lblHead_9.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lblHead_9.Name = "_lblHead_9"
		Me._Shape1_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Shape1_8.Size = New System.Drawing.Size(247, 27)
		Me._Shape1_8.Location = New System.Drawing.Point(416, 304)
		Me._Shape1_8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._Shape1_8.Visible = True
		Me._Shape1_8.Name = "_Shape1_8"
		Me._lblHead_8.Text = "&8. Payment Types"
		Me._lblHead_8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblHead_8.Size = New System.Drawing.Size(233, 16)
		Me._lblHead_8.Location = New System.Drawing.Point(424, 288)
		Me._lblHead_8.TabIndex = 59
		Me._lblHead_8.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me._lblHead_8.BackColor = System.Drawing.Color.Transparent
		Me._lblHead_8.Enabled = True
		Me._lblHead_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblHead_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblHead_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblHead_8.UseMnemonic = True
		Me._lblHead_8.Visible = True
		Me._lblHead_8.AutoSize = False
		Me._lblHead_8.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lblHead_8.Name = "_lblHead_8"
		Me._Shape1_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Shape1_7.Size = New System.Drawing.Size(247, 38)
		Me._Shape1_7.Location = New System.Drawing.Point(416, 242)
		Me._Shape1_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._Shape1_7.Visible = True
		Me._Shape1_7.Name = "_Shape1_7"
		Me._lblHead_7.Text = "&7. Scale Weights Option"
		Me._lblHead_7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblHead_7.Size = New System.Drawing.Size(233, 16)
		Me._lblHead_7.Location = New System.Drawing.Point(429, 224)
		Me._lblHead_7.TabIndex = 57
		Me._lblHead_7.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me._lblHead_7.BackColor = System.Drawing.Color.Transparent
		Me._lblHead_7.Enabled = True
		Me._lblHead_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblHead_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblHead_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblHead_7.UseMnemonic = True
		Me._lblHead_7.Visible = True
		Me._lblHead_7.AutoSize = False
		Me._lblHead_7.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lblHead_7.Name = "_lblHead_7"
		Me.lblServer.Text = "C:\liquidServer\"
		Me.lblServer.Size = New System.Drawing.Size(238, 17)
		Me.lblServer.Location = New System.Drawing.Point(162, 30)
		Me.lblServer.TabIndex = 2
		Me.lblServer.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblServer.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblServer.BackColor = System.Drawing.SystemColors.Control
		Me.lblServer.Enabled = True
		Me.lblServer.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblServer.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblServer.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblServer.UseMnemonic = True
		Me.lblServer.Visible = True
		Me.lblServer.AutoSize = False
		Me.lblServer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblServer.Name = "lblServer"
		Me._lblHead_6.Text = "&6. POS Serial Scanner Parameters"
		Me._lblHead_6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblHead_6.Size = New System.Drawing.Size(195, 13)
		Me._lblHead_6.Location = New System.Drawing.Point(16, 424)
		Me._lblHead_6.TabIndex = 55
		Me._lblHead_6.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me._lblHead_6.BackColor = System.Drawing.Color.Transparent
		Me._lblHead_6.Enabled = True
		Me._lblHead_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblHead_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblHead_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblHead_6.UseMnemonic = True
		Me._lblHead_6.Visible = True
		Me._lblHead_6.AutoSize = True
		Me._lblHead_6.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lblHead_6.Name = "_lblHead_6"
		Me._lbl_10.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._lbl_10.Text = "Communication Port:"
		Me._lbl_10.Size = New System.Drawing.Size(102, 13)
		Me._lbl_10.Location = New System.Drawing.Point(56, 451)
		Me._lbl_10.TabIndex = 54
		Me._lbl_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_10.BackColor = System.Drawing.Color.Transparent
		Me._lbl_10.Enabled = True
		Me._lbl_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_10.UseMnemonic = True
		Me._lbl_10.Visible = True
		Me._lbl_10.AutoSize = False
		Me._lbl_10.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lbl_10.Name = "_lbl_10"
		Me._lbl_11.Text = "Parity:"
		Me._lbl_11.Size = New System.Drawing.Size(70, 13)
		Me._lbl_11.Location = New System.Drawing.Point(64, 520)
		Me._lbl_11.TabIndex = 53
		Me._lbl_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_11.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me._lbl_11.BackColor = System.Drawing.Color.Transparent
		Me._lbl_11.Enabled = True
		Me._lbl_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_11.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_11.UseMnemonic = True
		Me._lbl_11.Visible = True
		Me._lbl_11.AutoSize = False
		Me._lbl_11.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lbl_11.Name = "_lbl_11"
		Me._lbl_12.Text = "Data Bits:"
		Me._lbl_12.Size = New System.Drawing.Size(70, 13)
		Me._lbl_12.Location = New System.Drawing.Point(64, 472)
		Me._lbl_12.TabIndex = 52
		Me._lbl_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_12.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me._lbl_12.BackColor = System.Drawing.Color.Transparent
		Me._lbl_12.Enabled = True
		Me._lbl_12.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_12.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_12.UseMnemonic = True
		Me._lbl_12.Visible = True
		Me._lbl_12.AutoSize = False
		Me._lbl_12.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lbl_12.Name = "_lbl_12"
		Me._lbl_13.Text = "Stop Bits:"
		Me._lbl_13.Size = New System.Drawing.Size(62, 13)
		Me._lbl_13.Location = New System.Drawing.Point(64, 496)
		Me._lbl_13.TabIndex = 51
		Me._lbl_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_13.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me._lbl_13.BackColor = System.Drawing.Color.Transparent
		Me._lbl_13.Enabled = True
		Me._lbl_13.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_13.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_13.UseMnemonic = True
		Me._lbl_13.Visible = True
		Me._lbl_13.AutoSize = False
		Me._lbl_13.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lbl_13.Name = "_lbl_13"
		Me._lbl_14.Text = "Baud Rate:"
		Me._lbl_14.Size = New System.Drawing.Size(70, 13)
		Me._lbl_14.Location = New System.Drawing.Point(64, 544)
		Me._lbl_14.TabIndex = 50
		Me._lbl_14.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_14.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me._lbl_14.BackColor = System.Drawing.Color.Transparent
		Me._lbl_14.Enabled = True
		Me._lbl_14.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_14.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_14.UseMnemonic = True
		Me._lbl_14.Visible = True
		Me._lbl_14.AutoSize = False
		Me._lbl_14.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lbl_14.Name = "_lbl_14"
		Me._Shape1_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Shape1_5.Size = New System.Drawing.Size(247, 166)
		Me._Shape1_5.Location = New System.Drawing.Point(417, 51)
		Me._Shape1_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._Shape1_5.Visible = True
		Me._Shape1_5.Name = "_Shape1_5"
		Me._lblHead_5.Text = "&6. When dual printers are present, the ticked items will be printed to the A4 pr" & _
		"inter"
		Me._lblHead_5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblHead_5.Size = New System.Drawing.Size(233, 40)
		Me._lblHead_5.Location = New System.Drawing.Point(429, 9)
		Me._lblHead_5.TabIndex = 29
		Me._lblHead_5.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me._lblHead_5.BackColor = System.Drawing.Color.Transparent
		Me._lblHead_5.Enabled = True
		Me._lblHead_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblHead_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblHead_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblHead_5.UseMnemonic = True
		Me._lblHead_5.Visible = True
		Me._lblHead_5.AutoSize = False
		Me._lblHead_5.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lblHead_5.Name = "_lblHead_5"
		Me._lblHead_1.Text = "&2. POS A4 Printer Parameters"
		Me._lblHead_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblHead_1.Size = New System.Drawing.Size(168, 13)
		Me._lblHead_1.Location = New System.Drawing.Point(18, 87)
		Me._lblHead_1.TabIndex = 5
		Me._lblHead_1.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me._lblHead_1.BackColor = System.Drawing.Color.Transparent
		Me._lblHead_1.Enabled = True
		Me._lblHead_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblHead_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblHead_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblHead_1.UseMnemonic = True
		Me._lblHead_1.Visible = True
		Me._lblHead_1.AutoSize = True
		Me._lblHead_1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lblHead_1.Name = "_lblHead_1"
		Me._lblHead_0.Text = "&1. Path to the Domain Controller"
		Me._lblHead_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblHead_0.Size = New System.Drawing.Size(183, 13)
		Me._lblHead_0.Location = New System.Drawing.Point(18, 9)
		Me._lblHead_0.TabIndex = 0
		Me._lblHead_0.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me._lblHead_0.BackColor = System.Drawing.Color.Transparent
		Me._lblHead_0.Enabled = True
		Me._lblHead_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblHead_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblHead_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblHead_0.UseMnemonic = True
		Me._lblHead_0.Visible = True
		Me._lblHead_0.AutoSize = True
		Me._lblHead_0.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lblHead_0.Name = "_lblHead_0"
		Me._lbl_9.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._lbl_9.Text = "Communication Port:"
		Me._lbl_9.Size = New System.Drawing.Size(158, 13)
		Me._lbl_9.Location = New System.Drawing.Point(0, 396)
		Me._lbl_9.TabIndex = 27
		Me._lbl_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_9.BackColor = System.Drawing.Color.Transparent
		Me._lbl_9.Enabled = True
		Me._lbl_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_9.UseMnemonic = True
		Me._lbl_9.Visible = True
		Me._lbl_9.AutoSize = False
		Me._lbl_9.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lbl_9.Name = "_lbl_9"
		Me._lbl_8.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._lbl_8.Text = "Printer Name:"
		Me._lbl_8.Size = New System.Drawing.Size(78, 13)
		Me._lbl_8.Location = New System.Drawing.Point(16, 111)
		Me._lbl_8.TabIndex = 6
		Me._lbl_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_8.BackColor = System.Drawing.Color.Transparent
		Me._lbl_8.Enabled = True
		Me._lbl_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_8.UseMnemonic = True
		Me._lbl_8.Visible = True
		Me._lbl_8.AutoSize = False
		Me._lbl_8.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lbl_8.Name = "_lbl_8"
		Me._lbl_7.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._lbl_7.Text = "Custom Kick Sting Characters:"
		Me._lbl_7.Size = New System.Drawing.Size(158, 13)
		Me._lbl_7.Location = New System.Drawing.Point(0, 347)
		Me._lbl_7.TabIndex = 24
		Me._lbl_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_7.BackColor = System.Drawing.Color.Transparent
		Me._lbl_7.Enabled = True
		Me._lbl_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_7.UseMnemonic = True
		Me._lbl_7.Visible = True
		Me._lbl_7.AutoSize = False
		Me._lbl_7.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lbl_7.Name = "_lbl_7"
		Me._lbl_6.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._lbl_6.Text = "Communication Port:"
		Me._lbl_6.Size = New System.Drawing.Size(158, 13)
		Me._lbl_6.Location = New System.Drawing.Point(0, 323)
		Me._lbl_6.TabIndex = 22
		Me._lbl_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_6.BackColor = System.Drawing.Color.Transparent
		Me._lbl_6.Enabled = True
		Me._lbl_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_6.UseMnemonic = True
		Me._lbl_6.Visible = True
		Me._lbl_6.AutoSize = False
		Me._lbl_6.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lbl_6.Name = "_lbl_6"
		Me._lbl_5.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._lbl_5.Text = "Right Margin:"
		Me._lbl_5.Size = New System.Drawing.Size(63, 13)
		Me._lbl_5.Location = New System.Drawing.Point(221, 232)
		Me._lbl_5.TabIndex = 17
		Me._lbl_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_5.BackColor = System.Drawing.Color.Transparent
		Me._lbl_5.Enabled = True
		Me._lbl_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_5.UseMnemonic = True
		Me._lbl_5.Visible = True
		Me._lbl_5.AutoSize = True
		Me._lbl_5.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lbl_5.Name = "_lbl_5"
		Me._lbl_4.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._lbl_4.Text = "Left Margin:"
		Me._lbl_4.Size = New System.Drawing.Size(56, 13)
		Me._lbl_4.Location = New System.Drawing.Point(102, 232)
		Me._lbl_4.TabIndex = 15
		Me._lbl_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_4.BackColor = System.Drawing.Color.Transparent
		Me._lbl_4.Enabled = True
		Me._lbl_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_4.UseMnemonic = True
		Me._lbl_4.Visible = True
		Me._lbl_4.AutoSize = True
		Me._lbl_4.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lbl_4.Name = "_lbl_4"
		Me._lbl_3.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._lbl_3.Text = "Size:"
		Me._lbl_3.Size = New System.Drawing.Size(23, 13)
		Me._lbl_3.Location = New System.Drawing.Point(258, 211)
		Me._lbl_3.TabIndex = 13
		Me._lbl_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_3.BackColor = System.Drawing.Color.Transparent
		Me._lbl_3.Enabled = True
		Me._lbl_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_3.UseMnemonic = True
		Me._lbl_3.Visible = True
		Me._lbl_3.AutoSize = True
		Me._lbl_3.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lbl_3.Name = "_lbl_3"
		Me._lbl_2.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._lbl_2.Text = "Font Name:"
		Me._lbl_2.Size = New System.Drawing.Size(158, 13)
		Me._lbl_2.Location = New System.Drawing.Point(0, 211)
		Me._lbl_2.TabIndex = 11
		Me._lbl_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_2.BackColor = System.Drawing.Color.Transparent
		Me._lbl_2.Enabled = True
		Me._lbl_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_2.UseMnemonic = True
		Me._lbl_2.Visible = True
		Me._lbl_2.AutoSize = False
		Me._lbl_2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lbl_2.Name = "_lbl_2"
		Me._lbl_1.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._lbl_1.Text = "Printer Name:"
		Me._lbl_1.Size = New System.Drawing.Size(158, 13)
		Me._lbl_1.Location = New System.Drawing.Point(0, 187)
		Me._lbl_1.TabIndex = 9
		Me._lbl_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_1.BackColor = System.Drawing.Color.Transparent
		Me._lbl_1.Enabled = True
		Me._lbl_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_1.UseMnemonic = True
		Me._lbl_1.Visible = True
		Me._lbl_1.AutoSize = False
		Me._lbl_1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lbl_1.Name = "_lbl_1"
		Me._lbl_0.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._lbl_0.Text = "Server Path:"
		Me._lbl_0.Size = New System.Drawing.Size(158, 13)
		Me._lbl_0.Location = New System.Drawing.Point(0, 30)
		Me._lbl_0.TabIndex = 1
		Me._lbl_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_0.BackColor = System.Drawing.Color.Transparent
		Me._lbl_0.Enabled = True
		Me._lbl_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_0.UseMnemonic = True
		Me._lbl_0.Visible = True
		Me._lbl_0.AutoSize = False
		Me._lbl_0.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lbl_0.Name = "_lbl_0"
		Me._Shape1_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Shape1_0.Size = New System.Drawing.Size(397, 58)
		Me._Shape1_0.Location = New System.Drawing.Point(9, 24)
		Me._Shape1_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._Shape1_0.Visible = True
		Me._Shape1_0.Name = "_Shape1_0"
		Me._Shape1_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Shape1_1.Size = New System.Drawing.Size(397, 57)
		Me._Shape1_1.Location = New System.Drawing.Point(9, 102)
		Me._Shape1_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._Shape1_1.Visible = True
		Me._Shape1_1.Name = "_Shape1_1"
		Me._lblHead_2.Text = "&3. POS Receipt Printer Parameters"
		Me._lblHead_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblHead_2.Size = New System.Drawing.Size(197, 13)
		Me._lblHead_2.Location = New System.Drawing.Point(16, 166)
		Me._lblHead_2.TabIndex = 8
		Me._lblHead_2.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me._lblHead_2.BackColor = System.Drawing.Color.Transparent
		Me._lblHead_2.Enabled = True
		Me._lblHead_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblHead_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblHead_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblHead_2.UseMnemonic = True
		Me._lblHead_2.Visible = True
		Me._lblHead_2.AutoSize = True
		Me._lblHead_2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lblHead_2.Name = "_lblHead_2"
		Me._Shape1_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Shape1_2.Size = New System.Drawing.Size(397, 114)
		Me._Shape1_2.Location = New System.Drawing.Point(9, 180)
		Me._Shape1_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._Shape1_2.Visible = True
		Me._Shape1_2.Name = "_Shape1_2"
		Me._Shape1_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Shape1_3.Size = New System.Drawing.Size(397, 55)
		Me._Shape1_3.Location = New System.Drawing.Point(9, 314)
		Me._Shape1_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._Shape1_3.Visible = True
		Me._Shape1_3.Name = "_Shape1_3"
		Me._lblHead_3.Text = "&4. POS Till Parameters"
		Me._lblHead_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblHead_3.Size = New System.Drawing.Size(129, 13)
		Me._lblHead_3.Location = New System.Drawing.Point(18, 299)
		Me._lblHead_3.TabIndex = 21
		Me._lblHead_3.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me._lblHead_3.BackColor = System.Drawing.Color.Transparent
		Me._lblHead_3.Enabled = True
		Me._lblHead_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblHead_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblHead_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblHead_3.UseMnemonic = True
		Me._lblHead_3.Visible = True
		Me._lblHead_3.AutoSize = True
		Me._lblHead_3.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lblHead_3.Name = "_lblHead_3"
		Me._Shape1_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Shape1_4.Size = New System.Drawing.Size(397, 34)
		Me._Shape1_4.Location = New System.Drawing.Point(9, 387)
		Me._Shape1_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._Shape1_4.Visible = True
		Me._Shape1_4.Name = "_Shape1_4"
		Me._lblHead_4.Text = "&5. POS Display Pole Parameters"
		Me._lblHead_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblHead_4.Size = New System.Drawing.Size(182, 13)
		Me._lblHead_4.Location = New System.Drawing.Point(18, 372)
		Me._lblHead_4.TabIndex = 26
		Me._lblHead_4.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me._lblHead_4.BackColor = System.Drawing.Color.Transparent
		Me._lblHead_4.Enabled = True
		Me._lblHead_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblHead_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblHead_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblHead_4.UseMnemonic = True
		Me._lblHead_4.Visible = True
		Me._lblHead_4.AutoSize = True
		Me._lblHead_4.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lblHead_4.Name = "_lblHead_4"
		Me._Shape1_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._Shape1_6.Size = New System.Drawing.Size(397, 133)
		Me._Shape1_6.Location = New System.Drawing.Point(8, 440)
		Me._Shape1_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me._Shape1_6.Visible = True
		Me._Shape1_6.Name = "_Shape1_6"
		Me.Controls.Add(chkSounds)
		Me.Controls.Add(chkGST)
		Me.Controls.Add(chkA4Items)
		Me.Controls.Add(chkSearchVID)
		Me.Controls.Add(chkSaveTra)
		Me.Controls.Add(chkAutoTen)
		Me.Controls.Add(chkScale)
		Me.Controls.Add(chkPOSPrinterLogo)
		Me.Controls.Add(cmbCommPort)
		Me.Controls.Add(cmbDataBits)
		Me.Controls.Add(cmbStopBits)
		Me.Controls.Add(cmbParity)
		Me.Controls.Add(cmbBaudRate)
		Me.Controls.Add(cmdSave)
		Me.Controls.Add(parameters_Default)
		Me.Controls.Add(cmdEdit)
		Me.Controls.Add(chkBackup)
		Me.Controls.Add(chkPOSPrinterGraphics)
		Me.Controls.Add(_chkPrinter_8)
		Me.Controls.Add(chkPrinterCut)
		Me.Controls.Add(_chkPrinter_7)
		Me.Controls.Add(_chkPrinter_6)
		Me.Controls.Add(_chkPrinter_5)
		Me.Controls.Add(_chkPrinter_4)
		Me.Controls.Add(_chkPrinter_3)
		Me.Controls.Add(_chkPrinter_2)
		Me.Controls.Add(_chkPrinter_1)
		Me.Controls.Add(_chkPrinter_0)
		Me.Controls.Add(cmdUndo)
		Me.Controls.Add(cmdExit)
		Me.Controls.Add(txtTillRight)
		Me.Controls.Add(txtTillLeft)
		Me.Controls.Add(txtTillSize)
		Me.Controls.Add(txtTillFont)
		Me.Controls.Add(cmbA4Printer)
		Me.Controls.Add(cmbReceiptPrinter)
		Me.Controls.Add(cmbDisplayPort)
		Me.Controls.Add(cmbTillType)
		Me.Controls.Add(txtTillChar)
		Me.Controls.Add(cmdLocate)
		Me.Controls.Add(txtServer)
		Me.Controls.Add(_Shape1_9)
		Me.Controls.Add(_lblHead_9)
		Me.Controls.Add(_Shape1_8)
		Me.Controls.Add(_lblHead_8)
		Me.Controls.Add(_Shape1_7)
		Me.Controls.Add(_lblHead_7)
		Me.Controls.Add(lblServer)
		Me.Controls.Add(_lblHead_6)
		Me.Controls.Add(_lbl_10)
		Me.Controls.Add(_lbl_11)
		Me.Controls.Add(_lbl_12)
		Me.Controls.Add(_lbl_13)
		Me.Controls.Add(_lbl_14)
		Me.Controls.Add(_Shape1_5)
		Me.Controls.Add(_lblHead_5)
		Me.Controls.Add(_lblHead_1)
		Me.Controls.Add(_lblHead_0)
		Me.Controls.Add(_lbl_9)
		Me.Controls.Add(_lbl_8)
		Me.Controls.Add(_lbl_7)
		Me.Controls.Add(_lbl_6)
		Me.Controls.Add(_lbl_5)
		Me.Controls.Add(_lbl_4)
		Me.Controls.Add(_lbl_3)
		Me.Controls.Add(_lbl_2)
		Me.Controls.Add(_lbl_1)
		Me.Controls.Add(_lbl_0)
		Me.Controls.Add(_Shape1_0)
		Me.Controls.Add(_Shape1_1)
		Me.Controls.Add(_lblHead_2)
		Me.Controls.Add(_Shape1_2)
		Me.Controls.Add(_Shape1_3)
		Me.Controls.Add(_lblHead_3)
		Me.Controls.Add(_Shape1_4)
		Me.Controls.Add(_lblHead_4)
		Me.Controls.Add(_Shape1_6)
		Shape1.SetIndex(_Shape1_9, CType(9, Short))
		Shape1.SetIndex(_Shape1_8, CType(8, Short))
		Shape1.SetIndex(_Shape1_7, CType(7, Short))
		Shape1.SetIndex(_Shape1_5, CType(5, Short))
		Shape1.SetIndex(_Shape1_0, CType(0, Short))
		Shape1.SetIndex(_Shape1_1, CType(1, Short))
		Shape1.SetIndex(_Shape1_2, CType(2, Short))
		Shape1.SetIndex(_Shape1_3, CType(3, Short))
		Shape1.SetIndex(_Shape1_4, CType(4, Short))
		Shape1.SetIndex(_Shape1_6, CType(6, Short))
		chkPrinter.SetIndex(_chkPrinter_8, CType(8, Short))
		chkPrinter.SetIndex(_chkPrinter_7, CType(7, Short))
		chkPrinter.SetIndex(_chkPrinter_6, CType(6, Short))
		chkPrinter.SetIndex(_chkPrinter_5, CType(5, Short))
		chkPrinter.SetIndex(_chkPrinter_4, CType(4, Short))
		chkPrinter.SetIndex(_chkPrinter_3, CType(3, Short))
		chkPrinter.SetIndex(_chkPrinter_2, CType(2, Short))
		chkPrinter.SetIndex(_chkPrinter_1, CType(1, Short))
		chkPrinter.SetIndex(_chkPrinter_0, CType(0, Short))
		lbl.SetIndex(_lbl_10, CType(10, Short))
		lbl.SetIndex(_lbl_11, CType(11, Short))
		lbl.SetIndex(_lbl_12, CType(12, Short))
		lbl.SetIndex(_lbl_13, CType(13, Short))
		lbl.SetIndex(_lbl_14, CType(14, Short))
		lbl.SetIndex(_lbl_9, CType(9, Short))
		lbl.SetIndex(_lbl_8, CType(8, Short))
		lbl.SetIndex(_lbl_7, CType(7, Short))
		lbl.SetIndex(_lbl_6, CType(6, Short))
		lbl.SetIndex(_lbl_5, CType(5, Short))
		lbl.SetIndex(_lbl_4, CType(4, Short))
		lbl.SetIndex(_lbl_3, CType(3, Short))
		lbl.SetIndex(_lbl_2, CType(2, Short))
		lbl.SetIndex(_lbl_1, CType(1, Short))
		lbl.SetIndex(_lbl_0, CType(0, Short))
		lblHead.SetIndex(_lblHead_9, CType(9, Short))
		lblHead.SetIndex(_lblHead_8, CType(8, Short))
		lblHead.SetIndex(_lblHead_7, CType(7, Short))
		lblHead.SetIndex(_lblHead_6, CType(6, Short))
		lblHead.SetIndex(_lblHead_5, CType(5, Short))
		lblHead.SetIndex(_lblHead_1, CType(1, Short))
		lblHead.SetIndex(_lblHead_0, CType(0, Short))
		lblHead.SetIndex(_lblHead_2, CType(2, Short))
		lblHead.SetIndex(_lblHead_3, CType(3, Short))
		lblHead.SetIndex(_lblHead_4, CType(4, Short))
		CType(Me.lblHead, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lbl, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.chkPrinter, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Shape1, System.ComponentModel.ISupportInitialize).EndInit()
	End Sub
#End Region 
End Class
