<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetupDB
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Public WithEvents _chkPrinter_3 As System.Windows.Forms.CheckBox
	Public WithEvents _chkPrinter_2 As System.Windows.Forms.CheckBox
	Public WithEvents _chkPrinter_1 As System.Windows.Forms.CheckBox
	Public WithEvents txtServer As System.Windows.Forms.TextBox
	Public WithEvents cmdLocate As System.Windows.Forms.Button
	Public WithEvents cmbReceiptPrinter As System.Windows.Forms.ComboBox
	Public WithEvents cmbA4Printer As System.Windows.Forms.ComboBox
	Public WithEvents txtTillFont As System.Windows.Forms.TextBox
	Public WithEvents txtTillSize As System.Windows.Forms.TextBox
	Public WithEvents txtTillLeft As System.Windows.Forms.TextBox
	Public WithEvents txtTillRight As System.Windows.Forms.TextBox
	Public WithEvents _chkPrinter_0 As System.Windows.Forms.CheckBox
	Public WithEvents _chkPrinter_4 As System.Windows.Forms.CheckBox
	Public WithEvents _chkPrinter_5 As System.Windows.Forms.CheckBox
	Public WithEvents _chkPrinter_6 As System.Windows.Forms.CheckBox
	Public WithEvents _chkPrinter_7 As System.Windows.Forms.CheckBox
	Public WithEvents chkPrinterCut As System.Windows.Forms.CheckBox
	Public WithEvents _chkPrinter_8 As System.Windows.Forms.CheckBox
	Public WithEvents chkPOSPrinterGraphics As System.Windows.Forms.CheckBox
	Public WithEvents chkBackup As System.Windows.Forms.CheckBox
	Public WithEvents cmdEdit As System.Windows.Forms.Button
	Public WithEvents chkPOSPrinterLogo As System.Windows.Forms.CheckBox
	Public WithEvents chkGST As System.Windows.Forms.CheckBox
	Public WithEvents chkSounds As System.Windows.Forms.CheckBox
	Public WithEvents _data_0 As System.Windows.Forms.TextBox
	Public WithEvents _lblHead_2 As System.Windows.Forms.Label
	Public WithEvents _Shape1_1 As System.Windows.Forms.Label
	Public WithEvents _lbl_0 As System.Windows.Forms.Label
	Public WithEvents _lbl_1 As System.Windows.Forms.Label
	Public WithEvents _lbl_2 As System.Windows.Forms.Label
	Public WithEvents _lbl_3 As System.Windows.Forms.Label
	Public WithEvents _lbl_4 As System.Windows.Forms.Label
	Public WithEvents _lbl_5 As System.Windows.Forms.Label
	Public WithEvents _lbl_8 As System.Windows.Forms.Label
	Public WithEvents _lblHead_1 As System.Windows.Forms.Label
	Public WithEvents _lblHead_5 As System.Windows.Forms.Label
	Public WithEvents _Shape1_5 As System.Windows.Forms.Label
	Public WithEvents lblServer As System.Windows.Forms.Label
	Public WithEvents _Shape1_0 As System.Windows.Forms.Label
	Public WithEvents _Shape1_3 As System.Windows.Forms.Label
	Public WithEvents _Shape1_4 As System.Windows.Forms.Label
	Public WithEvents _Shape1_6 As System.Windows.Forms.Label
	Public WithEvents Shape1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents chkPrinter As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents data As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Friend WithEvents BtnExit As System.Windows.Forms.Button
	Friend WithEvents BtnUpdate As System.Windows.Forms.Button
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents chkAutomaticallyApplySingleRateforAll As System.Windows.Forms.CheckBox
	Public WithEvents chkMultipleCheckinforaGuest As System.Windows.Forms.CheckBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Button1 As System.Windows.Forms.Button
	Public WithEvents txtbackup As System.Windows.Forms.TextBox
	Public WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	Public WithEvents lblHead As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SetupDB))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._chkPrinter_3 = New System.Windows.Forms.CheckBox
        Me._chkPrinter_2 = New System.Windows.Forms.CheckBox
        Me._chkPrinter_1 = New System.Windows.Forms.CheckBox
        Me.txtServer = New System.Windows.Forms.TextBox
        Me.cmdLocate = New System.Windows.Forms.Button
        Me.cmbReceiptPrinter = New System.Windows.Forms.ComboBox
        Me.cmbA4Printer = New System.Windows.Forms.ComboBox
        Me.txtTillFont = New System.Windows.Forms.TextBox
        Me.txtTillSize = New System.Windows.Forms.TextBox
        Me.txtTillLeft = New System.Windows.Forms.TextBox
        Me.txtTillRight = New System.Windows.Forms.TextBox
        Me._chkPrinter_0 = New System.Windows.Forms.CheckBox
        Me._chkPrinter_4 = New System.Windows.Forms.CheckBox
        Me._chkPrinter_5 = New System.Windows.Forms.CheckBox
        Me._chkPrinter_6 = New System.Windows.Forms.CheckBox
        Me._chkPrinter_7 = New System.Windows.Forms.CheckBox
        Me.chkPrinterCut = New System.Windows.Forms.CheckBox
        Me._chkPrinter_8 = New System.Windows.Forms.CheckBox
        Me.chkPOSPrinterGraphics = New System.Windows.Forms.CheckBox
        Me.chkBackup = New System.Windows.Forms.CheckBox
        Me.cmdEdit = New System.Windows.Forms.Button
        Me.chkPOSPrinterLogo = New System.Windows.Forms.CheckBox
        Me.chkGST = New System.Windows.Forms.CheckBox
        Me.chkSounds = New System.Windows.Forms.CheckBox
        Me._data_0 = New System.Windows.Forms.TextBox
        Me._lblHead_2 = New System.Windows.Forms.Label
        Me._Shape1_1 = New System.Windows.Forms.Label
        Me._lbl_0 = New System.Windows.Forms.Label
        Me._lbl_1 = New System.Windows.Forms.Label
        Me._lbl_2 = New System.Windows.Forms.Label
        Me._lbl_3 = New System.Windows.Forms.Label
        Me._lbl_4 = New System.Windows.Forms.Label
        Me._lbl_5 = New System.Windows.Forms.Label
        Me._lbl_8 = New System.Windows.Forms.Label
        Me._lblHead_1 = New System.Windows.Forms.Label
        Me._lblHead_5 = New System.Windows.Forms.Label
        Me._Shape1_5 = New System.Windows.Forms.Label
        Me.lblServer = New System.Windows.Forms.Label
        Me._Shape1_0 = New System.Windows.Forms.Label
        Me._Shape1_3 = New System.Windows.Forms.Label
        Me._Shape1_4 = New System.Windows.Forms.Label
        Me._Shape1_6 = New System.Windows.Forms.Label
        Me.Shape1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.chkPrinter = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.data = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblHead = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.BtnExit = New System.Windows.Forms.Button
        Me.BtnUpdate = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkAutomaticallyApplySingleRateforAll = New System.Windows.Forms.CheckBox
        Me.chkMultipleCheckinforaGuest = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.txtbackup = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        CType(Me.Shape1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPrinter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.data, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHead, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_chkPrinter_3
        '
        Me._chkPrinter_3.BackColor = System.Drawing.SystemColors.Control
        Me._chkPrinter_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkPrinter_3.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkPrinter_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrinter.SetIndex(Me._chkPrinter_3, CType(3, Short))
        Me._chkPrinter_3.Location = New System.Drawing.Point(413, 201)
        Me._chkPrinter_3.Name = "_chkPrinter_3"
        Me._chkPrinter_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkPrinter_3.Size = New System.Drawing.Size(194, 17)
        Me._chkPrinter_3.TabIndex = 40
        Me._chkPrinter_3.Text = "Deposits"
        Me._chkPrinter_3.UseVisualStyleBackColor = False
        '
        '_chkPrinter_2
        '
        Me._chkPrinter_2.BackColor = System.Drawing.SystemColors.Control
        Me._chkPrinter_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkPrinter_2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkPrinter_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrinter.SetIndex(Me._chkPrinter_2, CType(2, Short))
        Me._chkPrinter_2.Location = New System.Drawing.Point(413, 177)
        Me._chkPrinter_2.Name = "_chkPrinter_2"
        Me._chkPrinter_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkPrinter_2.Size = New System.Drawing.Size(194, 17)
        Me._chkPrinter_2.TabIndex = 39
        Me._chkPrinter_2.Text = "Payouts"
        Me._chkPrinter_2.UseVisualStyleBackColor = False
        '
        '_chkPrinter_1
        '
        Me._chkPrinter_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkPrinter_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkPrinter_1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkPrinter_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrinter.SetIndex(Me._chkPrinter_1, CType(1, Short))
        Me._chkPrinter_1.Location = New System.Drawing.Point(413, 153)
        Me._chkPrinter_1.Name = "_chkPrinter_1"
        Me._chkPrinter_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkPrinter_1.Size = New System.Drawing.Size(194, 17)
        Me._chkPrinter_1.TabIndex = 38
        Me._chkPrinter_1.Text = "Cashup Declarations"
        Me._chkPrinter_1.UseVisualStyleBackColor = False
        '
        'txtServer
        '
        Me.txtServer.AcceptsReturn = True
        Me.txtServer.BackColor = System.Drawing.SystemColors.Window
        Me.txtServer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtServer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtServer.Location = New System.Drawing.Point(170, 613)
        Me.txtServer.MaxLength = 0
        Me.txtServer.Name = "txtServer"
        Me.txtServer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtServer.Size = New System.Drawing.Size(238, 20)
        Me.txtServer.TabIndex = 25
        Me.txtServer.Visible = False
        '
        'cmdLocate
        '
        Me.cmdLocate.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLocate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLocate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLocate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLocate.Location = New System.Drawing.Point(348, 634)
        Me.cmdLocate.Name = "cmdLocate"
        Me.cmdLocate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLocate.Size = New System.Drawing.Size(60, 25)
        Me.cmdLocate.TabIndex = 24
        Me.cmdLocate.Text = "Locate ..."
        Me.cmdLocate.UseVisualStyleBackColor = False
        '
        'cmbReceiptPrinter
        '
        Me.cmbReceiptPrinter.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbReceiptPrinter.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbReceiptPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReceiptPrinter.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbReceiptPrinter.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbReceiptPrinter.Location = New System.Drawing.Point(112, 117)
        Me.cmbReceiptPrinter.Name = "cmbReceiptPrinter"
        Me.cmbReceiptPrinter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbReceiptPrinter.Size = New System.Drawing.Size(262, 25)
        Me.cmbReceiptPrinter.TabIndex = 23
        '
        'cmbA4Printer
        '
        Me.cmbA4Printer.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmbA4Printer.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbA4Printer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbA4Printer.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbA4Printer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbA4Printer.Location = New System.Drawing.Point(120, 424)
        Me.cmbA4Printer.Name = "cmbA4Printer"
        Me.cmbA4Printer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbA4Printer.Size = New System.Drawing.Size(262, 25)
        Me.cmbA4Printer.TabIndex = 22
        '
        'txtTillFont
        '
        Me.txtTillFont.AcceptsReturn = True
        Me.txtTillFont.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTillFont.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTillFont.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTillFont.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTillFont.Location = New System.Drawing.Point(114, 149)
        Me.txtTillFont.MaxLength = 0
        Me.txtTillFont.Name = "txtTillFont"
        Me.txtTillFont.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTillFont.Size = New System.Drawing.Size(91, 22)
        Me.txtTillFont.TabIndex = 21
        Me.txtTillFont.Text = "txtTillFont"
        '
        'txtTillSize
        '
        Me.txtTillSize.AcceptsReturn = True
        Me.txtTillSize.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTillSize.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTillSize.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTillSize.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTillSize.Location = New System.Drawing.Point(277, 149)
        Me.txtTillSize.MaxLength = 0
        Me.txtTillSize.Name = "txtTillSize"
        Me.txtTillSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTillSize.Size = New System.Drawing.Size(46, 22)
        Me.txtTillSize.TabIndex = 20
        Me.txtTillSize.Text = "txtTillSize"
        Me.txtTillSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTillLeft
        '
        Me.txtTillLeft.AcceptsReturn = True
        Me.txtTillLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTillLeft.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTillLeft.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTillLeft.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTillLeft.Location = New System.Drawing.Point(114, 170)
        Me.txtTillLeft.MaxLength = 0
        Me.txtTillLeft.Name = "txtTillLeft"
        Me.txtTillLeft.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTillLeft.Size = New System.Drawing.Size(46, 22)
        Me.txtTillLeft.TabIndex = 19
        Me.txtTillLeft.Text = "txtTillLeft"
        Me.txtTillLeft.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTillRight
        '
        Me.txtTillRight.AcceptsReturn = True
        Me.txtTillRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTillRight.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTillRight.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTillRight.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTillRight.Location = New System.Drawing.Point(277, 170)
        Me.txtTillRight.MaxLength = 0
        Me.txtTillRight.Name = "txtTillRight"
        Me.txtTillRight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTillRight.Size = New System.Drawing.Size(46, 22)
        Me.txtTillRight.TabIndex = 18
        Me.txtTillRight.Text = "txtTillRight"
        Me.txtTillRight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_chkPrinter_0
        '
        Me._chkPrinter_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkPrinter_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkPrinter_0.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkPrinter_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrinter.SetIndex(Me._chkPrinter_0, CType(0, Short))
        Me._chkPrinter_0.Location = New System.Drawing.Point(413, 131)
        Me._chkPrinter_0.Name = "_chkPrinter_0"
        Me._chkPrinter_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkPrinter_0.Size = New System.Drawing.Size(194, 17)
        Me._chkPrinter_0.TabIndex = 17
        Me._chkPrinter_0.Text = "Checkout Receipt"
        Me._chkPrinter_0.UseVisualStyleBackColor = False
        '
        '_chkPrinter_4
        '
        Me._chkPrinter_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._chkPrinter_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkPrinter_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkPrinter_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrinter.SetIndex(Me._chkPrinter_4, CType(4, Short))
        Me._chkPrinter_4.Location = New System.Drawing.Point(445, 552)
        Me._chkPrinter_4.Name = "_chkPrinter_4"
        Me._chkPrinter_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkPrinter_4.Size = New System.Drawing.Size(226, 13)
        Me._chkPrinter_4.TabIndex = 16
        Me._chkPrinter_4.Text = "Quotes"
        Me._chkPrinter_4.UseVisualStyleBackColor = False
        '
        '_chkPrinter_5
        '
        Me._chkPrinter_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._chkPrinter_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkPrinter_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkPrinter_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrinter.SetIndex(Me._chkPrinter_5, CType(5, Short))
        Me._chkPrinter_5.Location = New System.Drawing.Point(445, 570)
        Me._chkPrinter_5.Name = "_chkPrinter_5"
        Me._chkPrinter_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkPrinter_5.Size = New System.Drawing.Size(226, 13)
        Me._chkPrinter_5.TabIndex = 15
        Me._chkPrinter_5.Text = "Consignment Sales"
        Me._chkPrinter_5.UseVisualStyleBackColor = False
        '
        '_chkPrinter_6
        '
        Me._chkPrinter_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._chkPrinter_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkPrinter_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkPrinter_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrinter.SetIndex(Me._chkPrinter_6, CType(6, Short))
        Me._chkPrinter_6.Location = New System.Drawing.Point(445, 591)
        Me._chkPrinter_6.Name = "_chkPrinter_6"
        Me._chkPrinter_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkPrinter_6.Size = New System.Drawing.Size(226, 13)
        Me._chkPrinter_6.TabIndex = 14
        Me._chkPrinter_6.Text = "Payouts"
        Me._chkPrinter_6.UseVisualStyleBackColor = False
        '
        '_chkPrinter_7
        '
        Me._chkPrinter_7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._chkPrinter_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkPrinter_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkPrinter_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrinter.SetIndex(Me._chkPrinter_7, CType(7, Short))
        Me._chkPrinter_7.Location = New System.Drawing.Point(445, 607)
        Me._chkPrinter_7.Name = "_chkPrinter_7"
        Me._chkPrinter_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkPrinter_7.Size = New System.Drawing.Size(226, 13)
        Me._chkPrinter_7.TabIndex = 13
        Me._chkPrinter_7.Text = "Cashup Declarations"
        Me._chkPrinter_7.UseVisualStyleBackColor = False
        '
        'chkPrinterCut
        '
        Me.chkPrinterCut.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkPrinterCut.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPrinterCut.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrinterCut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrinterCut.Location = New System.Drawing.Point(24, 544)
        Me.chkPrinterCut.Name = "chkPrinterCut"
        Me.chkPrinterCut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPrinterCut.Size = New System.Drawing.Size(217, 13)
        Me.chkPrinterCut.TabIndex = 12
        Me.chkPrinterCut.Text = "Printer has a Guillotine"
        Me.chkPrinterCut.UseVisualStyleBackColor = False
        '
        '_chkPrinter_8
        '
        Me._chkPrinter_8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._chkPrinter_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkPrinter_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkPrinter_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrinter.SetIndex(Me._chkPrinter_8, CType(8, Short))
        Me._chkPrinter_8.Location = New System.Drawing.Point(445, 623)
        Me._chkPrinter_8.Name = "_chkPrinter_8"
        Me._chkPrinter_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkPrinter_8.Size = New System.Drawing.Size(226, 13)
        Me._chkPrinter_8.TabIndex = 11
        Me._chkPrinter_8.Text = "Deposit Credits"
        Me._chkPrinter_8.UseVisualStyleBackColor = False
        '
        'chkPOSPrinterGraphics
        '
        Me.chkPOSPrinterGraphics.BackColor = System.Drawing.SystemColors.Control
        Me.chkPOSPrinterGraphics.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPOSPrinterGraphics.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPOSPrinterGraphics.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPOSPrinterGraphics.Location = New System.Drawing.Point(112, 202)
        Me.chkPOSPrinterGraphics.Name = "chkPOSPrinterGraphics"
        Me.chkPOSPrinterGraphics.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPOSPrinterGraphics.Size = New System.Drawing.Size(121, 20)
        Me.chkPOSPrinterGraphics.TabIndex = 10
        Me.chkPOSPrinterGraphics.Text = "Print Graphics"
        Me.chkPOSPrinterGraphics.UseVisualStyleBackColor = False
        '
        'chkBackup
        '
        Me.chkBackup.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkBackup.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBackup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBackup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBackup.Location = New System.Drawing.Point(107, 640)
        Me.chkBackup.Name = "chkBackup"
        Me.chkBackup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBackup.Size = New System.Drawing.Size(148, 13)
        Me.chkBackup.TabIndex = 9
        Me.chkBackup.Text = "Backup Database remotely"
        Me.chkBackup.UseVisualStyleBackColor = False
        '
        'cmdEdit
        '
        Me.cmdEdit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEdit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEdit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEdit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEdit.Location = New System.Drawing.Point(280, 634)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEdit.Size = New System.Drawing.Size(60, 25)
        Me.cmdEdit.TabIndex = 8
        Me.cmdEdit.Text = "Manual"
        Me.cmdEdit.UseVisualStyleBackColor = False
        '
        'chkPOSPrinterLogo
        '
        Me.chkPOSPrinterLogo.BackColor = System.Drawing.SystemColors.Control
        Me.chkPOSPrinterLogo.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPOSPrinterLogo.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPOSPrinterLogo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPOSPrinterLogo.Location = New System.Drawing.Point(272, 202)
        Me.chkPOSPrinterLogo.Name = "chkPOSPrinterLogo"
        Me.chkPOSPrinterLogo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPOSPrinterLogo.Size = New System.Drawing.Size(97, 22)
        Me.chkPOSPrinterLogo.TabIndex = 7
        Me.chkPOSPrinterLogo.Text = "Print Logo"
        Me.chkPOSPrinterLogo.UseVisualStyleBackColor = False
        '
        'chkGST
        '
        Me.chkGST.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkGST.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkGST.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGST.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGST.Location = New System.Drawing.Point(24, 567)
        Me.chkGST.Name = "chkGST"
        Me.chkGST.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkGST.Size = New System.Drawing.Size(193, 13)
        Me.chkGST.TabIndex = 6
        Me.chkGST.Text = "Print slip with Tax / GST Exclusive"
        Me.chkGST.UseVisualStyleBackColor = False
        '
        'chkSounds
        '
        Me.chkSounds.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.chkSounds.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSounds.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSounds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSounds.Location = New System.Drawing.Point(280, 567)
        Me.chkSounds.Name = "chkSounds"
        Me.chkSounds.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSounds.Size = New System.Drawing.Size(121, 13)
        Me.chkSounds.TabIndex = 5
        Me.chkSounds.Text = "Don't Play Sounds"
        Me.chkSounds.UseVisualStyleBackColor = False
        '
        '_data_0
        '
        Me._data_0.AcceptsReturn = True
        Me._data_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._data_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._data_0.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._data_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.data.SetIndex(Me._data_0, CType(0, Short))
        Me._data_0.Location = New System.Drawing.Point(16, 656)
        Me._data_0.MaxLength = 0
        Me._data_0.Name = "_data_0"
        Me._data_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._data_0.Size = New System.Drawing.Size(65, 22)
        Me._data_0.TabIndex = 1
        Me._data_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_lblHead_2
        '
        Me._lblHead_2.AutoSize = True
        Me._lblHead_2.BackColor = System.Drawing.Color.Transparent
        Me._lblHead_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblHead_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._lblHead_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHead.SetIndex(Me._lblHead_2, CType(2, Short))
        Me._lblHead_2.Location = New System.Drawing.Point(8, 83)
        Me._lblHead_2.Name = "_lblHead_2"
        Me._lblHead_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblHead_2.Size = New System.Drawing.Size(194, 14)
        Me._lblHead_2.TabIndex = 37
        Me._lblHead_2.Text = "&2. POS Receipt Printer Parameters"
        '
        '_Shape1_1
        '
        Me._Shape1_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Shape1_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape1.SetIndex(Me._Shape1_1, CType(1, Short))
        Me._Shape1_1.Location = New System.Drawing.Point(17, 607)
        Me._Shape1_1.Name = "_Shape1_1"
        Me._Shape1_1.Size = New System.Drawing.Size(397, 58)
        Me._Shape1_1.TabIndex = 43
        '
        '_lbl_0
        '
        Me._lbl_0.BackColor = System.Drawing.Color.Transparent
        Me._lbl_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_0, CType(0, Short))
        Me._lbl_0.Location = New System.Drawing.Point(8, 613)
        Me._lbl_0.Name = "_lbl_0"
        Me._lbl_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_0.Size = New System.Drawing.Size(158, 13)
        Me._lbl_0.TabIndex = 36
        Me._lbl_0.Text = "Server Path:"
        Me._lbl_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lbl_1
        '
        Me._lbl_1.AutoSize = True
        Me._lbl_1.BackColor = System.Drawing.Color.Transparent
        Me._lbl_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_1, CType(1, Short))
        Me._lbl_1.Location = New System.Drawing.Point(20, 120)
        Me._lbl_1.Name = "_lbl_1"
        Me._lbl_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_1.Size = New System.Drawing.Size(88, 17)
        Me._lbl_1.TabIndex = 35
        Me._lbl_1.Text = "Printer Name:"
        Me._lbl_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lbl_2
        '
        Me._lbl_2.AutoSize = True
        Me._lbl_2.BackColor = System.Drawing.Color.Transparent
        Me._lbl_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_2, CType(2, Short))
        Me._lbl_2.Location = New System.Drawing.Point(34, 152)
        Me._lbl_2.Name = "_lbl_2"
        Me._lbl_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_2.Size = New System.Drawing.Size(76, 17)
        Me._lbl_2.TabIndex = 34
        Me._lbl_2.Text = "Font Name:"
        Me._lbl_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lbl_3
        '
        Me._lbl_3.AutoSize = True
        Me._lbl_3.BackColor = System.Drawing.Color.Transparent
        Me._lbl_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_3.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_3, CType(3, Short))
        Me._lbl_3.Location = New System.Drawing.Point(239, 152)
        Me._lbl_3.Name = "_lbl_3"
        Me._lbl_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_3.Size = New System.Drawing.Size(34, 17)
        Me._lbl_3.TabIndex = 33
        Me._lbl_3.Text = "Size:"
        Me._lbl_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lbl_4
        '
        Me._lbl_4.AutoSize = True
        Me._lbl_4.BackColor = System.Drawing.Color.Transparent
        Me._lbl_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_4.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_4, CType(4, Short))
        Me._lbl_4.Location = New System.Drawing.Point(32, 173)
        Me._lbl_4.Name = "_lbl_4"
        Me._lbl_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_4.Size = New System.Drawing.Size(78, 17)
        Me._lbl_4.TabIndex = 32
        Me._lbl_4.Text = "Left Margin:"
        Me._lbl_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lbl_5
        '
        Me._lbl_5.AutoSize = True
        Me._lbl_5.BackColor = System.Drawing.Color.Transparent
        Me._lbl_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_5.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_5, CType(5, Short))
        Me._lbl_5.Location = New System.Drawing.Point(191, 173)
        Me._lbl_5.Name = "_lbl_5"
        Me._lbl_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_5.Size = New System.Drawing.Size(85, 17)
        Me._lbl_5.TabIndex = 31
        Me._lbl_5.Text = "Right Margin:"
        Me._lbl_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lbl_8
        '
        Me._lbl_8.BackColor = System.Drawing.Color.Transparent
        Me._lbl_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_8.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_8, CType(8, Short))
        Me._lbl_8.Location = New System.Drawing.Point(-16, 424)
        Me._lbl_8.Name = "_lbl_8"
        Me._lbl_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_8.Size = New System.Drawing.Size(126, 13)
        Me._lbl_8.TabIndex = 30
        Me._lbl_8.Text = "Printer Name:"
        Me._lbl_8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblHead_1
        '
        Me._lblHead_1.AutoSize = True
        Me._lblHead_1.BackColor = System.Drawing.Color.Transparent
        Me._lblHead_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblHead_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._lblHead_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHead.SetIndex(Me._lblHead_1, CType(1, Short))
        Me._lblHead_1.Location = New System.Drawing.Point(16, 348)
        Me._lblHead_1.Name = "_lblHead_1"
        Me._lblHead_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblHead_1.Size = New System.Drawing.Size(167, 14)
        Me._lblHead_1.TabIndex = 28
        Me._lblHead_1.Text = "&2. POS A4 Printer Parameters"
        Me._lblHead_1.Visible = False
        '
        '_lblHead_5
        '
        Me._lblHead_5.BackColor = System.Drawing.Color.Transparent
        Me._lblHead_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblHead_5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me._lblHead_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHead.SetIndex(Me._lblHead_5, CType(5, Short))
        Me._lblHead_5.Location = New System.Drawing.Point(400, 83)
        Me._lblHead_5.Name = "_lblHead_5"
        Me._lblHead_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblHead_5.Size = New System.Drawing.Size(233, 31)
        Me._lblHead_5.TabIndex = 27
        Me._lblHead_5.Text = "&3. The ticked items will be printed to the Receipt printer"
        '
        '_Shape1_5
        '
        Me._Shape1_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Shape1_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape1.SetIndex(Me._Shape1_5, CType(5, Short))
        Me._Shape1_5.Location = New System.Drawing.Point(433, 474)
        Me._Shape1_5.Name = "_Shape1_5"
        Me._Shape1_5.Size = New System.Drawing.Size(247, 166)
        Me._Shape1_5.TabIndex = 44
        '
        'lblServer
        '
        Me.lblServer.BackColor = System.Drawing.SystemColors.Control
        Me.lblServer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblServer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblServer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblServer.Location = New System.Drawing.Point(170, 613)
        Me.lblServer.Name = "lblServer"
        Me.lblServer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblServer.Size = New System.Drawing.Size(238, 17)
        Me.lblServer.TabIndex = 26
        Me.lblServer.Text = "C:\liquidServer\"
        '
        '_Shape1_0
        '
        Me._Shape1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Shape1_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape1.SetIndex(Me._Shape1_0, CType(0, Short))
        Me._Shape1_0.Location = New System.Drawing.Point(16, 337)
        Me._Shape1_0.Name = "_Shape1_0"
        Me._Shape1_0.Size = New System.Drawing.Size(377, 57)
        Me._Shape1_0.TabIndex = 45
        Me._Shape1_0.Visible = False
        '
        '_Shape1_3
        '
        Me._Shape1_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Shape1_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape1.SetIndex(Me._Shape1_3, CType(3, Short))
        Me._Shape1_3.Location = New System.Drawing.Point(17, 475)
        Me._Shape1_3.Name = "_Shape1_3"
        Me._Shape1_3.Size = New System.Drawing.Size(397, 113)
        Me._Shape1_3.TabIndex = 47
        '
        '_Shape1_4
        '
        Me._Shape1_4.BackColor = System.Drawing.SystemColors.Control
        Me._Shape1_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape1.SetIndex(Me._Shape1_4, CType(4, Short))
        Me._Shape1_4.Location = New System.Drawing.Point(8, 102)
        Me._Shape1_4.Name = "_Shape1_4"
        Me._Shape1_4.Size = New System.Drawing.Size(377, 129)
        Me._Shape1_4.TabIndex = 48
        '
        '_Shape1_6
        '
        Me._Shape1_6.BackColor = System.Drawing.SystemColors.Control
        Me._Shape1_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape1.SetIndex(Me._Shape1_6, CType(6, Short))
        Me._Shape1_6.Location = New System.Drawing.Point(400, 123)
        Me._Shape1_6.Name = "_Shape1_6"
        Me._Shape1_6.Size = New System.Drawing.Size(241, 108)
        Me._Shape1_6.TabIndex = 49
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.White
        Me.BtnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExit.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExit.Location = New System.Drawing.Point(486, 273)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(79, 40)
        Me.BtnExit.TabIndex = 51
        Me.BtnExit.Tag = "Cancel"
        Me.BtnExit.Text = "Undo"
        Me.BtnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'BtnUpdate
        '
        Me.BtnUpdate.BackColor = System.Drawing.Color.White
        Me.BtnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnUpdate.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUpdate.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnUpdate.Location = New System.Drawing.Point(569, 273)
        Me.BtnUpdate.Name = "BtnUpdate"
        Me.BtnUpdate.Size = New System.Drawing.Size(73, 40)
        Me.BtnUpdate.TabIndex = 50
        Me.BtnUpdate.Tag = "Update"
        Me.BtnUpdate.Text = "Exit"
        Me.BtnUpdate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnUpdate.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(8, 256)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(377, 57)
        Me.Label2.TabIndex = 53
        '
        'chkAutomaticallyApplySingleRateforAll
        '
        Me.chkAutomaticallyApplySingleRateforAll.BackColor = System.Drawing.SystemColors.Control
        Me.chkAutomaticallyApplySingleRateforAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAutomaticallyApplySingleRateforAll.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutomaticallyApplySingleRateforAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAutomaticallyApplySingleRateforAll.Location = New System.Drawing.Point(23, 262)
        Me.chkAutomaticallyApplySingleRateforAll.Name = "chkAutomaticallyApplySingleRateforAll"
        Me.chkAutomaticallyApplySingleRateforAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAutomaticallyApplySingleRateforAll.Size = New System.Drawing.Size(352, 20)
        Me.chkAutomaticallyApplySingleRateforAll.TabIndex = 54
        Me.chkAutomaticallyApplySingleRateforAll.Text = "Automatically Apply Single Rate for All"
        Me.chkAutomaticallyApplySingleRateforAll.UseVisualStyleBackColor = False
        '
        'chkMultipleCheckinforaGuest
        '
        Me.chkMultipleCheckinforaGuest.BackColor = System.Drawing.SystemColors.Control
        Me.chkMultipleCheckinforaGuest.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMultipleCheckinforaGuest.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMultipleCheckinforaGuest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMultipleCheckinforaGuest.Location = New System.Drawing.Point(23, 287)
        Me.chkMultipleCheckinforaGuest.Name = "chkMultipleCheckinforaGuest"
        Me.chkMultipleCheckinforaGuest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMultipleCheckinforaGuest.Size = New System.Drawing.Size(352, 20)
        Me.chkMultipleCheckinforaGuest.TabIndex = 55
        Me.chkMultipleCheckinforaGuest.Text = "Multiple Check in for a Guest"
        Me.chkMultipleCheckinforaGuest.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(9, 240)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(118, 14)
        Me.Label3.TabIndex = 56
        Me.Label3.Text = "4. Other Parameters"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(11, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(633, 40)
        Me.Label4.TabIndex = 57
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(5, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(148, 14)
        Me.Label5.TabIndex = 58
        Me.Label5.Text = "&1. Automatic backup path:"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(547, 32)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(87, 28)
        Me.Button1.TabIndex = 61
        Me.Button1.Tag = "Browse"
        Me.Button1.Text = "Locate"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = False
        '
        'txtbackup
        '
        Me.txtbackup.AcceptsReturn = True
        Me.txtbackup.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtbackup.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtbackup.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbackup.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtbackup.Location = New System.Drawing.Point(172, 36)
        Me.txtbackup.MaxLength = 0
        Me.txtbackup.Name = "txtbackup"
        Me.txtbackup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtbackup.Size = New System.Drawing.Size(344, 22)
        Me.txtbackup.TabIndex = 60
        Me.txtbackup.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(16, 36)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(150, 19)
        Me.Label6.TabIndex = 59
        Me.Label6.Text = "Database Backup Path :"
        '
        'SetupDB
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(654, 330)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.txtbackup)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.chkMultipleCheckinforaGuest)
        Me.Controls.Add(Me.chkAutomaticallyApplySingleRateforAll)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnUpdate)
        Me.Controls.Add(Me._chkPrinter_3)
        Me.Controls.Add(Me._chkPrinter_2)
        Me.Controls.Add(Me._chkPrinter_1)
        Me.Controls.Add(Me.txtServer)
        Me.Controls.Add(Me.cmdLocate)
        Me.Controls.Add(Me.cmbReceiptPrinter)
        Me.Controls.Add(Me.cmbA4Printer)
        Me.Controls.Add(Me.txtTillFont)
        Me.Controls.Add(Me.txtTillSize)
        Me.Controls.Add(Me.txtTillLeft)
        Me.Controls.Add(Me.txtTillRight)
        Me.Controls.Add(Me._chkPrinter_0)
        Me.Controls.Add(Me._chkPrinter_4)
        Me.Controls.Add(Me._chkPrinter_5)
        Me.Controls.Add(Me._chkPrinter_6)
        Me.Controls.Add(Me._chkPrinter_7)
        Me.Controls.Add(Me.chkPrinterCut)
        Me.Controls.Add(Me._chkPrinter_8)
        Me.Controls.Add(Me.chkPOSPrinterGraphics)
        Me.Controls.Add(Me.chkBackup)
        Me.Controls.Add(Me.cmdEdit)
        Me.Controls.Add(Me.chkPOSPrinterLogo)
        Me.Controls.Add(Me.chkGST)
        Me.Controls.Add(Me.chkSounds)
        Me.Controls.Add(Me._data_0)
        Me.Controls.Add(Me._lblHead_2)
        Me.Controls.Add(Me._Shape1_1)
        Me.Controls.Add(Me._lbl_0)
        Me.Controls.Add(Me._lbl_1)
        Me.Controls.Add(Me._lbl_2)
        Me.Controls.Add(Me._lbl_3)
        Me.Controls.Add(Me._lbl_4)
        Me.Controls.Add(Me._lbl_5)
        Me.Controls.Add(Me._lbl_8)
        Me.Controls.Add(Me._lblHead_1)
        Me.Controls.Add(Me._lblHead_5)
        Me.Controls.Add(Me._Shape1_5)
        Me.Controls.Add(Me.lblServer)
        Me.Controls.Add(Me._Shape1_0)
        Me.Controls.Add(Me._Shape1_3)
        Me.Controls.Add(Me._Shape1_4)
        Me.Controls.Add(Me._Shape1_6)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SetupDB"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "4LODGE - Configuration"
        CType(Me.Shape1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPrinter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.data, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHead, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
