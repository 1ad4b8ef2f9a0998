Partial Class Bar2
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		AddHandler Command3.Click, AddressOf Command3_Click
		AddHandler lvtran.DblClick, AddressOf lvtran_DblClick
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
	Public WithEvents Command3 As System.Windows.Forms.Button
	Public WithEvents Command2 As System.Windows.Forms.Button
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents lvtran As AxMSComctlLib.AxListView
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents txtGID As System.Windows.Forms.TextBox
	Public WithEvents txtsearch As System.Windows.Forms.TextBox
	Public WithEvents Option3 As System.Windows.Forms.RadioButton
	Public WithEvents Option2 As System.Windows.Forms.RadioButton
	Public WithEvents Option1 As System.Windows.Forms.RadioButton
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents Combo1 As System.Windows.Forms.ComboBox
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents cboRoomNo As System.Windows.Forms.ComboBox
	Public WithEvents txtName As System.Windows.Forms.TextBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents Frame7 As System.Windows.Forms.GroupBox
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Frame6 As System.Windows.Forms.GroupBox
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents tot As System.Windows.Forms.Label
	Public WithEvents totalcharj As System.Windows.Forms.Label
	Public WithEvents lblTP As System.Windows.Forms.Label
	Public WithEvents lblGNo As System.Windows.Forms.Label
	Public WithEvents lbldate As System.Windows.Forms.Label
	Public WithEvents lblroomno As System.Windows.Forms.Label
	Public WithEvents lblChargeNo As System.Windows.Forms.Label
	Public WithEvents lblORNo As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Bar2))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Command3 = New System.Windows.Forms.Button()
		Me.Command2 = New System.Windows.Forms.Button()
		Me.Command1 = New System.Windows.Forms.Button()
		Me.Frame1 = New System.Windows.Forms.GroupBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Frame5 = New System.Windows.Forms.GroupBox()
		Me.lvtran = New AxMSComctlLib.AxListView()
		Me.txtGID = New System.Windows.Forms.TextBox()
		Me.txtsearch = New System.Windows.Forms.TextBox()
		Me.Frame3 = New System.Windows.Forms.GroupBox()
		Me.Option3 = New System.Windows.Forms.RadioButton()
		Me.Option2 = New System.Windows.Forms.RadioButton()
		Me.Option1 = New System.Windows.Forms.RadioButton()
		Me.Frame4 = New System.Windows.Forms.GroupBox()
		Me.Combo1 = New System.Windows.Forms.ComboBox()
		Me.Label14 = New System.Windows.Forms.Label()
		Me.Frame2 = New System.Windows.Forms.GroupBox()
		Me.cboRoomNo = New System.Windows.Forms.ComboBox()
		Me.txtName = New System.Windows.Forms.TextBox()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Frame7 = New System.Windows.Forms.GroupBox()
		Me.Frame6 = New System.Windows.Forms.GroupBox()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Label12 = New System.Windows.Forms.Label()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.tot = New System.Windows.Forms.Label()
		Me.totalcharj = New System.Windows.Forms.Label()
		Me.lblTP = New System.Windows.Forms.Label()
		Me.lblGNo = New System.Windows.Forms.Label()
		Me.lbldate = New System.Windows.Forms.Label()
		Me.lblroomno = New System.Windows.Forms.Label()
		Me.lblChargeNo = New System.Windows.Forms.Label()
		Me.lblORNo = New System.Windows.Forms.Label()
		Me.Frame1.SuspendLayout()
		Me.Frame5.SuspendLayout()
		CType(Me.lvtran, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Frame3.SuspendLayout()
		Me.Frame4.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame6.SuspendLayout()
		Me.SuspendLayout()
		'
		'Command3
		'
		Me.Command3.BackColor = System.Drawing.SystemColors.Control
		Me.Command3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command3.Location = New System.Drawing.Point(112, 384)
		Me.Command3.Name = "Command3"
		Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command3.Size = New System.Drawing.Size(97, 25)
		Me.Command3.TabIndex = 37
		Me.Command3.Text = "Delete"
		Me.Command3.UseVisualStyleBackColor = False
		'
		'Command2
		'
		Me.Command2.BackColor = System.Drawing.SystemColors.Control
		Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command2.Location = New System.Drawing.Point(8, 384)
		Me.Command2.Name = "Command2"
		Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command2.Size = New System.Drawing.Size(97, 25)
		Me.Command2.TabIndex = 36
		Me.Command2.Text = "Cancel"
		Me.Command2.UseVisualStyleBackColor = False
		'
		'Command1
		'
		Me.Command1.BackColor = System.Drawing.SystemColors.Control
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Location = New System.Drawing.Point(488, 296)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command1.Size = New System.Drawing.Size(97, 73)
		Me.Command1.TabIndex = 34
		Me.Command1.Text = "SAVE"
		Me.Command1.UseVisualStyleBackColor = False
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.Label1)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(216, 280)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(257, 97)
		Me.Frame1.TabIndex = 17
		Me.Frame1.TabStop = False
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Monotype Corsiva", 15.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label1.Location = New System.Drawing.Point(64, 40)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(145, 33)
		Me.Label1.TabIndex = 18
		Me.Label1.Text = "Save to Payment"
		'
		'Frame5
		'
		Me.Frame5.BackColor = System.Drawing.SystemColors.Control
		Me.Frame5.Controls.Add(Me.lvtran)
		Me.Frame5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.Location = New System.Drawing.Point(8, 8)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame5.Size = New System.Drawing.Size(585, 209)
		Me.Frame5.TabIndex = 29
		Me.Frame5.TabStop = False
		'
		'lvtran
		'
		Me.lvtran.Location = New System.Drawing.Point(8, 16)
		Me.lvtran.Name = "lvtran"
		Me.lvtran.OcxState = CType(resources.GetObject("lvtran.OcxState"), System.Windows.Forms.AxHost.State)
		Me.lvtran.Size = New System.Drawing.Size(569, 185)
		Me.lvtran.TabIndex = 0
		'
		'txtGID
		'
		Me.txtGID.AcceptsReturn = True
		Me.txtGID.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.txtGID.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtGID.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtGID.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtGID.Location = New System.Drawing.Point(192, 448)
		Me.txtGID.MaxLength = 0
		Me.txtGID.Name = "txtGID"
		Me.txtGID.ReadOnly = True
		Me.txtGID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtGID.Size = New System.Drawing.Size(89, 20)
		Me.txtGID.TabIndex = 27
		Me.txtGID.Text = "Walk-In"
		Me.txtGID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'txtsearch
		'
		Me.txtsearch.AcceptsReturn = True
		Me.txtsearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.txtsearch.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtsearch.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtsearch.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtsearch.Location = New System.Drawing.Point(160, 464)
		Me.txtsearch.MaxLength = 4
		Me.txtsearch.Name = "txtsearch"
		Me.txtsearch.ReadOnly = True
		Me.txtsearch.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtsearch.Size = New System.Drawing.Size(73, 20)
		Me.txtsearch.TabIndex = 4
		Me.txtsearch.Text = "t_no"
		Me.txtsearch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.Option3)
		Me.Frame3.Controls.Add(Me.Option2)
		Me.Frame3.Controls.Add(Me.Option1)
		Me.Frame3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(8, 280)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(201, 97)
		Me.Frame3.TabIndex = 24
		Me.Frame3.TabStop = False
		'
		'Option3
		'
		Me.Option3.BackColor = System.Drawing.SystemColors.Control
		Me.Option3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Option3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Option3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Option3.Location = New System.Drawing.Point(8, 64)
		Me.Option3.Name = "Option3"
		Me.Option3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Option3.Size = New System.Drawing.Size(169, 14)
		Me.Option3.TabIndex = 3
		Me.Option3.TabStop = True
		Me.Option3.Text = "For Confirmation Charge"
		Me.Option3.UseVisualStyleBackColor = False
		'
		'Option2
		'
		Me.Option2.BackColor = System.Drawing.SystemColors.Control
		Me.Option2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Option2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Option2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Option2.Location = New System.Drawing.Point(8, 40)
		Me.Option2.Name = "Option2"
		Me.Option2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Option2.Size = New System.Drawing.Size(169, 14)
		Me.Option2.TabIndex = 2
		Me.Option2.TabStop = True
		Me.Option2.Text = "Charge to Room"
		Me.Option2.UseVisualStyleBackColor = False
		'
		'Option1
		'
		Me.Option1.BackColor = System.Drawing.SystemColors.Control
		Me.Option1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Option1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Option1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Option1.Location = New System.Drawing.Point(8, 16)
		Me.Option1.Name = "Option1"
		Me.Option1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Option1.Size = New System.Drawing.Size(169, 14)
		Me.Option1.TabIndex = 1
		Me.Option1.TabStop = True
		Me.Option1.Text = "Payment"
		Me.Option1.UseVisualStyleBackColor = False
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.Combo1)
		Me.Frame4.Controls.Add(Me.Label14)
		Me.Frame4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(216, 280)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(257, 97)
		Me.Frame4.TabIndex = 25
		Me.Frame4.TabStop = False
		'
		'Combo1
		'
		Me.Combo1.BackColor = System.Drawing.Color.White
		Me.Combo1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Combo1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Combo1.ForeColor = System.Drawing.Color.Black
		Me.Combo1.Location = New System.Drawing.Point(96, 48)
		Me.Combo1.Name = "Combo1"
		Me.Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Combo1.Size = New System.Drawing.Size(65, 22)
		Me.Combo1.TabIndex = 28
		'
		'Label14
		'
		Me.Label14.BackColor = System.Drawing.SystemColors.Control
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(96, 32)
		Me.Label14.Name = "Label14"
		Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label14.Size = New System.Drawing.Size(89, 25)
		Me.Label14.TabIndex = 26
		Me.Label14.Text = "Room Number"
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.cboRoomNo)
		Me.Frame2.Controls.Add(Me.txtName)
		Me.Frame2.Controls.Add(Me.Label5)
		Me.Frame2.Controls.Add(Me.Label6)
		Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(216, 280)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(257, 97)
		Me.Frame2.TabIndex = 19
		Me.Frame2.TabStop = False
		'
		'cboRoomNo
		'
		Me.cboRoomNo.BackColor = System.Drawing.Color.White
		Me.cboRoomNo.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboRoomNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboRoomNo.ForeColor = System.Drawing.Color.Black
		Me.cboRoomNo.Location = New System.Drawing.Point(96, 56)
		Me.cboRoomNo.Name = "cboRoomNo"
		Me.cboRoomNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboRoomNo.Size = New System.Drawing.Size(65, 22)
		Me.cboRoomNo.TabIndex = 21
		'
		'txtName
		'
		Me.txtName.AcceptsReturn = True
		Me.txtName.BackColor = System.Drawing.Color.White
		Me.txtName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtName.ForeColor = System.Drawing.Color.Black
		Me.txtName.Location = New System.Drawing.Point(96, 24)
		Me.txtName.MaxLength = 25
		Me.txtName.Name = "txtName"
		Me.txtName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtName.Size = New System.Drawing.Size(153, 20)
		Me.txtName.TabIndex = 20
		Me.txtName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(8, 24)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(89, 25)
		Me.Label5.TabIndex = 23
		Me.Label5.Text = "Reference Name"
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(40, 56)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(49, 25)
		Me.Label6.TabIndex = 22
		Me.Label6.Text = "Room No."
		'
		'Frame7
		'
		Me.Frame7.BackColor = System.Drawing.SystemColors.Control
		Me.Frame7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame7.Location = New System.Drawing.Point(480, 280)
		Me.Frame7.Name = "Frame7"
		Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame7.Size = New System.Drawing.Size(113, 97)
		Me.Frame7.TabIndex = 35
		Me.Frame7.TabStop = False
		'
		'Frame6
		'
		Me.Frame6.BackColor = System.Drawing.SystemColors.Control
		Me.Frame6.Controls.Add(Me.Label9)
		Me.Frame6.Controls.Add(Me.Label8)
		Me.Frame6.Controls.Add(Me.Label4)
		Me.Frame6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame6.Location = New System.Drawing.Point(8, 224)
		Me.Frame6.Name = "Frame6"
		Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame6.Size = New System.Drawing.Size(585, 49)
		Me.Frame6.TabIndex = 30
		Me.Frame6.TabStop = False
		'
		'Label9
		'
		Me.Label9.BackColor = System.Drawing.Color.White
		Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.Color.Black
		Me.Label9.Location = New System.Drawing.Point(480, 16)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(97, 25)
		Me.Label9.TabIndex = 33
		Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.Color.Black
		Me.Label8.Location = New System.Drawing.Point(432, 16)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(41, 17)
		Me.Label8.TabIndex = 32
		Me.Label8.Text = "Total"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Monotype Corsiva", 18.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label4.Location = New System.Drawing.Point(8, 16)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(313, 57)
		Me.Label4.TabIndex = 31
		Me.Label4.Text = "Walk-In Guest"
		'
		'Label12
		'
		Me.Label12.BackColor = System.Drawing.Color.Green
		Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(384, 448)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(89, 17)
		Me.Label12.TabIndex = 16
		Me.Label12.Text = "transcode"
		Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label11
		'
		Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(288, 448)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(89, 17)
		Me.Label11.TabIndex = 15
		Me.Label11.Text = "brn"
		Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label10
		'
		Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(480, 448)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(89, 17)
		Me.Label10.TabIndex = 14
		Me.Label10.Text = "Label10"
		Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(160, 480)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(73, 17)
		Me.Label7.TabIndex = 13
		Me.Label7.Text = "Bar"
		Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'tot
		'
		Me.tot.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.tot.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.tot.Cursor = System.Windows.Forms.Cursors.Default
		Me.tot.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tot.ForeColor = System.Drawing.SystemColors.ControlText
		Me.tot.Location = New System.Drawing.Point(520, 480)
		Me.tot.Name = "tot"
		Me.tot.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tot.Size = New System.Drawing.Size(81, 17)
		Me.tot.TabIndex = 12
		Me.tot.Text = "tot"
		Me.tot.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'totalcharj
		'
		Me.totalcharj.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.totalcharj.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.totalcharj.Cursor = System.Windows.Forms.Cursors.Default
		Me.totalcharj.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.totalcharj.ForeColor = System.Drawing.SystemColors.ControlText
		Me.totalcharj.Location = New System.Drawing.Point(432, 480)
		Me.totalcharj.Name = "totalcharj"
		Me.totalcharj.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.totalcharj.Size = New System.Drawing.Size(81, 17)
		Me.totalcharj.TabIndex = 11
		Me.totalcharj.Text = "totalcharj"
		Me.totalcharj.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblTP
		'
		Me.lblTP.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.lblTP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblTP.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTP.Location = New System.Drawing.Point(240, 472)
		Me.lblTP.Name = "lblTP"
		Me.lblTP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTP.Size = New System.Drawing.Size(89, 17)
		Me.lblTP.TabIndex = 10
		Me.lblTP.Text = "total"
		Me.lblTP.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblGNo
		'
		Me.lblGNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.lblGNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblGNo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGNo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGNo.Location = New System.Drawing.Point(336, 464)
		Me.lblGNo.Name = "lblGNo"
		Me.lblGNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGNo.Size = New System.Drawing.Size(89, 17)
		Me.lblGNo.TabIndex = 9
		Me.lblGNo.Text = "guest_no"
		Me.lblGNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lbldate
		'
		Me.lbldate.BackColor = System.Drawing.Color.Transparent
		Me.lbldate.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbldate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbldate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbldate.Location = New System.Drawing.Point(208, 448)
		Me.lbldate.Name = "lbldate"
		Me.lbldate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbldate.Size = New System.Drawing.Size(89, 25)
		Me.lbldate.TabIndex = 8
		Me.lbldate.Text = "date"
		Me.lbldate.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblroomno
		'
		Me.lblroomno.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblroomno.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblroomno.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblroomno.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblroomno.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblroomno.Location = New System.Drawing.Point(432, 464)
		Me.lblroomno.Name = "lblroomno"
		Me.lblroomno.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblroomno.Size = New System.Drawing.Size(81, 17)
		Me.lblroomno.TabIndex = 7
		Me.lblroomno.Text = "room_no"
		Me.lblroomno.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblChargeNo
		'
		Me.lblChargeNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblChargeNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblChargeNo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblChargeNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblChargeNo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblChargeNo.Location = New System.Drawing.Point(520, 464)
		Me.lblChargeNo.Name = "lblChargeNo"
		Me.lblChargeNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblChargeNo.Size = New System.Drawing.Size(81, 17)
		Me.lblChargeNo.TabIndex = 6
		Me.lblChargeNo.Text = "charge_no"
		Me.lblChargeNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblORNo
		'
		Me.lblORNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.lblORNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblORNo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblORNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblORNo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblORNo.Location = New System.Drawing.Point(336, 480)
		Me.lblORNo.Name = "lblORNo"
		Me.lblORNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblORNo.Size = New System.Drawing.Size(89, 17)
		Me.lblORNo.TabIndex = 5
		Me.lblORNo.Text = "or_no"
		Me.lblORNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Bar2
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(601, 419)
		Me.ControlBox = False
		Me.Controls.Add(Me.Command3)
		Me.Controls.Add(Me.Command2)
		Me.Controls.Add(Me.Command1)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.Frame5)
		Me.Controls.Add(Me.txtGID)
		Me.Controls.Add(Me.txtsearch)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.Frame4)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Frame7)
		Me.Controls.Add(Me.Frame6)
		Me.Controls.Add(Me.Label12)
		Me.Controls.Add(Me.Label11)
		Me.Controls.Add(Me.Label10)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.tot)
		Me.Controls.Add(Me.totalcharj)
		Me.Controls.Add(Me.lblTP)
		Me.Controls.Add(Me.lblGNo)
		Me.Controls.Add(Me.lbldate)
		Me.Controls.Add(Me.lblroomno)
		Me.Controls.Add(Me.lblChargeNo)
		Me.Controls.Add(Me.lblORNo)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 29)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Bar2"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Bar Details"
		Me.Frame1.ResumeLayout(False)
		Me.Frame5.ResumeLayout(False)
		CType(Me.lvtran, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Frame3.ResumeLayout(False)
		Me.Frame4.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me.Frame6.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
