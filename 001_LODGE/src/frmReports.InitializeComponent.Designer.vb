Friend Partial Class frmReports
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Frame29 = New System.Windows.Forms.GroupBox
		Me.cmdOSD = New System.Windows.Forms.Button
		Me.SSTab5 = New System.Windows.Forms.TabControl
		Me._SSTab5_TabPage0 = New System.Windows.Forms.TabPage
		Me.cmdVATReport = New System.Windows.Forms.Button
		Me.Frame32 = New System.Windows.Forms.GroupBox
		Me.dtVATS = New System.Windows.Forms.DateTimePicker
		Me.Frame35 = New System.Windows.Forms.GroupBox
		Me.dtVATE = New System.Windows.Forms.DateTimePicker
		Me._SSTab5_TabPage1 = New System.Windows.Forms.TabPage
		Me.cmdTraReport = New System.Windows.Forms.Button
		Me.Frame37 = New System.Windows.Forms.GroupBox
		Me.dtTraRepS = New System.Windows.Forms.DateTimePicker
		Me.Frame36 = New System.Windows.Forms.GroupBox
		Me.dtTraRepE = New System.Windows.Forms.DateTimePicker
		Me.Frame34 = New System.Windows.Forms.GroupBox
		Me.DTPicker13 = New System.Windows.Forms.DateTimePicker
		Me.Frame33 = New System.Windows.Forms.GroupBox
		Me.DTPicker12 = New System.Windows.Forms.DateTimePicker
		Me.Frame31 = New System.Windows.Forms.GroupBox
		Me.Text10 = New System.Windows.Forms.TextBox
		Me.Command17 = New System.Windows.Forms.Button
		Me.Frame30 = New System.Windows.Forms.GroupBox
		Me.Command16 = New System.Windows.Forms.Button
		Me.Combo4 = New System.Windows.Forms.ComboBox
		Me.Text9 = New System.Windows.Forms.TextBox
		Me.Command15 = New System.Windows.Forms.Button
		Me.Frame9 = New System.Windows.Forms.GroupBox
		Me.SSTab1 = New System.Windows.Forms.TabControl
		Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
		Me.Frame4 = New System.Windows.Forms.GroupBox
		Me.cmdDaily = New System.Windows.Forms.Button
		Me.dtDaily = New System.Windows.Forms.DateTimePicker
		Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.txtyear = New System.Windows.Forms.TextBox
		Me.cbomonth = New System.Windows.Forms.ComboBox
		Me.cmdMonthly = New System.Windows.Forms.Button
		Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.cmdYearly = New System.Windows.Forms.Button
		Me.txtYR = New System.Windows.Forms.TextBox
		Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage
		Me.Frame22 = New System.Windows.Forms.GroupBox
		Me.DTPicker4 = New System.Windows.Forms.DateTimePicker
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.dtWeekly = New System.Windows.Forms.DateTimePicker
		Me.cmdWeekly = New System.Windows.Forms.Button
		Me.Frame11 = New System.Windows.Forms.GroupBox
		Me.SSTab4 = New System.Windows.Forms.TabControl
		Me._SSTab4_TabPage0 = New System.Windows.Forms.TabPage
		Me.Frame21 = New System.Windows.Forms.GroupBox
		Me.Command11 = New System.Windows.Forms.Button
		Me.DTPicker3 = New System.Windows.Forms.DateTimePicker
		Me._SSTab4_TabPage1 = New System.Windows.Forms.TabPage
		Me.Frame16 = New System.Windows.Forms.GroupBox
		Me.Text5 = New System.Windows.Forms.TextBox
		Me.Combo3 = New System.Windows.Forms.ComboBox
		Me.Command6 = New System.Windows.Forms.Button
		Me._SSTab4_TabPage2 = New System.Windows.Forms.TabPage
		Me.Frame18 = New System.Windows.Forms.GroupBox
		Me.Text7 = New System.Windows.Forms.TextBox
		Me.Command8 = New System.Windows.Forms.Button
		Me._SSTab4_TabPage3 = New System.Windows.Forms.TabPage
		Me.Frame27 = New System.Windows.Forms.GroupBox
		Me.Command14 = New System.Windows.Forms.Button
		Me.Frame28 = New System.Windows.Forms.GroupBox
		Me.Frame17 = New System.Windows.Forms.GroupBox
		Me.Command7 = New System.Windows.Forms.Button
		Me.Text6 = New System.Windows.Forms.TextBox
		Me.Frame15 = New System.Windows.Forms.GroupBox
		Me.Frame10 = New System.Windows.Forms.GroupBox
		Me.SSTab2 = New System.Windows.Forms.TabControl
		Me._SSTab2_TabPage0 = New System.Windows.Forms.TabPage
		Me.Frame20 = New System.Windows.Forms.GroupBox
		Me.Command10 = New System.Windows.Forms.Button
		Me.DTPicker2 = New System.Windows.Forms.DateTimePicker
		Me._SSTab2_TabPage1 = New System.Windows.Forms.TabPage
		Me.Frame13 = New System.Windows.Forms.GroupBox
		Me.Command5 = New System.Windows.Forms.Button
		Me.Combo2 = New System.Windows.Forms.ComboBox
		Me.Text4 = New System.Windows.Forms.TextBox
		Me._SSTab2_TabPage2 = New System.Windows.Forms.TabPage
		Me.Frame19 = New System.Windows.Forms.GroupBox
		Me.Text8 = New System.Windows.Forms.TextBox
		Me.Command9 = New System.Windows.Forms.Button
		Me._SSTab2_TabPage3 = New System.Windows.Forms.TabPage
		Me.Frame25 = New System.Windows.Forms.GroupBox
		Me.DTPicker7 = New System.Windows.Forms.DateTimePicker
		Me.Command13 = New System.Windows.Forms.Button
		Me.Frame26 = New System.Windows.Forms.GroupBox
		Me.DTPicker8 = New System.Windows.Forms.DateTimePicker
		Me.DTPicker9 = New System.Windows.Forms.DateTimePicker
		Me.DTPicker10 = New System.Windows.Forms.DateTimePicker
		Me.Frame14 = New System.Windows.Forms.GroupBox
		Me.Frame12 = New System.Windows.Forms.GroupBox
		Me.Text3 = New System.Windows.Forms.TextBox
		Me.Command4 = New System.Windows.Forms.Button
		Me.Frame8 = New System.Windows.Forms.GroupBox
		Me.SSTab3 = New System.Windows.Forms.TabControl
		Me._SSTab3_TabPage0 = New System.Windows.Forms.TabPage
		Me.Frame5 = New System.Windows.Forms.GroupBox
		Me.Command2 = New System.Windows.Forms.Button
		Me.DTPicker1 = New System.Windows.Forms.DateTimePicker
		Me._SSTab3_TabPage1 = New System.Windows.Forms.TabPage
		Me.Frame6 = New System.Windows.Forms.GroupBox
		Me.Text2 = New System.Windows.Forms.TextBox
		Me.Combo1 = New System.Windows.Forms.ComboBox
		Me.Command3 = New System.Windows.Forms.Button
		Me._SSTab3_TabPage2 = New System.Windows.Forms.TabPage
		Me.Frame7 = New System.Windows.Forms.GroupBox
		Me.Command1 = New System.Windows.Forms.Button
		Me.Text1 = New System.Windows.Forms.TextBox
		Me._SSTab3_TabPage3 = New System.Windows.Forms.TabPage
		Me.Frame23 = New System.Windows.Forms.GroupBox
		Me.DTPicker5 = New System.Windows.Forms.DateTimePicker
		Me.Command12 = New System.Windows.Forms.Button
		Me.Frame24 = New System.Windows.Forms.GroupBox
		Me.DTPicker6 = New System.Windows.Forms.DateTimePicker
		Me.cmdClose = New System.Windows.Forms.Button
		Me.Frame29.SuspendLayout()
		Me.SSTab5.SuspendLayout()
		Me._SSTab5_TabPage0.SuspendLayout()
		Me.Frame32.SuspendLayout()
		Me.Frame35.SuspendLayout()
		Me._SSTab5_TabPage1.SuspendLayout()
		Me.Frame37.SuspendLayout()
		Me.Frame36.SuspendLayout()
		Me.Frame34.SuspendLayout()
		Me.Frame33.SuspendLayout()
		Me.Frame31.SuspendLayout()
		Me.Frame30.SuspendLayout()
		Me.Frame9.SuspendLayout()
		Me.SSTab1.SuspendLayout()
		Me._SSTab1_TabPage0.SuspendLayout()
		Me.Frame4.SuspendLayout()
		Me._SSTab1_TabPage1.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me._SSTab1_TabPage2.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me._SSTab1_TabPage3.SuspendLayout()
		Me.Frame22.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.Frame11.SuspendLayout()
		Me.SSTab4.SuspendLayout()
		Me._SSTab4_TabPage0.SuspendLayout()
		Me.Frame21.SuspendLayout()
		Me._SSTab4_TabPage1.SuspendLayout()
		Me.Frame16.SuspendLayout()
		Me._SSTab4_TabPage2.SuspendLayout()
		Me.Frame18.SuspendLayout()
		Me._SSTab4_TabPage3.SuspendLayout()
		Me.Frame17.SuspendLayout()
		Me.Frame10.SuspendLayout()
		Me.SSTab2.SuspendLayout()
		Me._SSTab2_TabPage0.SuspendLayout()
		Me.Frame20.SuspendLayout()
		Me._SSTab2_TabPage1.SuspendLayout()
		Me.Frame13.SuspendLayout()
		Me._SSTab2_TabPage2.SuspendLayout()
		Me.Frame19.SuspendLayout()
		Me._SSTab2_TabPage3.SuspendLayout()
		Me.Frame25.SuspendLayout()
		Me.Frame26.SuspendLayout()
		Me.Frame12.SuspendLayout()
		Me.Frame8.SuspendLayout()
		Me.SSTab3.SuspendLayout()
		Me._SSTab3_TabPage0.SuspendLayout()
		Me.Frame5.SuspendLayout()
		Me._SSTab3_TabPage1.SuspendLayout()
		Me.Frame6.SuspendLayout()
		Me._SSTab3_TabPage2.SuspendLayout()
		Me.Frame7.SuspendLayout()
		Me._SSTab3_TabPage3.SuspendLayout()
		Me.Frame23.SuspendLayout()
		Me.Frame24.SuspendLayout()
		Me.SuspendLayout()
		'
		'Frame29
		'
		Me.Frame29.BackColor = System.Drawing.SystemColors.Control
		Me.Frame29.Controls.Add(Me.cmdOSD)
		Me.Frame29.Controls.Add(Me.SSTab5)
		Me.Frame29.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame29.ForeColor = System.Drawing.Color.FromARGB(0, 128, 0)
		Me.Frame29.Location = New System.Drawing.Point(16, 248)
		Me.Frame29.Name = "Frame29"
		Me.Frame29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame29.Size = New System.Drawing.Size(361, 217)
		Me.Frame29.TabIndex = 76
		Me.Frame29.TabStop = False
		Me.Frame29.Text = "Analytical Reports"
		'
		'cmdOSD
		'
		Me.cmdOSD.BackColor = System.Drawing.Color.FromARGB(192, 192, 255)
		Me.cmdOSD.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOSD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOSD.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOSD.Location = New System.Drawing.Point(248, 24)
		Me.cmdOSD.Name = "cmdOSD"
		Me.cmdOSD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOSD.Size = New System.Drawing.Size(97, 57)
		Me.cmdOSD.TabIndex = 101
		Me.cmdOSD.Text = "  Outstanding  Deposits   report  "
		Me.cmdOSD.UseVisualStyleBackColor = False
		'
		'SSTab5
		'
		Me.SSTab5.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
		Me.SSTab5.Controls.Add(Me._SSTab5_TabPage0)
		Me.SSTab5.Controls.Add(Me._SSTab5_TabPage1)
		Me.SSTab5.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab5.ItemSize = New System.Drawing.Size(42, 18)
		Me.SSTab5.Location = New System.Drawing.Point(16, 24)
		Me.SSTab5.Name = "SSTab5"
		Me.SSTab5.SelectedIndex = 0
		Me.SSTab5.Size = New System.Drawing.Size(217, 177)
		Me.SSTab5.TabIndex = 77
		'
		'_SSTab5_TabPage0
		'
		Me._SSTab5_TabPage0.Controls.Add(Me.cmdVATReport)
		Me._SSTab5_TabPage0.Controls.Add(Me.Frame32)
		Me._SSTab5_TabPage0.Controls.Add(Me.Frame35)
		Me._SSTab5_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._SSTab5_TabPage0.Name = "_SSTab5_TabPage0"
		Me._SSTab5_TabPage0.Size = New System.Drawing.Size(209, 151)
		Me._SSTab5_TabPage0.TabIndex = 0
		Me._SSTab5_TabPage0.Text = " VAT Report "
		'
		'cmdVATReport
		'
		Me.cmdVATReport.BackColor = System.Drawing.Color.FromARGB(192, 192, 255)
		Me.cmdVATReport.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdVATReport.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdVATReport.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdVATReport.Location = New System.Drawing.Point(56, 136)
		Me.cmdVATReport.Name = "cmdVATReport"
		Me.cmdVATReport.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdVATReport.Size = New System.Drawing.Size(105, 25)
		Me.cmdVATReport.TabIndex = 91
		Me.cmdVATReport.Text = "RUN >>"
		Me.cmdVATReport.UseVisualStyleBackColor = False
		'
		'Frame32
		'
		Me.Frame32.BackColor = System.Drawing.SystemColors.Control
		Me.Frame32.Controls.Add(Me.dtVATS)
		Me.Frame32.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame32.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame32.Location = New System.Drawing.Point(48, 32)
		Me.Frame32.Name = "Frame32"
		Me.Frame32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame32.Size = New System.Drawing.Size(121, 49)
		Me.Frame32.TabIndex = 92
		Me.Frame32.TabStop = False
		Me.Frame32.Text = "Enter Starting Date"
		'
		'dtVATS
		'
		Me.dtVATS.Location = New System.Drawing.Point(8, 16)
		Me.dtVATS.Name = "dtVATS"
		Me.dtVATS.Size = New System.Drawing.Size(105, 20)
		Me.dtVATS.TabIndex = 93
		'
		'Frame35
		'
		Me.Frame35.BackColor = System.Drawing.SystemColors.Control
		Me.Frame35.Controls.Add(Me.dtVATE)
		Me.Frame35.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame35.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame35.Location = New System.Drawing.Point(48, 80)
		Me.Frame35.Name = "Frame35"
		Me.Frame35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame35.Size = New System.Drawing.Size(121, 49)
		Me.Frame35.TabIndex = 94
		Me.Frame35.TabStop = False
		Me.Frame35.Text = "Enter End Date"
		'
		'dtVATE
		'
		Me.dtVATE.Location = New System.Drawing.Point(8, 16)
		Me.dtVATE.Name = "dtVATE"
		Me.dtVATE.Size = New System.Drawing.Size(105, 20)
		Me.dtVATE.TabIndex = 95
		'
		'_SSTab5_TabPage1
		'
		Me._SSTab5_TabPage1.Controls.Add(Me.cmdTraReport)
		Me._SSTab5_TabPage1.Controls.Add(Me.Frame37)
		Me._SSTab5_TabPage1.Controls.Add(Me.Frame36)
		Me._SSTab5_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me._SSTab5_TabPage1.Name = "_SSTab5_TabPage1"
		Me._SSTab5_TabPage1.Size = New System.Drawing.Size(209, 151)
		Me._SSTab5_TabPage1.TabIndex = 1
		Me._SSTab5_TabPage1.Text = " Transactions Report "
		'
		'cmdTraReport
		'
		Me.cmdTraReport.BackColor = System.Drawing.Color.FromARGB(192, 192, 255)
		Me.cmdTraReport.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdTraReport.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdTraReport.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdTraReport.Location = New System.Drawing.Point(56, 136)
		Me.cmdTraReport.Name = "cmdTraReport"
		Me.cmdTraReport.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdTraReport.Size = New System.Drawing.Size(105, 25)
		Me.cmdTraReport.TabIndex = 100
		Me.cmdTraReport.Text = "RUN >>"
		Me.cmdTraReport.UseVisualStyleBackColor = False
		'
		'Frame37
		'
		Me.Frame37.BackColor = System.Drawing.SystemColors.Control
		Me.Frame37.Controls.Add(Me.dtTraRepS)
		Me.Frame37.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame37.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame37.Location = New System.Drawing.Point(48, 32)
		Me.Frame37.Name = "Frame37"
		Me.Frame37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame37.Size = New System.Drawing.Size(121, 49)
		Me.Frame37.TabIndex = 98
		Me.Frame37.TabStop = False
		Me.Frame37.Text = "Enter Starting Date"
		'
		'dtTraRepS
		'
		Me.dtTraRepS.Location = New System.Drawing.Point(8, 16)
		Me.dtTraRepS.Name = "dtTraRepS"
		Me.dtTraRepS.Size = New System.Drawing.Size(105, 20)
		Me.dtTraRepS.TabIndex = 99
		'
		'Frame36
		'
		Me.Frame36.BackColor = System.Drawing.SystemColors.Control
		Me.Frame36.Controls.Add(Me.dtTraRepE)
		Me.Frame36.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame36.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame36.Location = New System.Drawing.Point(48, 80)
		Me.Frame36.Name = "Frame36"
		Me.Frame36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame36.Size = New System.Drawing.Size(121, 49)
		Me.Frame36.TabIndex = 96
		Me.Frame36.TabStop = False
		Me.Frame36.Text = "Enter End Date"
		'
		'dtTraRepE
		'
		Me.dtTraRepE.Location = New System.Drawing.Point(8, 16)
		Me.dtTraRepE.Name = "dtTraRepE"
		Me.dtTraRepE.Size = New System.Drawing.Size(105, 20)
		Me.dtTraRepE.TabIndex = 97
		'
		'Frame34
		'
		Me.Frame34.BackColor = System.Drawing.SystemColors.Control
		Me.Frame34.Controls.Add(Me.DTPicker13)
		Me.Frame34.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame34.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame34.Location = New System.Drawing.Point(-4952, 80)
		Me.Frame34.Name = "Frame34"
		Me.Frame34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame34.Size = New System.Drawing.Size(121, 49)
		Me.Frame34.TabIndex = 88
		Me.Frame34.TabStop = False
		Me.Frame34.Text = "Enter End Date"
		'
		'DTPicker13
		'
		Me.DTPicker13.Location = New System.Drawing.Point(8, 16)
		Me.DTPicker13.Name = "DTPicker13"
		Me.DTPicker13.Size = New System.Drawing.Size(105, 20)
		Me.DTPicker13.TabIndex = 89
		'
		'Frame33
		'
		Me.Frame33.BackColor = System.Drawing.SystemColors.Control
		Me.Frame33.Controls.Add(Me.DTPicker12)
		Me.Frame33.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame33.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame33.Location = New System.Drawing.Point(-4952, 32)
		Me.Frame33.Name = "Frame33"
		Me.Frame33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame33.Size = New System.Drawing.Size(121, 49)
		Me.Frame33.TabIndex = 86
		Me.Frame33.TabStop = False
		Me.Frame33.Text = "Enter Starting Date"
		'
		'DTPicker12
		'
		Me.DTPicker12.Location = New System.Drawing.Point(8, 16)
		Me.DTPicker12.Name = "DTPicker12"
		Me.DTPicker12.Size = New System.Drawing.Size(105, 20)
		Me.DTPicker12.TabIndex = 87
		'
		'Frame31
		'
		Me.Frame31.BackColor = System.Drawing.SystemColors.Control
		Me.Frame31.Controls.Add(Me.Text10)
		Me.Frame31.Controls.Add(Me.Command17)
		Me.Frame31.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame31.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame31.Location = New System.Drawing.Point(-4960, 48)
		Me.Frame31.Name = "Frame31"
		Me.Frame31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame31.Size = New System.Drawing.Size(137, 97)
		Me.Frame31.TabIndex = 83
		Me.Frame31.TabStop = False
		Me.Frame31.Text = "Enter Year"
		'
		'Text10
		'
		Me.Text10.AcceptsReturn = True
		Me.Text10.BackColor = System.Drawing.SystemColors.Window
		Me.Text10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text10.Location = New System.Drawing.Point(24, 24)
		Me.Text10.MaxLength = 0
		Me.Text10.Name = "Text10"
		Me.Text10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text10.Size = New System.Drawing.Size(89, 20)
		Me.Text10.TabIndex = 85
		Me.Text10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Command17
		'
		Me.Command17.BackColor = System.Drawing.Color.FromARGB(192, 192, 255)
		Me.Command17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command17.Location = New System.Drawing.Point(16, 56)
		Me.Command17.Name = "Command17"
		Me.Command17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command17.Size = New System.Drawing.Size(105, 25)
		Me.Command17.TabIndex = 84
		Me.Command17.Text = "RUN >>"
		Me.Command17.UseVisualStyleBackColor = False
		'
		'Frame30
		'
		Me.Frame30.BackColor = System.Drawing.SystemColors.Control
		Me.Frame30.Controls.Add(Me.Command16)
		Me.Frame30.Controls.Add(Me.Combo4)
		Me.Frame30.Controls.Add(Me.Text9)
		Me.Frame30.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame30.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame30.Location = New System.Drawing.Point(-4960, 40)
		Me.Frame30.Name = "Frame30"
		Me.Frame30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame30.Size = New System.Drawing.Size(137, 113)
		Me.Frame30.TabIndex = 79
		Me.Frame30.TabStop = False
		Me.Frame30.Text = "Enter Month and Year"
		'
		'Command16
		'
		Me.Command16.BackColor = System.Drawing.Color.FromARGB(192, 192, 255)
		Me.Command16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command16.Location = New System.Drawing.Point(16, 76)
		Me.Command16.Name = "Command16"
		Me.Command16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command16.Size = New System.Drawing.Size(105, 25)
		Me.Command16.TabIndex = 82
		Me.Command16.Text = "RUN >>"
		Me.Command16.UseVisualStyleBackColor = False
		'
		'Combo4
		'
		Me.Combo4.BackColor = System.Drawing.SystemColors.Window
		Me.Combo4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Combo4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Combo4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Combo4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Combo4.Items.AddRange(New Object(){"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
		Me.Combo4.Location = New System.Drawing.Point(24, 24)
		Me.Combo4.Name = "Combo4"
		Me.Combo4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Combo4.Size = New System.Drawing.Size(89, 22)
		Me.Combo4.TabIndex = 81
		'
		'Text9
		'
		Me.Text9.AcceptsReturn = True
		Me.Text9.BackColor = System.Drawing.SystemColors.Window
		Me.Text9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text9.Location = New System.Drawing.Point(24, 48)
		Me.Text9.MaxLength = 0
		Me.Text9.Name = "Text9"
		Me.Text9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text9.Size = New System.Drawing.Size(89, 20)
		Me.Text9.TabIndex = 80
		Me.Text9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Command15
		'
		Me.Command15.BackColor = System.Drawing.Color.FromARGB(192, 192, 255)
		Me.Command15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command15.Location = New System.Drawing.Point(-4944, 136)
		Me.Command15.Name = "Command15"
		Me.Command15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command15.Size = New System.Drawing.Size(105, 25)
		Me.Command15.TabIndex = 78
		Me.Command15.Text = "RUN >>"
		Me.Command15.UseVisualStyleBackColor = False
		'
		'Frame9
		'
		Me.Frame9.BackColor = System.Drawing.SystemColors.Control
		Me.Frame9.Controls.Add(Me.SSTab1)
		Me.Frame9.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame9.ForeColor = System.Drawing.Color.FromARGB(0, 128, 0)
		Me.Frame9.Location = New System.Drawing.Point(16, 16)
		Me.Frame9.Name = "Frame9"
		Me.Frame9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame9.Size = New System.Drawing.Size(249, 217)
		Me.Frame9.TabIndex = 10
		Me.Frame9.TabStop = False
		Me.Frame9.Text = "Hotel Collection"
		'
		'SSTab1
		'
		Me.SSTab1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
		Me.SSTab1.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
		Me.SSTab1.Location = New System.Drawing.Point(16, 24)
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.SelectedIndex = 3
		Me.SSTab1.Size = New System.Drawing.Size(217, 177)
		Me.SSTab1.TabIndex = 11
		'
		'_SSTab1_TabPage0
		'
		Me._SSTab1_TabPage0.Controls.Add(Me.Frame4)
		Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
		Me._SSTab1_TabPage0.Size = New System.Drawing.Size(209, 151)
		Me._SSTab1_TabPage0.TabIndex = 0
		Me._SSTab1_TabPage0.Text = "Daily"
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.cmdDaily)
		Me.Frame4.Controls.Add(Me.dtDaily)
		Me.Frame4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(40, 40)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(137, 105)
		Me.Frame4.TabIndex = 12
		Me.Frame4.TabStop = False
		Me.Frame4.Text = "Enter Date"
		'
		'cmdDaily
		'
		Me.cmdDaily.BackColor = System.Drawing.Color.FromARGB(192, 192, 255)
		Me.cmdDaily.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDaily.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdDaily.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDaily.Location = New System.Drawing.Point(16, 64)
		Me.cmdDaily.Name = "cmdDaily"
		Me.cmdDaily.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDaily.Size = New System.Drawing.Size(105, 25)
		Me.cmdDaily.TabIndex = 13
		Me.cmdDaily.Text = "RUN >>"
		Me.cmdDaily.UseVisualStyleBackColor = False
		'
		'dtDaily
		'
		Me.dtDaily.Location = New System.Drawing.Point(16, 24)
		Me.dtDaily.Name = "dtDaily"
		Me.dtDaily.Size = New System.Drawing.Size(105, 20)
		Me.dtDaily.TabIndex = 14
		'
		'_SSTab1_TabPage1
		'
		Me._SSTab1_TabPage1.Controls.Add(Me.Frame3)
		Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
		Me._SSTab1_TabPage1.Size = New System.Drawing.Size(209, 151)
		Me._SSTab1_TabPage1.TabIndex = 1
		Me._SSTab1_TabPage1.Text = "Monthly"
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.txtyear)
		Me.Frame3.Controls.Add(Me.cbomonth)
		Me.Frame3.Controls.Add(Me.cmdMonthly)
		Me.Frame3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(40, 40)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(137, 113)
		Me.Frame3.TabIndex = 54
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "Enter Month and Year"
		'
		'txtyear
		'
		Me.txtyear.AcceptsReturn = True
		Me.txtyear.BackColor = System.Drawing.SystemColors.Window
		Me.txtyear.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtyear.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtyear.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtyear.Location = New System.Drawing.Point(24, 48)
		Me.txtyear.MaxLength = 0
		Me.txtyear.Name = "txtyear"
		Me.txtyear.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtyear.Size = New System.Drawing.Size(89, 20)
		Me.txtyear.TabIndex = 57
		Me.txtyear.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'cbomonth
		'
		Me.cbomonth.BackColor = System.Drawing.SystemColors.Window
		Me.cbomonth.Cursor = System.Windows.Forms.Cursors.Default
		Me.cbomonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbomonth.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbomonth.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cbomonth.Items.AddRange(New Object(){"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
		Me.cbomonth.Location = New System.Drawing.Point(24, 24)
		Me.cbomonth.Name = "cbomonth"
		Me.cbomonth.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cbomonth.Size = New System.Drawing.Size(89, 22)
		Me.cbomonth.TabIndex = 56
		'
		'cmdMonthly
		'
		Me.cmdMonthly.BackColor = System.Drawing.Color.FromARGB(192, 192, 255)
		Me.cmdMonthly.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdMonthly.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdMonthly.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdMonthly.Location = New System.Drawing.Point(16, 76)
		Me.cmdMonthly.Name = "cmdMonthly"
		Me.cmdMonthly.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdMonthly.Size = New System.Drawing.Size(105, 25)
		Me.cmdMonthly.TabIndex = 55
		Me.cmdMonthly.Text = "RUN >>"
		Me.cmdMonthly.UseVisualStyleBackColor = False
		'
		'_SSTab1_TabPage2
		'
		Me._SSTab1_TabPage2.Controls.Add(Me.Frame2)
		Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
		Me._SSTab1_TabPage2.Size = New System.Drawing.Size(209, 151)
		Me._SSTab1_TabPage2.TabIndex = 2
		Me._SSTab1_TabPage2.Text = "Yearly"
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.cmdYearly)
		Me.Frame2.Controls.Add(Me.txtYR)
		Me.Frame2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(40, 48)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(137, 97)
		Me.Frame2.TabIndex = 49
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Enter Year"
		'
		'cmdYearly
		'
		Me.cmdYearly.BackColor = System.Drawing.Color.FromARGB(192, 192, 255)
		Me.cmdYearly.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdYearly.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdYearly.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdYearly.Location = New System.Drawing.Point(16, 56)
		Me.cmdYearly.Name = "cmdYearly"
		Me.cmdYearly.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdYearly.Size = New System.Drawing.Size(105, 25)
		Me.cmdYearly.TabIndex = 51
		Me.cmdYearly.Text = "RUN >>"
		Me.cmdYearly.UseVisualStyleBackColor = False
		'
		'txtYR
		'
		Me.txtYR.AcceptsReturn = True
		Me.txtYR.BackColor = System.Drawing.SystemColors.Window
		Me.txtYR.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtYR.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtYR.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtYR.Location = New System.Drawing.Point(24, 24)
		Me.txtYR.MaxLength = 0
		Me.txtYR.Name = "txtYR"
		Me.txtYR.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtYR.Size = New System.Drawing.Size(89, 20)
		Me.txtYR.TabIndex = 50
		Me.txtYR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'_SSTab1_TabPage3
		'
		Me._SSTab1_TabPage3.Controls.Add(Me.Frame22)
		Me._SSTab1_TabPage3.Controls.Add(Me.Frame1)
		Me._SSTab1_TabPage3.Controls.Add(Me.cmdWeekly)
		Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
		Me._SSTab1_TabPage3.Size = New System.Drawing.Size(209, 151)
		Me._SSTab1_TabPage3.TabIndex = 3
		Me._SSTab1_TabPage3.Text = "Periodic"
		'
		'Frame22
		'
		Me.Frame22.BackColor = System.Drawing.SystemColors.Control
		Me.Frame22.Controls.Add(Me.DTPicker4)
		Me.Frame22.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame22.Location = New System.Drawing.Point(48, 80)
		Me.Frame22.Name = "Frame22"
		Me.Frame22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame22.Size = New System.Drawing.Size(121, 49)
		Me.Frame22.TabIndex = 58
		Me.Frame22.TabStop = False
		Me.Frame22.Text = "Enter End Date"
		'
		'DTPicker4
		'
		Me.DTPicker4.Location = New System.Drawing.Point(8, 16)
		Me.DTPicker4.Name = "DTPicker4"
		Me.DTPicker4.Size = New System.Drawing.Size(105, 20)
		Me.DTPicker4.TabIndex = 59
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.dtWeekly)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(48, 32)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(121, 49)
		Me.Frame1.TabIndex = 52
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Enter Starting Date"
		'
		'dtWeekly
		'
		Me.dtWeekly.Location = New System.Drawing.Point(8, 16)
		Me.dtWeekly.Name = "dtWeekly"
		Me.dtWeekly.Size = New System.Drawing.Size(105, 20)
		Me.dtWeekly.TabIndex = 53
		'
		'cmdWeekly
		'
		Me.cmdWeekly.BackColor = System.Drawing.Color.FromARGB(192, 192, 255)
		Me.cmdWeekly.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdWeekly.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdWeekly.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdWeekly.Location = New System.Drawing.Point(56, 136)
		Me.cmdWeekly.Name = "cmdWeekly"
		Me.cmdWeekly.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdWeekly.Size = New System.Drawing.Size(105, 25)
		Me.cmdWeekly.TabIndex = 60
		Me.cmdWeekly.Text = "RUN >>"
		Me.cmdWeekly.UseVisualStyleBackColor = False
		'
		'Frame11
		'
		Me.Frame11.BackColor = System.Drawing.SystemColors.Control
		Me.Frame11.Controls.Add(Me.SSTab4)
		Me.Frame11.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame11.ForeColor = System.Drawing.Color.FromARGB(0, 128, 0)
		Me.Frame11.Location = New System.Drawing.Point(280, 480)
		Me.Frame11.Name = "Frame11"
		Me.Frame11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame11.Size = New System.Drawing.Size(249, 217)
		Me.Frame11.TabIndex = 16
		Me.Frame11.TabStop = False
		Me.Frame11.Text = "Pool Collection"
		Me.Frame11.Visible = False
		'
		'SSTab4
		'
		Me.SSTab4.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
		Me.SSTab4.Controls.Add(Me._SSTab4_TabPage0)
		Me.SSTab4.Controls.Add(Me._SSTab4_TabPage1)
		Me.SSTab4.Controls.Add(Me._SSTab4_TabPage2)
		Me.SSTab4.Controls.Add(Me._SSTab4_TabPage3)
		Me.SSTab4.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab4.ItemSize = New System.Drawing.Size(42, 18)
		Me.SSTab4.Location = New System.Drawing.Point(16, 24)
		Me.SSTab4.Name = "SSTab4"
		Me.SSTab4.SelectedIndex = 0
		Me.SSTab4.Size = New System.Drawing.Size(217, 177)
		Me.SSTab4.TabIndex = 26
		'
		'_SSTab4_TabPage0
		'
		Me._SSTab4_TabPage0.Controls.Add(Me.Frame21)
		Me._SSTab4_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._SSTab4_TabPage0.Name = "_SSTab4_TabPage0"
		Me._SSTab4_TabPage0.Size = New System.Drawing.Size(209, 151)
		Me._SSTab4_TabPage0.TabIndex = 0
		Me._SSTab4_TabPage0.Text = "Daily"
		'
		'Frame21
		'
		Me.Frame21.BackColor = System.Drawing.SystemColors.Control
		Me.Frame21.Controls.Add(Me.Command11)
		Me.Frame21.Controls.Add(Me.DTPicker3)
		Me.Frame21.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame21.Location = New System.Drawing.Point(40, 48)
		Me.Frame21.Name = "Frame21"
		Me.Frame21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame21.Size = New System.Drawing.Size(137, 97)
		Me.Frame21.TabIndex = 46
		Me.Frame21.TabStop = False
		Me.Frame21.Text = "Enter Date"
		'
		'Command11
		'
		Me.Command11.BackColor = System.Drawing.Color.FromARGB(192, 192, 255)
		Me.Command11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command11.Location = New System.Drawing.Point(16, 64)
		Me.Command11.Name = "Command11"
		Me.Command11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command11.Size = New System.Drawing.Size(105, 25)
		Me.Command11.TabIndex = 47
		Me.Command11.Text = "RUN >>"
		Me.Command11.UseVisualStyleBackColor = False
		'
		'DTPicker3
		'
		Me.DTPicker3.Location = New System.Drawing.Point(16, 24)
		Me.DTPicker3.Name = "DTPicker3"
		Me.DTPicker3.Size = New System.Drawing.Size(105, 20)
		Me.DTPicker3.TabIndex = 48
		'
		'_SSTab4_TabPage1
		'
		Me._SSTab4_TabPage1.Controls.Add(Me.Frame16)
		Me._SSTab4_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me._SSTab4_TabPage1.Name = "_SSTab4_TabPage1"
		Me._SSTab4_TabPage1.Size = New System.Drawing.Size(209, 151)
		Me._SSTab4_TabPage1.TabIndex = 1
		Me._SSTab4_TabPage1.Text = "Monthly"
		'
		'Frame16
		'
		Me.Frame16.BackColor = System.Drawing.SystemColors.Control
		Me.Frame16.Controls.Add(Me.Text5)
		Me.Frame16.Controls.Add(Me.Combo3)
		Me.Frame16.Controls.Add(Me.Command6)
		Me.Frame16.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame16.Location = New System.Drawing.Point(40, 40)
		Me.Frame16.Name = "Frame16"
		Me.Frame16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame16.Size = New System.Drawing.Size(137, 105)
		Me.Frame16.TabIndex = 28
		Me.Frame16.TabStop = False
		Me.Frame16.Text = "Enter Month and Year"
		'
		'Text5
		'
		Me.Text5.AcceptsReturn = True
		Me.Text5.BackColor = System.Drawing.SystemColors.Window
		Me.Text5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text5.Location = New System.Drawing.Point(24, 40)
		Me.Text5.MaxLength = 0
		Me.Text5.Name = "Text5"
		Me.Text5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text5.Size = New System.Drawing.Size(89, 20)
		Me.Text5.TabIndex = 31
		Me.Text5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Combo3
		'
		Me.Combo3.BackColor = System.Drawing.SystemColors.Window
		Me.Combo3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Combo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Combo3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Combo3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Combo3.Items.AddRange(New Object(){"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
		Me.Combo3.Location = New System.Drawing.Point(24, 16)
		Me.Combo3.Name = "Combo3"
		Me.Combo3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Combo3.Size = New System.Drawing.Size(89, 22)
		Me.Combo3.TabIndex = 30
		'
		'Command6
		'
		Me.Command6.BackColor = System.Drawing.Color.FromARGB(192, 192, 255)
		Me.Command6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command6.Location = New System.Drawing.Point(16, 68)
		Me.Command6.Name = "Command6"
		Me.Command6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command6.Size = New System.Drawing.Size(105, 25)
		Me.Command6.TabIndex = 29
		Me.Command6.Text = "RUN >>"
		Me.Command6.UseVisualStyleBackColor = False
		'
		'_SSTab4_TabPage2
		'
		Me._SSTab4_TabPage2.Controls.Add(Me.Frame18)
		Me._SSTab4_TabPage2.Location = New System.Drawing.Point(4, 22)
		Me._SSTab4_TabPage2.Name = "_SSTab4_TabPage2"
		Me._SSTab4_TabPage2.Size = New System.Drawing.Size(209, 151)
		Me._SSTab4_TabPage2.TabIndex = 2
		Me._SSTab4_TabPage2.Text = "Yearly"
		'
		'Frame18
		'
		Me.Frame18.BackColor = System.Drawing.SystemColors.Control
		Me.Frame18.Controls.Add(Me.Text7)
		Me.Frame18.Controls.Add(Me.Command8)
		Me.Frame18.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame18.Location = New System.Drawing.Point(40, 48)
		Me.Frame18.Name = "Frame18"
		Me.Frame18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame18.Size = New System.Drawing.Size(137, 97)
		Me.Frame18.TabIndex = 37
		Me.Frame18.TabStop = False
		Me.Frame18.Text = "Enter Year"
		'
		'Text7
		'
		Me.Text7.AcceptsReturn = True
		Me.Text7.BackColor = System.Drawing.SystemColors.Window
		Me.Text7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text7.Location = New System.Drawing.Point(24, 24)
		Me.Text7.MaxLength = 0
		Me.Text7.Name = "Text7"
		Me.Text7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text7.Size = New System.Drawing.Size(89, 20)
		Me.Text7.TabIndex = 39
		Me.Text7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Command8
		'
		Me.Command8.BackColor = System.Drawing.Color.FromARGB(192, 192, 255)
		Me.Command8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command8.Location = New System.Drawing.Point(16, 56)
		Me.Command8.Name = "Command8"
		Me.Command8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command8.Size = New System.Drawing.Size(105, 25)
		Me.Command8.TabIndex = 38
		Me.Command8.Text = "RUN >>"
		Me.Command8.UseVisualStyleBackColor = False
		'
		'_SSTab4_TabPage3
		'
		Me._SSTab4_TabPage3.Controls.Add(Me.Frame27)
		Me._SSTab4_TabPage3.Controls.Add(Me.Command14)
		Me._SSTab4_TabPage3.Controls.Add(Me.Frame28)
		Me._SSTab4_TabPage3.Location = New System.Drawing.Point(4, 22)
		Me._SSTab4_TabPage3.Name = "_SSTab4_TabPage3"
		Me._SSTab4_TabPage3.Size = New System.Drawing.Size(209, 151)
		Me._SSTab4_TabPage3.TabIndex = 3
		Me._SSTab4_TabPage3.Text = "Periodic"
		'
		'Frame27
		'
		Me.Frame27.BackColor = System.Drawing.SystemColors.Control
		Me.Frame27.Controls.Add(Me.DTPicker9)
		Me.Frame27.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame27.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame27.Location = New System.Drawing.Point(40, 32)
		Me.Frame27.Name = "Frame27"
		Me.Frame27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame27.Size = New System.Drawing.Size(129, 49)
		Me.Frame27.TabIndex = 71
		Me.Frame27.TabStop = False
		Me.Frame27.Text = "Enter Starting Date"
		'
		'Command14
		'
		Me.Command14.BackColor = System.Drawing.Color.FromARGB(192, 192, 255)
		Me.Command14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command14.Location = New System.Drawing.Point(56, 136)
		Me.Command14.Name = "Command14"
		Me.Command14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command14.Size = New System.Drawing.Size(105, 25)
		Me.Command14.TabIndex = 73
		Me.Command14.Text = "RUN >>"
		Me.Command14.UseVisualStyleBackColor = False
		'
		'Frame28
		'
		Me.Frame28.BackColor = System.Drawing.SystemColors.Control
		Me.Frame28.Controls.Add(Me.DTPicker10)
		Me.Frame28.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame28.Location = New System.Drawing.Point(40, 80)
		Me.Frame28.Name = "Frame28"
		Me.Frame28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame28.Size = New System.Drawing.Size(129, 49)
		Me.Frame28.TabIndex = 74
		Me.Frame28.TabStop = False
		Me.Frame28.Text = "Enter End Date"
		'
		'DTPicker9
		'
		Me.DTPicker9.Location = New System.Drawing.Point(8, 16)
		Me.DTPicker9.Name = "DTPicker9"
		Me.DTPicker9.Size = New System.Drawing.Size(113, 20)
		'
		'DTPicker10
		'
		Me.DTPicker10.Location = New System.Drawing.Point(8, 16)
		Me.DTPicker10.Name = "DTPicker10"
		Me.DTPicker10.Size = New System.Drawing.Size(113, 20)
		'
		'Frame17
		'
		Me.Frame17.BackColor = System.Drawing.SystemColors.Control
		Me.Frame17.Controls.Add(Me.Command7)
		Me.Frame17.Controls.Add(Me.Text6)
		Me.Frame17.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame17.Location = New System.Drawing.Point(-4952, 48)
		Me.Frame17.Name = "Frame17"
		Me.Frame17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame17.Size = New System.Drawing.Size(121, 97)
		Me.Frame17.TabIndex = 32
		Me.Frame17.TabStop = False
		Me.Frame17.Text = "Enter Year"
		'
		'Command7
		'
		Me.Command7.BackColor = System.Drawing.Color.FromARGB(192, 192, 255)
		Me.Command7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command7.Location = New System.Drawing.Point(8, 56)
		Me.Command7.Name = "Command7"
		Me.Command7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command7.Size = New System.Drawing.Size(105, 25)
		Me.Command7.TabIndex = 34
		Me.Command7.Text = "RUN >>"
		Me.Command7.UseVisualStyleBackColor = False
		'
		'Text6
		'
		Me.Text6.AcceptsReturn = True
		Me.Text6.BackColor = System.Drawing.SystemColors.Window
		Me.Text6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text6.Location = New System.Drawing.Point(16, 16)
		Me.Text6.MaxLength = 0
		Me.Text6.Name = "Text6"
		Me.Text6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text6.Size = New System.Drawing.Size(89, 20)
		Me.Text6.TabIndex = 33
		Me.Text6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Frame15
		'
		Me.Frame15.BackColor = System.Drawing.SystemColors.Control
		Me.Frame15.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame15.Location = New System.Drawing.Point(-4952, 48)
		Me.Frame15.Name = "Frame15"
		Me.Frame15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame15.Size = New System.Drawing.Size(121, 97)
		Me.Frame15.TabIndex = 27
		Me.Frame15.TabStop = False
		Me.Frame15.Text = "Enter Date"
		'
		'Frame10
		'
		Me.Frame10.BackColor = System.Drawing.SystemColors.Control
		Me.Frame10.Controls.Add(Me.SSTab2)
		Me.Frame10.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame10.ForeColor = System.Drawing.Color.FromARGB(0, 128, 0)
		Me.Frame10.Location = New System.Drawing.Point(16, 480)
		Me.Frame10.Name = "Frame10"
		Me.Frame10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame10.Size = New System.Drawing.Size(249, 217)
		Me.Frame10.TabIndex = 15
		Me.Frame10.TabStop = False
		Me.Frame10.Text = "Bar Collection"
		Me.Frame10.Visible = False
		'
		'SSTab2
		'
		Me.SSTab2.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
		Me.SSTab2.Controls.Add(Me._SSTab2_TabPage0)
		Me.SSTab2.Controls.Add(Me._SSTab2_TabPage1)
		Me.SSTab2.Controls.Add(Me._SSTab2_TabPage2)
		Me.SSTab2.Controls.Add(Me._SSTab2_TabPage3)
		Me.SSTab2.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab2.ItemSize = New System.Drawing.Size(42, 18)
		Me.SSTab2.Location = New System.Drawing.Point(16, 24)
		Me.SSTab2.Name = "SSTab2"
		Me.SSTab2.SelectedIndex = 0
		Me.SSTab2.Size = New System.Drawing.Size(217, 177)
		Me.SSTab2.TabIndex = 17
		'
		'_SSTab2_TabPage0
		'
		Me._SSTab2_TabPage0.Controls.Add(Me.Frame20)
		Me._SSTab2_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._SSTab2_TabPage0.Name = "_SSTab2_TabPage0"
		Me._SSTab2_TabPage0.Size = New System.Drawing.Size(209, 151)
		Me._SSTab2_TabPage0.TabIndex = 0
		Me._SSTab2_TabPage0.Text = "Daily"
		'
		'Frame20
		'
		Me.Frame20.BackColor = System.Drawing.SystemColors.Control
		Me.Frame20.Controls.Add(Me.Command10)
		Me.Frame20.Controls.Add(Me.DTPicker2)
		Me.Frame20.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame20.Location = New System.Drawing.Point(40, 44)
		Me.Frame20.Name = "Frame20"
		Me.Frame20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame20.Size = New System.Drawing.Size(137, 97)
		Me.Frame20.TabIndex = 43
		Me.Frame20.TabStop = False
		Me.Frame20.Text = "Enter Date"
		'
		'Command10
		'
		Me.Command10.BackColor = System.Drawing.Color.FromARGB(192, 192, 255)
		Me.Command10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command10.Location = New System.Drawing.Point(16, 64)
		Me.Command10.Name = "Command10"
		Me.Command10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command10.Size = New System.Drawing.Size(105, 25)
		Me.Command10.TabIndex = 44
		Me.Command10.Text = "RUN >>"
		Me.Command10.UseVisualStyleBackColor = False
		'
		'DTPicker2
		'
		Me.DTPicker2.Location = New System.Drawing.Point(16, 24)
		Me.DTPicker2.Name = "DTPicker2"
		Me.DTPicker2.Size = New System.Drawing.Size(105, 20)
		Me.DTPicker2.TabIndex = 45
		'
		'_SSTab2_TabPage1
		'
		Me._SSTab2_TabPage1.Controls.Add(Me.Frame13)
		Me._SSTab2_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me._SSTab2_TabPage1.Name = "_SSTab2_TabPage1"
		Me._SSTab2_TabPage1.Size = New System.Drawing.Size(209, 151)
		Me._SSTab2_TabPage1.TabIndex = 1
		Me._SSTab2_TabPage1.Text = "Monthly"
		'
		'Frame13
		'
		Me.Frame13.BackColor = System.Drawing.SystemColors.Control
		Me.Frame13.Controls.Add(Me.Command5)
		Me.Frame13.Controls.Add(Me.Combo2)
		Me.Frame13.Controls.Add(Me.Text4)
		Me.Frame13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame13.Location = New System.Drawing.Point(40, 44)
		Me.Frame13.Name = "Frame13"
		Me.Frame13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame13.Size = New System.Drawing.Size(137, 105)
		Me.Frame13.TabIndex = 21
		Me.Frame13.TabStop = False
		Me.Frame13.Text = "Enter Month and Year"
		'
		'Command5
		'
		Me.Command5.BackColor = System.Drawing.Color.FromARGB(192, 192, 255)
		Me.Command5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command5.Location = New System.Drawing.Point(16, 68)
		Me.Command5.Name = "Command5"
		Me.Command5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command5.Size = New System.Drawing.Size(105, 25)
		Me.Command5.TabIndex = 24
		Me.Command5.Text = "RUN >>"
		Me.Command5.UseVisualStyleBackColor = False
		'
		'Combo2
		'
		Me.Combo2.BackColor = System.Drawing.SystemColors.Window
		Me.Combo2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Combo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Combo2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Combo2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Combo2.Items.AddRange(New Object(){"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
		Me.Combo2.Location = New System.Drawing.Point(24, 16)
		Me.Combo2.Name = "Combo2"
		Me.Combo2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Combo2.Size = New System.Drawing.Size(89, 22)
		Me.Combo2.TabIndex = 23
		'
		'Text4
		'
		Me.Text4.AcceptsReturn = True
		Me.Text4.BackColor = System.Drawing.SystemColors.Window
		Me.Text4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text4.Location = New System.Drawing.Point(24, 40)
		Me.Text4.MaxLength = 0
		Me.Text4.Name = "Text4"
		Me.Text4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text4.Size = New System.Drawing.Size(89, 20)
		Me.Text4.TabIndex = 22
		Me.Text4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'_SSTab2_TabPage2
		'
		Me._SSTab2_TabPage2.Controls.Add(Me.Frame19)
		Me._SSTab2_TabPage2.Location = New System.Drawing.Point(4, 22)
		Me._SSTab2_TabPage2.Name = "_SSTab2_TabPage2"
		Me._SSTab2_TabPage2.Size = New System.Drawing.Size(209, 151)
		Me._SSTab2_TabPage2.TabIndex = 2
		Me._SSTab2_TabPage2.Text = "Yearly"
		'
		'Frame19
		'
		Me.Frame19.BackColor = System.Drawing.SystemColors.Control
		Me.Frame19.Controls.Add(Me.Text8)
		Me.Frame19.Controls.Add(Me.Command9)
		Me.Frame19.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame19.Location = New System.Drawing.Point(40, 44)
		Me.Frame19.Name = "Frame19"
		Me.Frame19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame19.Size = New System.Drawing.Size(137, 97)
		Me.Frame19.TabIndex = 40
		Me.Frame19.TabStop = False
		Me.Frame19.Text = "Enter Year"
		'
		'Text8
		'
		Me.Text8.AcceptsReturn = True
		Me.Text8.BackColor = System.Drawing.SystemColors.Window
		Me.Text8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text8.Location = New System.Drawing.Point(24, 24)
		Me.Text8.MaxLength = 0
		Me.Text8.Name = "Text8"
		Me.Text8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text8.Size = New System.Drawing.Size(89, 20)
		Me.Text8.TabIndex = 42
		Me.Text8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Command9
		'
		Me.Command9.BackColor = System.Drawing.Color.FromARGB(192, 192, 255)
		Me.Command9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command9.Location = New System.Drawing.Point(16, 56)
		Me.Command9.Name = "Command9"
		Me.Command9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command9.Size = New System.Drawing.Size(105, 25)
		Me.Command9.TabIndex = 41
		Me.Command9.Text = "RUN >>"
		Me.Command9.UseVisualStyleBackColor = False
		'
		'_SSTab2_TabPage3
		'
		Me._SSTab2_TabPage3.Controls.Add(Me.Frame25)
		Me._SSTab2_TabPage3.Controls.Add(Me.Command13)
		Me._SSTab2_TabPage3.Controls.Add(Me.Frame26)
		Me._SSTab2_TabPage3.Location = New System.Drawing.Point(4, 22)
		Me._SSTab2_TabPage3.Name = "_SSTab2_TabPage3"
		Me._SSTab2_TabPage3.Size = New System.Drawing.Size(209, 151)
		Me._SSTab2_TabPage3.TabIndex = 3
		Me._SSTab2_TabPage3.Text = "Periodic"
		'
		'Frame25
		'
		Me.Frame25.BackColor = System.Drawing.SystemColors.Control
		Me.Frame25.Controls.Add(Me.DTPicker7)
		Me.Frame25.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame25.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame25.Location = New System.Drawing.Point(40, 32)
		Me.Frame25.Name = "Frame25"
		Me.Frame25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame25.Size = New System.Drawing.Size(129, 49)
		Me.Frame25.TabIndex = 66
		Me.Frame25.TabStop = False
		Me.Frame25.Text = "Enter Starting Date"
		'
		'DTPicker7
		'
		Me.DTPicker7.Location = New System.Drawing.Point(8, 16)
		Me.DTPicker7.Name = "DTPicker7"
		Me.DTPicker7.Size = New System.Drawing.Size(113, 20)
		Me.DTPicker7.TabIndex = 67
		'
		'Command13
		'
		Me.Command13.BackColor = System.Drawing.Color.FromARGB(192, 192, 255)
		Me.Command13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command13.Location = New System.Drawing.Point(56, 136)
		Me.Command13.Name = "Command13"
		Me.Command13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command13.Size = New System.Drawing.Size(105, 25)
		Me.Command13.TabIndex = 68
		Me.Command13.Text = "RUN >>"
		Me.Command13.UseVisualStyleBackColor = False
		'
		'Frame26
		'
		Me.Frame26.BackColor = System.Drawing.SystemColors.Control
		Me.Frame26.Controls.Add(Me.DTPicker8)
		Me.Frame26.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame26.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame26.Location = New System.Drawing.Point(40, 80)
		Me.Frame26.Name = "Frame26"
		Me.Frame26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame26.Size = New System.Drawing.Size(129, 49)
		Me.Frame26.TabIndex = 69
		Me.Frame26.TabStop = False
		Me.Frame26.Text = "Enter End Date"
		'
		'DTPicker8
		'
		Me.DTPicker8.Location = New System.Drawing.Point(8, 16)
		Me.DTPicker8.Name = "DTPicker8"
		Me.DTPicker8.Size = New System.Drawing.Size(113, 20)
		Me.DTPicker8.TabIndex = 70
		'
		'Frame14
		'
		Me.Frame14.BackColor = System.Drawing.SystemColors.Control
		Me.Frame14.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame14.Location = New System.Drawing.Point(-4952, 48)
		Me.Frame14.Name = "Frame14"
		Me.Frame14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame14.Size = New System.Drawing.Size(121, 97)
		Me.Frame14.TabIndex = 25
		Me.Frame14.TabStop = False
		Me.Frame14.Text = "Enter Date"
		'
		'Frame12
		'
		Me.Frame12.BackColor = System.Drawing.SystemColors.Control
		Me.Frame12.Controls.Add(Me.Text3)
		Me.Frame12.Controls.Add(Me.Command4)
		Me.Frame12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame12.Location = New System.Drawing.Point(-4952, 48)
		Me.Frame12.Name = "Frame12"
		Me.Frame12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame12.Size = New System.Drawing.Size(121, 97)
		Me.Frame12.TabIndex = 18
		Me.Frame12.TabStop = False
		Me.Frame12.Text = "Enter Year"
		'
		'Text3
		'
		Me.Text3.AcceptsReturn = True
		Me.Text3.BackColor = System.Drawing.SystemColors.Window
		Me.Text3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text3.Location = New System.Drawing.Point(16, 16)
		Me.Text3.MaxLength = 0
		Me.Text3.Name = "Text3"
		Me.Text3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text3.Size = New System.Drawing.Size(89, 20)
		Me.Text3.TabIndex = 20
		Me.Text3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Command4
		'
		Me.Command4.BackColor = System.Drawing.Color.FromARGB(192, 192, 255)
		Me.Command4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command4.Location = New System.Drawing.Point(8, 56)
		Me.Command4.Name = "Command4"
		Me.Command4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command4.Size = New System.Drawing.Size(105, 25)
		Me.Command4.TabIndex = 19
		Me.Command4.Text = "RUN >>"
		Me.Command4.UseVisualStyleBackColor = False
		'
		'Frame8
		'
		Me.Frame8.BackColor = System.Drawing.SystemColors.Control
		Me.Frame8.Controls.Add(Me.SSTab3)
		Me.Frame8.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame8.ForeColor = System.Drawing.Color.FromARGB(0, 128, 0)
		Me.Frame8.Location = New System.Drawing.Point(280, 16)
		Me.Frame8.Name = "Frame8"
		Me.Frame8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame8.Size = New System.Drawing.Size(249, 217)
		Me.Frame8.TabIndex = 0
		Me.Frame8.TabStop = False
		Me.Frame8.Text = "Extra's Collection"
		'
		'SSTab3
		'
		Me.SSTab3.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
		Me.SSTab3.Controls.Add(Me._SSTab3_TabPage0)
		Me.SSTab3.Controls.Add(Me._SSTab3_TabPage1)
		Me.SSTab3.Controls.Add(Me._SSTab3_TabPage2)
		Me.SSTab3.Controls.Add(Me._SSTab3_TabPage3)
		Me.SSTab3.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab3.ItemSize = New System.Drawing.Size(42, 18)
		Me.SSTab3.Location = New System.Drawing.Point(16, 24)
		Me.SSTab3.Name = "SSTab3"
		Me.SSTab3.SelectedIndex = 3
		Me.SSTab3.Size = New System.Drawing.Size(217, 177)
		Me.SSTab3.TabIndex = 1
		'
		'_SSTab3_TabPage0
		'
		Me._SSTab3_TabPage0.Controls.Add(Me.Frame5)
		Me._SSTab3_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._SSTab3_TabPage0.Name = "_SSTab3_TabPage0"
		Me._SSTab3_TabPage0.Size = New System.Drawing.Size(209, 151)
		Me._SSTab3_TabPage0.TabIndex = 0
		Me._SSTab3_TabPage0.Text = "Daily"
		'
		'Frame5
		'
		Me.Frame5.BackColor = System.Drawing.SystemColors.Control
		Me.Frame5.Controls.Add(Me.Command2)
		Me.Frame5.Controls.Add(Me.DTPicker1)
		Me.Frame5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.Location = New System.Drawing.Point(40, 40)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame5.Size = New System.Drawing.Size(137, 97)
		Me.Frame5.TabIndex = 2
		Me.Frame5.TabStop = False
		Me.Frame5.Text = "Enter Date"
		'
		'Command2
		'
		Me.Command2.BackColor = System.Drawing.Color.FromARGB(192, 192, 255)
		Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command2.Location = New System.Drawing.Point(16, 64)
		Me.Command2.Name = "Command2"
		Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command2.Size = New System.Drawing.Size(105, 25)
		Me.Command2.TabIndex = 35
		Me.Command2.Text = "RUN >>"
		Me.Command2.UseVisualStyleBackColor = False
		'
		'DTPicker1
		'
		Me.DTPicker1.Location = New System.Drawing.Point(16, 24)
		Me.DTPicker1.Name = "DTPicker1"
		Me.DTPicker1.Size = New System.Drawing.Size(105, 20)
		Me.DTPicker1.TabIndex = 36
		'
		'_SSTab3_TabPage1
		'
		Me._SSTab3_TabPage1.Controls.Add(Me.Frame6)
		Me._SSTab3_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me._SSTab3_TabPage1.Name = "_SSTab3_TabPage1"
		Me._SSTab3_TabPage1.Size = New System.Drawing.Size(209, 151)
		Me._SSTab3_TabPage1.TabIndex = 1
		Me._SSTab3_TabPage1.Text = "Monthly"
		'
		'Frame6
		'
		Me.Frame6.BackColor = System.Drawing.SystemColors.Control
		Me.Frame6.Controls.Add(Me.Text2)
		Me.Frame6.Controls.Add(Me.Combo1)
		Me.Frame6.Controls.Add(Me.Command3)
		Me.Frame6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame6.Location = New System.Drawing.Point(40, 40)
		Me.Frame6.Name = "Frame6"
		Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame6.Size = New System.Drawing.Size(137, 113)
		Me.Frame6.TabIndex = 3
		Me.Frame6.TabStop = False
		Me.Frame6.Text = "Enter Month and Year"
		'
		'Text2
		'
		Me.Text2.AcceptsReturn = True
		Me.Text2.BackColor = System.Drawing.SystemColors.Window
		Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text2.Location = New System.Drawing.Point(24, 48)
		Me.Text2.MaxLength = 0
		Me.Text2.Name = "Text2"
		Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text2.Size = New System.Drawing.Size(89, 20)
		Me.Text2.TabIndex = 6
		Me.Text2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Combo1
		'
		Me.Combo1.BackColor = System.Drawing.SystemColors.Window
		Me.Combo1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Combo1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Combo1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Combo1.Items.AddRange(New Object(){"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
		Me.Combo1.Location = New System.Drawing.Point(24, 24)
		Me.Combo1.Name = "Combo1"
		Me.Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Combo1.Size = New System.Drawing.Size(89, 22)
		Me.Combo1.TabIndex = 5
		'
		'Command3
		'
		Me.Command3.BackColor = System.Drawing.Color.FromARGB(192, 192, 255)
		Me.Command3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command3.Location = New System.Drawing.Point(16, 76)
		Me.Command3.Name = "Command3"
		Me.Command3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command3.Size = New System.Drawing.Size(105, 25)
		Me.Command3.TabIndex = 4
		Me.Command3.Text = "RUN >>"
		Me.Command3.UseVisualStyleBackColor = False
		'
		'_SSTab3_TabPage2
		'
		Me._SSTab3_TabPage2.Controls.Add(Me.Frame7)
		Me._SSTab3_TabPage2.Location = New System.Drawing.Point(4, 22)
		Me._SSTab3_TabPage2.Name = "_SSTab3_TabPage2"
		Me._SSTab3_TabPage2.Size = New System.Drawing.Size(209, 151)
		Me._SSTab3_TabPage2.TabIndex = 2
		Me._SSTab3_TabPage2.Text = "Yearly"
		'
		'Frame7
		'
		Me.Frame7.BackColor = System.Drawing.SystemColors.Control
		Me.Frame7.Controls.Add(Me.Command1)
		Me.Frame7.Controls.Add(Me.Text1)
		Me.Frame7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame7.Location = New System.Drawing.Point(40, 48)
		Me.Frame7.Name = "Frame7"
		Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame7.Size = New System.Drawing.Size(137, 97)
		Me.Frame7.TabIndex = 7
		Me.Frame7.TabStop = False
		Me.Frame7.Text = "Enter Year"
		'
		'Command1
		'
		Me.Command1.BackColor = System.Drawing.Color.FromARGB(192, 192, 255)
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Location = New System.Drawing.Point(16, 56)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command1.Size = New System.Drawing.Size(105, 25)
		Me.Command1.TabIndex = 9
		Me.Command1.Text = "RUN >>"
		Me.Command1.UseVisualStyleBackColor = False
		'
		'Text1
		'
		Me.Text1.AcceptsReturn = True
		Me.Text1.BackColor = System.Drawing.SystemColors.Window
		Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text1.Location = New System.Drawing.Point(24, 24)
		Me.Text1.MaxLength = 0
		Me.Text1.Name = "Text1"
		Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text1.Size = New System.Drawing.Size(89, 20)
		Me.Text1.TabIndex = 8
		Me.Text1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'_SSTab3_TabPage3
		'
		Me._SSTab3_TabPage3.Controls.Add(Me.Frame23)
		Me._SSTab3_TabPage3.Controls.Add(Me.Command12)
		Me._SSTab3_TabPage3.Controls.Add(Me.Frame24)
		Me._SSTab3_TabPage3.Location = New System.Drawing.Point(4, 22)
		Me._SSTab3_TabPage3.Name = "_SSTab3_TabPage3"
		Me._SSTab3_TabPage3.Size = New System.Drawing.Size(209, 151)
		Me._SSTab3_TabPage3.TabIndex = 3
		Me._SSTab3_TabPage3.Text = "Periodic"
		'
		'Frame23
		'
		Me.Frame23.BackColor = System.Drawing.SystemColors.Control
		Me.Frame23.Controls.Add(Me.DTPicker5)
		Me.Frame23.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame23.Location = New System.Drawing.Point(40, 32)
		Me.Frame23.Name = "Frame23"
		Me.Frame23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame23.Size = New System.Drawing.Size(129, 49)
		Me.Frame23.TabIndex = 61
		Me.Frame23.TabStop = False
		Me.Frame23.Text = "Enter Starting Date"
		'
		'DTPicker5
		'
		Me.DTPicker5.Location = New System.Drawing.Point(8, 16)
		Me.DTPicker5.Name = "DTPicker5"
		Me.DTPicker5.Size = New System.Drawing.Size(113, 20)
		Me.DTPicker5.TabIndex = 62
		'
		'Command12
		'
		Me.Command12.BackColor = System.Drawing.Color.FromARGB(192, 192, 255)
		Me.Command12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Command12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command12.Location = New System.Drawing.Point(56, 136)
		Me.Command12.Name = "Command12"
		Me.Command12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command12.Size = New System.Drawing.Size(105, 25)
		Me.Command12.TabIndex = 63
		Me.Command12.Text = "RUN >>"
		Me.Command12.UseVisualStyleBackColor = False
		'
		'Frame24
		'
		Me.Frame24.BackColor = System.Drawing.SystemColors.Control
		Me.Frame24.Controls.Add(Me.DTPicker6)
		Me.Frame24.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame24.Location = New System.Drawing.Point(40, 80)
		Me.Frame24.Name = "Frame24"
		Me.Frame24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame24.Size = New System.Drawing.Size(129, 49)
		Me.Frame24.TabIndex = 64
		Me.Frame24.TabStop = False
		Me.Frame24.Text = "Enter End Date"
		'
		'DTPicker6
		'
		Me.DTPicker6.Location = New System.Drawing.Point(8, 16)
		Me.DTPicker6.Name = "DTPicker6"
		Me.DTPicker6.Size = New System.Drawing.Size(113, 20)
		Me.DTPicker6.TabIndex = 65
		'
		'cmdClose
		'
		Me.cmdClose.BackColor = System.Drawing.Color.White
		Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdClose.Location = New System.Drawing.Point(440, 406)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdClose.Size = New System.Drawing.Size(89, 49)
		Me.cmdClose.TabIndex = 77
		Me.cmdClose.Text = "&Exit"
		Me.cmdClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
		Me.cmdClose.UseVisualStyleBackColor = False
		'
		'frmReports
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(541, 474)
		Me.Controls.Add(Me.cmdClose)
		Me.Controls.Add(Me.Frame29)
		Me.Controls.Add(Me.Frame9)
		Me.Controls.Add(Me.Frame11)
		Me.Controls.Add(Me.Frame10)
		Me.Controls.Add(Me.Frame8)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Location = New System.Drawing.Point(3, 29)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmReports"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Reports"
		Me.Frame29.ResumeLayout(False)
		Me.SSTab5.ResumeLayout(False)
		Me._SSTab5_TabPage0.ResumeLayout(False)
		Me.Frame32.ResumeLayout(False)
		Me.Frame35.ResumeLayout(False)
		Me._SSTab5_TabPage1.ResumeLayout(False)
		Me.Frame37.ResumeLayout(False)
		Me.Frame36.ResumeLayout(False)
		Me.Frame34.ResumeLayout(False)
		Me.Frame33.ResumeLayout(False)
		Me.Frame31.ResumeLayout(False)
		Me.Frame31.PerformLayout()
		Me.Frame30.ResumeLayout(False)
		Me.Frame30.PerformLayout()
		Me.Frame9.ResumeLayout(False)
		Me.SSTab1.ResumeLayout(False)
		Me._SSTab1_TabPage0.ResumeLayout(False)
		Me.Frame4.ResumeLayout(False)
		Me._SSTab1_TabPage1.ResumeLayout(False)
		Me.Frame3.ResumeLayout(False)
		Me.Frame3.PerformLayout()
		Me._SSTab1_TabPage2.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me._SSTab1_TabPage3.ResumeLayout(False)
		Me.Frame22.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		Me.Frame11.ResumeLayout(False)
		Me.SSTab4.ResumeLayout(False)
		Me._SSTab4_TabPage0.ResumeLayout(False)
		Me.Frame21.ResumeLayout(False)
		Me._SSTab4_TabPage1.ResumeLayout(False)
		Me.Frame16.ResumeLayout(False)
		Me.Frame16.PerformLayout()
		Me._SSTab4_TabPage2.ResumeLayout(False)
		Me.Frame18.ResumeLayout(False)
		Me.Frame18.PerformLayout()
		Me._SSTab4_TabPage3.ResumeLayout(False)
		Me.Frame17.ResumeLayout(False)
		Me.Frame17.PerformLayout()
		Me.Frame10.ResumeLayout(False)
		Me.SSTab2.ResumeLayout(False)
		Me._SSTab2_TabPage0.ResumeLayout(False)
		Me.Frame20.ResumeLayout(False)
		Me._SSTab2_TabPage1.ResumeLayout(False)
		Me.Frame13.ResumeLayout(False)
		Me.Frame13.PerformLayout()
		Me._SSTab2_TabPage2.ResumeLayout(False)
		Me.Frame19.ResumeLayout(False)
		Me.Frame19.PerformLayout()
		Me._SSTab2_TabPage3.ResumeLayout(False)
		Me.Frame25.ResumeLayout(False)
		Me.Frame26.ResumeLayout(False)
		Me.Frame12.ResumeLayout(False)
		Me.Frame12.PerformLayout()
		Me.Frame8.ResumeLayout(False)
		Me.SSTab3.ResumeLayout(False)
		Me._SSTab3_TabPage0.ResumeLayout(False)
		Me.Frame5.ResumeLayout(False)
		Me._SSTab3_TabPage1.ResumeLayout(False)
		Me.Frame6.ResumeLayout(False)
		Me.Frame6.PerformLayout()
		Me._SSTab3_TabPage2.ResumeLayout(False)
		Me.Frame7.ResumeLayout(False)
		Me.Frame7.PerformLayout()
		Me._SSTab3_TabPage3.ResumeLayout(False)
		Me.Frame23.ResumeLayout(False)
		Me.Frame24.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
