Partial Class frmRoomData
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Public WithEvents cmdLoadRoomTypes As System.Windows.Forms.Button
	Public WithEvents cmdUnlink As System.Windows.Forms.Button
	Public WithEvents cmdLink As System.Windows.Forms.Button
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmbHKType As System.Windows.Forms.ComboBox
	Public WithEvents cmdOwner As System.Windows.Forms.Button
	Public WithEvents txtHKAmount As System.Windows.Forms.TextBox
	Public WithEvents cmdColor As System.Windows.Forms.Button
	Public WithEvents optFR As System.Windows.Forms.RadioButton
	Public WithEvents optGR As System.Windows.Forms.RadioButton
	Public WithEvents optPB As System.Windows.Forms.RadioButton
	Public WithEvents chkDisabled As System.Windows.Forms.CheckBox
	Public WithEvents Text2 As System.Windows.Forms.TextBox
	Public WithEvents Combo1 As System.Windows.Forms.ComboBox
	Public WithEvents _data_3 As System.Windows.Forms.TextBox
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents _data_2 As System.Windows.Forms.TextBox
	Public WithEvents _data_1 As System.Windows.Forms.TextBox
	Public WithEvents _data_0 As System.Windows.Forms.TextBox
	Public WithEvents CD As System.Windows.Forms.ColorDialog
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents Shape3 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents lblColor As System.Windows.Forms.Label
	Public WithEvents lblOwner As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents lblLink As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblDB As System.Windows.Forms.Label
	Public WithEvents lblDBLoc As System.Windows.Forms.Label
	Public WithEvents lblDB1 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1x As System.Windows.Forms.Label
	Public WithEvents Shape2 As System.Windows.Forms.Label
	Public WithEvents Shape1 As System.Windows.Forms.Label
	Friend WithEvents txtMaxAdult As System.Windows.Forms.NumericUpDown
	Friend WithEvents txtHKSheetDay As System.Windows.Forms.NumericUpDown
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents txtLocation As System.Windows.Forms.TextBox
	Public WithEvents data As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRoomData))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdLoadRoomTypes = New System.Windows.Forms.Button
		Me.cmbHKType = New System.Windows.Forms.ComboBox
		Me.cmdOwner = New System.Windows.Forms.Button
		Me.txtHKAmount = New System.Windows.Forms.TextBox
		Me.cmdColor = New System.Windows.Forms.Button
		Me.optFR = New System.Windows.Forms.RadioButton
		Me.optGR = New System.Windows.Forms.RadioButton
		Me.optPB = New System.Windows.Forms.RadioButton
		Me.chkDisabled = New System.Windows.Forms.CheckBox
		Me.Text2 = New System.Windows.Forms.TextBox
		Me.Combo1 = New System.Windows.Forms.ComboBox
		Me._data_3 = New System.Windows.Forms.TextBox
		Me.Text1 = New System.Windows.Forms.TextBox
		Me._data_2 = New System.Windows.Forms.TextBox
		Me._data_1 = New System.Windows.Forms.TextBox
		Me._data_0 = New System.Windows.Forms.TextBox
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label15 = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		Me.Shape3 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me.lblColor = New System.Windows.Forms.Label
		Me.lblOwner = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.lblLink = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.lblDB = New System.Windows.Forms.Label
		Me.lblDBLoc = New System.Windows.Forms.Label
		Me.lblDB1 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1x = New System.Windows.Forms.Label
		Me.Shape2 = New System.Windows.Forms.Label
		Me.Shape1 = New System.Windows.Forms.Label
		Me.data = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtMaxAdult = New System.Windows.Forms.NumericUpDown
		Me.txtHKSheetDay = New System.Windows.Forms.NumericUpDown
		Me.cmdUnlink = New System.Windows.Forms.Button
		Me.cmdLink = New System.Windows.Forms.Button
		Me.cmdClose = New System.Windows.Forms.Button
		Me.cmdExit = New System.Windows.Forms.Button
		Me.CD = New System.Windows.Forms.ColorDialog
		Me.Label13 = New System.Windows.Forms.Label
		Me.txtLocation = New System.Windows.Forms.TextBox
		CType(Me.data, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtMaxAdult, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtHKSheetDay, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmdLoadRoomTypes
		'
		Me.cmdLoadRoomTypes.BackColor = System.Drawing.SystemColors.Control
		Me.cmdLoadRoomTypes.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdLoadRoomTypes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdLoadRoomTypes.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdLoadRoomTypes.Location = New System.Drawing.Point(360, 64)
		Me.cmdLoadRoomTypes.Name = "cmdLoadRoomTypes"
		Me.cmdLoadRoomTypes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdLoadRoomTypes.Size = New System.Drawing.Size(33, 25)
		Me.cmdLoadRoomTypes.TabIndex = 47
		Me.cmdLoadRoomTypes.Text = "..."
		Me.cmdLoadRoomTypes.UseVisualStyleBackColor = False
		'
		'cmbHKType
		'
		Me.cmbHKType.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.cmbHKType.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbHKType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbHKType.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbHKType.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbHKType.Location = New System.Drawing.Point(245, 288)
		Me.cmbHKType.Name = "cmbHKType"
		Me.cmbHKType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbHKType.Size = New System.Drawing.Size(177, 25)
		Me.cmbHKType.TabIndex = 12
		'
		'cmdOwner
		'
		Me.cmdOwner.BackColor = System.Drawing.Color.White
		Me.cmdOwner.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOwner.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOwner.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOwner.Location = New System.Drawing.Point(336, 472)
		Me.cmdOwner.Name = "cmdOwner"
		Me.cmdOwner.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOwner.Size = New System.Drawing.Size(25, 25)
		Me.cmdOwner.TabIndex = 14
		Me.cmdOwner.Text = "..."
		Me.cmdOwner.UseVisualStyleBackColor = False
		Me.cmdOwner.Visible = False
		'
		'txtHKAmount
		'
		Me.txtHKAmount.AcceptsReturn = True
		Me.txtHKAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.txtHKAmount.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtHKAmount.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtHKAmount.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtHKAmount.Location = New System.Drawing.Point(245, 256)
		Me.txtHKAmount.MaxLength = 8
		Me.txtHKAmount.Name = "txtHKAmount"
		Me.txtHKAmount.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtHKAmount.Size = New System.Drawing.Size(84, 22)
		Me.txtHKAmount.TabIndex = 11
		Me.txtHKAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'cmdColor
		'
		Me.cmdColor.BackColor = System.Drawing.Color.White
		Me.cmdColor.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdColor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdColor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdColor.Location = New System.Drawing.Point(176, 128)
		Me.cmdColor.Name = "cmdColor"
		Me.cmdColor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdColor.Size = New System.Drawing.Size(25, 25)
		Me.cmdColor.TabIndex = 4
		Me.cmdColor.Text = "..."
		Me.cmdColor.UseVisualStyleBackColor = False
		'
		'optFR
		'
		Me.optFR.BackColor = System.Drawing.SystemColors.Control
		Me.optFR.Cursor = System.Windows.Forms.Cursors.Default
		Me.optFR.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optFR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optFR.Location = New System.Drawing.Point(224, 160)
		Me.optFR.Name = "optFR"
		Me.optFR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optFR.Size = New System.Drawing.Size(114, 29)
		Me.optFR.TabIndex = 6
		Me.optFR.TabStop = True
		Me.optFR.Text = "Function Room"
		Me.optFR.UseVisualStyleBackColor = False
		'
		'optGR
		'
		Me.optGR.BackColor = System.Drawing.SystemColors.Control
		Me.optGR.Checked = True
		Me.optGR.Cursor = System.Windows.Forms.Cursors.Default
		Me.optGR.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optGR.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optGR.Location = New System.Drawing.Point(120, 160)
		Me.optGR.Name = "optGR"
		Me.optGR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optGR.Size = New System.Drawing.Size(98, 29)
		Me.optGR.TabIndex = 5
		Me.optGR.TabStop = True
		Me.optGR.Text = "Guest Room"
		Me.optGR.UseVisualStyleBackColor = False
		'
		'optPB
		'
		Me.optPB.BackColor = System.Drawing.SystemColors.Control
		Me.optPB.Cursor = System.Windows.Forms.Cursors.Default
		Me.optPB.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optPB.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPB.Location = New System.Drawing.Point(340, 160)
		Me.optPB.Name = "optPB"
		Me.optPB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optPB.Size = New System.Drawing.Size(97, 29)
		Me.optPB.TabIndex = 7
		Me.optPB.TabStop = True
		Me.optPB.Text = "Parking Bay"
		Me.optPB.UseVisualStyleBackColor = False
		'
		'chkDisabled
		'
		Me.chkDisabled.BackColor = System.Drawing.SystemColors.Control
		Me.chkDisabled.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkDisabled.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkDisabled.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkDisabled.Location = New System.Drawing.Point(120, 192)
		Me.chkDisabled.Name = "chkDisabled"
		Me.chkDisabled.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkDisabled.Size = New System.Drawing.Size(16, 17)
		Me.chkDisabled.TabIndex = 8
		Me.chkDisabled.UseVisualStyleBackColor = False
		'
		'Text2
		'
		Me.Text2.AcceptsReturn = True
		Me.Text2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text2.Location = New System.Drawing.Point(564, 648)
		Me.Text2.MaxLength = 8
		Me.Text2.Name = "Text2"
		Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text2.Size = New System.Drawing.Size(241, 22)
		Me.Text2.TabIndex = 35
		Me.Text2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.Text2.Visible = False
		'
		'Combo1
		'
		Me.Combo1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Combo1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Combo1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Combo1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Combo1.Location = New System.Drawing.Point(120, 64)
		Me.Combo1.Name = "Combo1"
		Me.Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Combo1.Size = New System.Drawing.Size(241, 25)
		Me.Combo1.TabIndex = 1
		'
		'_data_3
		'
		Me._data_3.AcceptsReturn = True
		Me._data_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._data_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._data_3.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._data_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.data.SetIndex(Me._data_3, CType(3, Short))
		Me._data_3.Location = New System.Drawing.Point(56, 664)
		Me._data_3.MaxLength = 0
		Me._data_3.Name = "_data_3"
		Me._data_3.ReadOnly = True
		Me._data_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._data_3.Size = New System.Drawing.Size(49, 22)
		Me._data_3.TabIndex = 26
		Me._data_3.Text = "VACANT"
		Me._data_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Text1
		'
		Me.Text1.AcceptsReturn = True
		Me.Text1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text1.Location = New System.Drawing.Point(120, 32)
		Me.Text1.MaxLength = 8
		Me.Text1.Name = "Text1"
		Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text1.Size = New System.Drawing.Size(241, 22)
		Me.Text1.TabIndex = 0
		Me.Text1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'_data_2
		'
		Me._data_2.AcceptsReturn = True
		Me._data_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._data_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._data_2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._data_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.data.SetIndex(Me._data_2, CType(2, Short))
		Me._data_2.Location = New System.Drawing.Point(600, 696)
		Me._data_2.MaxLength = 0
		Me._data_2.Name = "_data_2"
		Me._data_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._data_2.Size = New System.Drawing.Size(241, 22)
		Me._data_2.TabIndex = 21
		Me._data_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'_data_1
		'
		Me._data_1.AcceptsReturn = True
		Me._data_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._data_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._data_1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._data_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.data.SetIndex(Me._data_1, CType(1, Short))
		Me._data_1.Location = New System.Drawing.Point(564, 611)
		Me._data_1.MaxLength = 0
		Me._data_1.Name = "_data_1"
		Me._data_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._data_1.Size = New System.Drawing.Size(241, 22)
		Me._data_1.TabIndex = 20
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
		Me._data_0.Location = New System.Drawing.Point(120, 32)
		Me._data_0.MaxLength = 0
		Me._data_0.Name = "_data_0"
		Me._data_0.ReadOnly = True
		Me._data_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._data_0.Size = New System.Drawing.Size(241, 22)
		Me._data_0.TabIndex = 19
		Me._data_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Label10
		'
		Me.Label10.BackColor = System.Drawing.Color.Transparent
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.Color.Black
		Me.Label10.Location = New System.Drawing.Point(336, 256)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(96, 17)
		Me.Label10.TabIndex = 46
		Me.Label10.Text = "eg: 4000 = R40"
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.Color.Transparent
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.Color.Black
		Me.Label8.Location = New System.Drawing.Point(24, 224)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(216, 17)
		Me.Label8.TabIndex = 45
		Me.Label8.Text = "House Keeping Sheet Change Days"
		'
		'Label15
		'
		Me.Label15.BackColor = System.Drawing.Color.Transparent
		Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label15.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.Color.Black
		Me.Label15.Location = New System.Drawing.Point(24, 256)
		Me.Label15.Name = "Label15"
		Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label15.Size = New System.Drawing.Size(232, 17)
		Me.Label15.TabIndex = 44
		Me.Label15.Text = "House Keeping Agreement Amount"
		'
		'Label16
		'
		Me.Label16.BackColor = System.Drawing.Color.Transparent
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label16.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.Color.Black
		Me.Label16.Location = New System.Drawing.Point(24, 288)
		Me.Label16.Name = "Label16"
		Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label16.Size = New System.Drawing.Size(224, 17)
		Me.Label16.TabIndex = 43
		Me.Label16.Text = "House Keeping Agreement Type"
		'
		'Shape3
		'
		Me.Shape3.BackColor = System.Drawing.SystemColors.Control
		Me.Shape3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape3.Location = New System.Drawing.Point(8, 216)
		Me.Shape3.Name = "Shape3"
		Me.Shape3.Size = New System.Drawing.Size(433, 105)
		Me.Shape3.TabIndex = 52
		'
		'Label9
		'
		Me.Label9.BackColor = System.Drawing.Color.Transparent
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.Color.Black
		Me.Label9.Location = New System.Drawing.Point(24, 192)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(105, 17)
		Me.Label9.TabIndex = 42
		Me.Label9.Text = "Disabled"
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.Color.Transparent
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.Color.Black
		Me.Label5.Location = New System.Drawing.Point(24, 96)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(105, 17)
		Me.Label5.TabIndex = 41
		Me.Label5.Text = "Max Adults"
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.Color.Transparent
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.Color.Black
		Me.Label7.Location = New System.Drawing.Point(24, 128)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(90, 17)
		Me.Label7.TabIndex = 40
		Me.Label7.Text = "Room Color"
		'
		'Label11
		'
		Me.Label11.BackColor = System.Drawing.Color.Transparent
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.Color.Black
		Me.Label11.Location = New System.Drawing.Point(24, 160)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(105, 17)
		Me.Label11.TabIndex = 39
		Me.Label11.Text = "Type"
		'
		'Label12
		'
		Me.Label12.BackColor = System.Drawing.Color.Transparent
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.Color.Black
		Me.Label12.Location = New System.Drawing.Point(24, 472)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(105, 17)
		Me.Label12.TabIndex = 38
		Me.Label12.Text = "Owner"
		Me.Label12.Visible = False
		'
		'lblColor
		'
		Me.lblColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
		Me.lblColor.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblColor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblColor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblColor.Location = New System.Drawing.Point(120, 128)
		Me.lblColor.Name = "lblColor"
		Me.lblColor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblColor.Size = New System.Drawing.Size(57, 25)
		Me.lblColor.TabIndex = 37
		'
		'lblOwner
		'
		Me.lblOwner.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.lblOwner.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblOwner.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOwner.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOwner.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOwner.Location = New System.Drawing.Point(120, 472)
		Me.lblOwner.Name = "lblOwner"
		Me.lblOwner.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOwner.Size = New System.Drawing.Size(217, 25)
		Me.lblOwner.TabIndex = 13
		Me.lblOwner.Visible = False
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(24, 504)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(54, 17)
		Me.Label6.TabIndex = 34
		Me.Label6.Text = "Status : "
		'
		'lblLink
		'
		Me.lblLink.AutoSize = True
		Me.lblLink.BackColor = System.Drawing.SystemColors.Control
		Me.lblLink.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLink.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLink.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLink.Location = New System.Drawing.Point(77, 504)
		Me.lblLink.Name = "lblLink"
		Me.lblLink.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLink.Size = New System.Drawing.Size(69, 16)
		Me.lblLink.TabIndex = 33
		Me.lblLink.Text = "Not Linked"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Label4.Location = New System.Drawing.Point(24, 432)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(403, 57)
		Me.Label4.TabIndex = 32
		Me.Label4.Text = "NOTE: Please check If above path to your 4LODGE is correct. Not Detected means 4L" & _
			"ODGE is not installed or not properly set up."
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(24, 328)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(411, 73)
		Me.Label1.TabIndex = 30
		Me.Label1.Text = "Below are settings for 4LODGE link utility. It will allow you to link each room " & _
			"with 4LODGE Debtors. You can click on Link Debtor button and select debtor to fe" & _
			"tch transactions."
		'
		'lblDB
		'
		Me.lblDB.AutoSize = True
		Me.lblDB.BackColor = System.Drawing.SystemColors.Control
		Me.lblDB.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDB.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDB.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDB.Location = New System.Drawing.Point(128, 400)
		Me.lblDB.Name = "lblDB"
		Me.lblDB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDB.Size = New System.Drawing.Size(88, 16)
		Me.lblDB.TabIndex = 29
		Me.lblDB.Text = "Not Detected!"
		'
		'lblDBLoc
		'
		Me.lblDBLoc.AutoSize = True
		Me.lblDBLoc.BackColor = System.Drawing.SystemColors.Control
		Me.lblDBLoc.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDBLoc.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDBLoc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDBLoc.Location = New System.Drawing.Point(24, 416)
		Me.lblDBLoc.Name = "lblDBLoc"
		Me.lblDBLoc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDBLoc.Size = New System.Drawing.Size(102, 17)
		Me.lblDBLoc.TabIndex = 28
		Me.lblDBLoc.Text = "Path Not Found!"
		'
		'lblDB1
		'
		Me.lblDB1.AutoSize = True
		Me.lblDB1.BackColor = System.Drawing.SystemColors.Control
		Me.lblDB1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDB1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDB1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDB1.Location = New System.Drawing.Point(24, 400)
		Me.lblDB1.Name = "lblDB1"
		Me.lblDB1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDB1.Size = New System.Drawing.Size(110, 17)
		Me.lblDB1.TabIndex = 27
		Me.lblDB1.Text = "4POS Database : "
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(16, 696)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(105, 25)
		Me.Label3.TabIndex = 25
		Me.Label3.Text = "Room Rate"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(24, 64)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(105, 25)
		Me.Label2.TabIndex = 24
		Me.Label2.Text = "Room Type"
		'
		'Label1x
		'
		Me.Label1x.BackColor = System.Drawing.SystemColors.Control
		Me.Label1x.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1x.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1x.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1x.Location = New System.Drawing.Point(24, 32)
		Me.Label1x.Name = "Label1x"
		Me.Label1x.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1x.Size = New System.Drawing.Size(105, 25)
		Me.Label1x.TabIndex = 23
		Me.Label1x.Text = "Room Number"
		'
		'Shape2
		'
		Me.Shape2.BackColor = System.Drawing.SystemColors.Control
		Me.Shape2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape2.Location = New System.Drawing.Point(8, 320)
		Me.Shape2.Name = "Shape2"
		Me.Shape2.Size = New System.Drawing.Size(433, 297)
		Me.Shape2.TabIndex = 53
		'
		'Shape1
		'
		Me.Shape1.BackColor = System.Drawing.SystemColors.Control
		Me.Shape1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape1.Location = New System.Drawing.Point(8, 16)
		Me.Shape1.Name = "Shape1"
		Me.Shape1.Size = New System.Drawing.Size(433, 249)
		Me.Shape1.TabIndex = 54
		'
		'txtMaxAdult
		'
		Me.txtMaxAdult.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.txtMaxAdult.Location = New System.Drawing.Point(121, 97)
		Me.txtMaxAdult.Name = "txtMaxAdult"
		Me.txtMaxAdult.Size = New System.Drawing.Size(84, 20)
		Me.txtMaxAdult.TabIndex = 55
		'
		'txtHKSheetDay
		'
		Me.txtHKSheetDay.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.txtHKSheetDay.Location = New System.Drawing.Point(247, 224)
		Me.txtHKSheetDay.Name = "txtHKSheetDay"
		Me.txtHKSheetDay.Size = New System.Drawing.Size(84, 20)
		Me.txtHKSheetDay.TabIndex = 56
		'
		'cmdUnlink
		'
		Me.cmdUnlink.BackColor = System.Drawing.Color.White
		Me.cmdUnlink.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdUnlink.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdUnlink.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdUnlink.Location = New System.Drawing.Point(176, 544)
		Me.cmdUnlink.Name = "cmdUnlink"
		Me.cmdUnlink.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdUnlink.Size = New System.Drawing.Size(81, 57)
		Me.cmdUnlink.TabIndex = 18
		Me.cmdUnlink.Text = "&Un-Link"
		Me.cmdUnlink.UseVisualStyleBackColor = False
		'
		'cmdLink
		'
		Me.cmdLink.BackColor = System.Drawing.Color.White
		Me.cmdLink.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdLink.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdLink.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdLink.Location = New System.Drawing.Point(264, 544)
		Me.cmdLink.Name = "cmdLink"
		Me.cmdLink.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdLink.Size = New System.Drawing.Size(81, 57)
		Me.cmdLink.TabIndex = 17
		Me.cmdLink.Text = "&Link Debtor"
		Me.cmdLink.UseVisualStyleBackColor = False
		'
		'cmdClose
		'
		Me.cmdClose.BackColor = System.Drawing.Color.White
		Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdClose.Location = New System.Drawing.Point(352, 544)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdClose.Size = New System.Drawing.Size(81, 57)
		Me.cmdClose.TabIndex = 16
		Me.cmdClose.Text = "&Exit"
		Me.cmdClose.UseVisualStyleBackColor = False
		'
		'cmdExit
		'
		Me.cmdExit.BackColor = System.Drawing.Color.White
		Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit.Location = New System.Drawing.Point(88, 544)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExit.Size = New System.Drawing.Size(81, 57)
		Me.cmdExit.TabIndex = 15
		Me.cmdExit.Text = "&Undo"
		Me.cmdExit.UseVisualStyleBackColor = False
		'
		'Label13
		'
		Me.Label13.AutoSize = True
		Me.Label13.BackColor = System.Drawing.Color.Transparent
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.Color.Black
		Me.Label13.Location = New System.Drawing.Point(211, 98)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.Size = New System.Drawing.Size(61, 17)
		Me.Label13.TabIndex = 57
		Me.Label13.Text = "Location"
		'
		'txtLocation
		'
		Me.txtLocation.AcceptsReturn = True
		Me.txtLocation.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.txtLocation.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLocation.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLocation.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLocation.Location = New System.Drawing.Point(278, 97)
		Me.txtLocation.MaxLength = 8
		Me.txtLocation.Name = "txtLocation"
		Me.txtLocation.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLocation.Size = New System.Drawing.Size(115, 22)
		Me.txtLocation.TabIndex = 58
		Me.txtLocation.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'frmRoomData
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(451, 619)
		Me.Controls.Add(Me.txtLocation)
		Me.Controls.Add(Me.Label13)
		Me.Controls.Add(Me.txtHKSheetDay)
		Me.Controls.Add(Me.txtMaxAdult)
		Me.Controls.Add(Me.cmdLoadRoomTypes)
		Me.Controls.Add(Me.cmdUnlink)
		Me.Controls.Add(Me.cmdLink)
		Me.Controls.Add(Me.cmdClose)
		Me.Controls.Add(Me.cmdExit)
		Me.Controls.Add(Me.cmbHKType)
		Me.Controls.Add(Me.cmdOwner)
		Me.Controls.Add(Me.txtHKAmount)
		Me.Controls.Add(Me.cmdColor)
		Me.Controls.Add(Me.optFR)
		Me.Controls.Add(Me.optGR)
		Me.Controls.Add(Me.optPB)
		Me.Controls.Add(Me.chkDisabled)
		Me.Controls.Add(Me.Text2)
		Me.Controls.Add(Me.Combo1)
		Me.Controls.Add(Me._data_3)
		Me.Controls.Add(Me.Text1)
		Me.Controls.Add(Me._data_2)
		Me.Controls.Add(Me._data_1)
		Me.Controls.Add(Me._data_0)
		Me.Controls.Add(Me.Label10)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.Label15)
		Me.Controls.Add(Me.Label16)
		Me.Controls.Add(Me.Shape3)
		Me.Controls.Add(Me.Label9)
		Me.Controls.Add(Me.Label5)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.Label11)
		Me.Controls.Add(Me.Label12)
		Me.Controls.Add(Me.lblColor)
		Me.Controls.Add(Me.lblOwner)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.lblLink)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.lblDB)
		Me.Controls.Add(Me.lblDBLoc)
		Me.Controls.Add(Me.lblDB1)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1x)
		Me.Controls.Add(Me.Shape2)
		Me.Controls.Add(Me.Shape1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 29)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmRoomData"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Update Room"
		CType(Me.data, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtMaxAdult, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtHKSheetDay, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
