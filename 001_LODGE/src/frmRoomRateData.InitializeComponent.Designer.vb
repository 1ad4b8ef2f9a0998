Partial Friend Class frmRoomRateData
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRoomRateData))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdApplyAll = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.optPackage = New System.Windows.Forms.RadioButton
        Me.optMonthly = New System.Windows.Forms.RadioButton
        Me.cmdWDXCh = New System.Windows.Forms.Button
        Me.txtWDXCh = New System.Windows.Forms.TextBox
        Me.cmdWDXAd = New System.Windows.Forms.Button
        Me.txtWDXAd = New System.Windows.Forms.TextBox
        Me.cmdWEXCh = New System.Windows.Forms.Button
        Me.txtWEXCh = New System.Windows.Forms.TextBox
        Me.cmdWEXAd = New System.Windows.Forms.Button
        Me.txtWEXAd = New System.Windows.Forms.TextBox
        Me.cmdWD4Ad = New System.Windows.Forms.Button
        Me.txtWD4Ad = New System.Windows.Forms.TextBox
        Me.cmdWD3Ad = New System.Windows.Forms.Button
        Me.txtWD3Ad = New System.Windows.Forms.TextBox
        Me.cmdWD2Ad = New System.Windows.Forms.Button
        Me.txtWD2Ad = New System.Windows.Forms.TextBox
        Me.cmdWD1Ad = New System.Windows.Forms.Button
        Me.txtWD1Ad = New System.Windows.Forms.TextBox
        Me.cmdWE4Ad = New System.Windows.Forms.Button
        Me.txtWE4Ad = New System.Windows.Forms.TextBox
        Me.cmdWE3Ad = New System.Windows.Forms.Button
        Me.txtWE3Ad = New System.Windows.Forms.TextBox
        Me.cmdWE2Ad = New System.Windows.Forms.Button
        Me.txtWE2Ad = New System.Windows.Forms.TextBox
        Me.cmdWE1Ad = New System.Windows.Forms.Button
        Me.txtWE1Ad = New System.Windows.Forms.TextBox
        Me.txtNoChild = New System.Windows.Forms.TextBox
        Me.chkSat = New System.Windows.Forms.CheckBox
        Me.chkFri = New System.Windows.Forms.CheckBox
        Me.chkThu = New System.Windows.Forms.CheckBox
        Me.chkWed = New System.Windows.Forms.CheckBox
        Me.chkTue = New System.Windows.Forms.CheckBox
        Me.chkMon = New System.Windows.Forms.CheckBox
        Me.chkSun = New System.Windows.Forms.CheckBox
        Me.Text3 = New System.Windows.Forms.TextBox
        Me._data_99 = New System.Windows.Forms.TextBox
        Me.optDaily = New System.Windows.Forms.RadioButton
        Me.optWeekly = New System.Windows.Forms.RadioButton
        Me.Text2 = New System.Windows.Forms.TextBox
        Me.Combo1 = New System.Windows.Forms.ComboBox
        Me._data_3 = New System.Windows.Forms.TextBox
        Me._data_2 = New System.Windows.Forms.TextBox
        Me._data_1 = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Shape5 = New System.Windows.Forms.Label
        Me.Shape4 = New System.Windows.Forms.Label
        Me.Shape3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtDesctiption = New System.Windows.Forms.TextBox
        Me._data_0 = New System.Windows.Forms.TextBox
        Me.LblDescription = New System.Windows.Forms.Label
        Me.chkVat = New System.Windows.Forms.CheckBox
        Me.chkHideRate = New System.Windows.Forms.CheckBox
        Me.chkDisabled = New System.Windows.Forms.CheckBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.chkDefaultRate = New System.Windows.Forms.CheckBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtChargTLevy = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.ComboRoomType = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtFrom = New System.Windows.Forms.DateTimePicker
        Me.Label9 = New System.Windows.Forms.Label
        Me.dtTo = New System.Windows.Forms.DateTimePicker
        Me.cmdLoadRoomCategories = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ChkIsRoomWiseRate = New System.Windows.Forms.CheckBox
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdApplyAll
        '
        Me.cmdApplyAll.BackColor = System.Drawing.Color.White
        Me.cmdApplyAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdApplyAll.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdApplyAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdApplyAll.Location = New System.Drawing.Point(320, 416)
        Me.cmdApplyAll.Name = "cmdApplyAll"
        Me.cmdApplyAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdApplyAll.Size = New System.Drawing.Size(155, 69)
        Me.cmdApplyAll.TabIndex = 82
        Me.cmdApplyAll.Text = "&Apply 'Single Adult' rate to all"
        Me.cmdApplyAll.UseVisualStyleBackColor = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.Color.White
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(424, 520)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(97, 49)
        Me.cmdClose.TabIndex = 76
        Me.cmdClose.Text = "&Exit"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.White
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(312, 520)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(97, 49)
        Me.cmdExit.TabIndex = 77
        Me.cmdExit.Text = "&Undo"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'optPackage
        '
        Me.optPackage.BackColor = System.Drawing.SystemColors.Control
        Me.optPackage.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPackage.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPackage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPackage.Location = New System.Drawing.Point(423, 266)
        Me.optPackage.Name = "optPackage"
        Me.optPackage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPackage.Size = New System.Drawing.Size(129, 32)
        Me.optPackage.TabIndex = 17
        Me.optPackage.TabStop = True
        Me.optPackage.Text = "Package Charge"
        Me.optPackage.UseVisualStyleBackColor = False
        '
        'optMonthly
        '
        Me.optMonthly.BackColor = System.Drawing.SystemColors.Control
        Me.optMonthly.Cursor = System.Windows.Forms.Cursors.Default
        Me.optMonthly.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optMonthly.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optMonthly.Location = New System.Drawing.Point(299, 267)
        Me.optMonthly.Name = "optMonthly"
        Me.optMonthly.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optMonthly.Size = New System.Drawing.Size(121, 32)
        Me.optMonthly.TabIndex = 16
        Me.optMonthly.TabStop = True
        Me.optMonthly.Text = "Monthly Charge"
        Me.optMonthly.UseVisualStyleBackColor = False
        '
        'cmdWDXCh
        '
        Me.cmdWDXCh.BackColor = System.Drawing.Color.White
        Me.cmdWDXCh.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdWDXCh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWDXCh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdWDXCh.Location = New System.Drawing.Point(283, 416)
        Me.cmdWDXCh.Name = "cmdWDXCh"
        Me.cmdWDXCh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdWDXCh.Size = New System.Drawing.Size(25, 25)
        Me.cmdWDXCh.TabIndex = 27
        Me.cmdWDXCh.Text = "..."
        Me.cmdWDXCh.UseVisualStyleBackColor = False
        '
        'txtWDXCh
        '
        Me.txtWDXCh.AcceptsReturn = True
        Me.txtWDXCh.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWDXCh.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWDXCh.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWDXCh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWDXCh.Location = New System.Drawing.Point(211, 416)
        Me.txtWDXCh.MaxLength = 8
        Me.txtWDXCh.Name = "txtWDXCh"
        Me.txtWDXCh.ReadOnly = True
        Me.txtWDXCh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWDXCh.Size = New System.Drawing.Size(72, 22)
        Me.txtWDXCh.TabIndex = 72
        Me.txtWDXCh.Text = "0.00"
        Me.txtWDXCh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdWDXAd
        '
        Me.cmdWDXAd.BackColor = System.Drawing.Color.White
        Me.cmdWDXAd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdWDXAd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWDXAd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdWDXAd.Location = New System.Drawing.Point(176, 416)
        Me.cmdWDXAd.Name = "cmdWDXAd"
        Me.cmdWDXAd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdWDXAd.Size = New System.Drawing.Size(25, 25)
        Me.cmdWDXAd.TabIndex = 26
        Me.cmdWDXAd.Text = "..."
        Me.cmdWDXAd.UseVisualStyleBackColor = False
        '
        'txtWDXAd
        '
        Me.txtWDXAd.AcceptsReturn = True
        Me.txtWDXAd.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWDXAd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWDXAd.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWDXAd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWDXAd.Location = New System.Drawing.Point(104, 416)
        Me.txtWDXAd.MaxLength = 8
        Me.txtWDXAd.Name = "txtWDXAd"
        Me.txtWDXAd.ReadOnly = True
        Me.txtWDXAd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWDXAd.Size = New System.Drawing.Size(72, 22)
        Me.txtWDXAd.TabIndex = 71
        Me.txtWDXAd.Text = "0.00"
        Me.txtWDXAd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdWEXCh
        '
        Me.cmdWEXCh.BackColor = System.Drawing.Color.White
        Me.cmdWEXCh.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdWEXCh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWEXCh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdWEXCh.Location = New System.Drawing.Point(283, 448)
        Me.cmdWEXCh.Name = "cmdWEXCh"
        Me.cmdWEXCh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdWEXCh.Size = New System.Drawing.Size(25, 25)
        Me.cmdWEXCh.TabIndex = 29
        Me.cmdWEXCh.Text = "..."
        Me.cmdWEXCh.UseVisualStyleBackColor = False
        '
        'txtWEXCh
        '
        Me.txtWEXCh.AcceptsReturn = True
        Me.txtWEXCh.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWEXCh.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWEXCh.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWEXCh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWEXCh.Location = New System.Drawing.Point(211, 448)
        Me.txtWEXCh.MaxLength = 8
        Me.txtWEXCh.Name = "txtWEXCh"
        Me.txtWEXCh.ReadOnly = True
        Me.txtWEXCh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWEXCh.Size = New System.Drawing.Size(72, 22)
        Me.txtWEXCh.TabIndex = 70
        Me.txtWEXCh.Text = "0.00"
        Me.txtWEXCh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdWEXAd
        '
        Me.cmdWEXAd.BackColor = System.Drawing.Color.White
        Me.cmdWEXAd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdWEXAd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWEXAd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdWEXAd.Location = New System.Drawing.Point(176, 448)
        Me.cmdWEXAd.Name = "cmdWEXAd"
        Me.cmdWEXAd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdWEXAd.Size = New System.Drawing.Size(25, 25)
        Me.cmdWEXAd.TabIndex = 28
        Me.cmdWEXAd.Text = "..."
        Me.cmdWEXAd.UseVisualStyleBackColor = False
        '
        'txtWEXAd
        '
        Me.txtWEXAd.AcceptsReturn = True
        Me.txtWEXAd.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWEXAd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWEXAd.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWEXAd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWEXAd.Location = New System.Drawing.Point(104, 448)
        Me.txtWEXAd.MaxLength = 8
        Me.txtWEXAd.Name = "txtWEXAd"
        Me.txtWEXAd.ReadOnly = True
        Me.txtWEXAd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWEXAd.Size = New System.Drawing.Size(72, 22)
        Me.txtWEXAd.TabIndex = 69
        Me.txtWEXAd.Text = "0.00"
        Me.txtWEXAd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdWD4Ad
        '
        Me.cmdWD4Ad.BackColor = System.Drawing.Color.White
        Me.cmdWD4Ad.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdWD4Ad.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWD4Ad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdWD4Ad.Location = New System.Drawing.Point(491, 336)
        Me.cmdWD4Ad.Name = "cmdWD4Ad"
        Me.cmdWD4Ad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdWD4Ad.Size = New System.Drawing.Size(25, 25)
        Me.cmdWD4Ad.TabIndex = 21
        Me.cmdWD4Ad.Text = "..."
        Me.cmdWD4Ad.UseVisualStyleBackColor = False
        '
        'txtWD4Ad
        '
        Me.txtWD4Ad.AcceptsReturn = True
        Me.txtWD4Ad.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWD4Ad.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWD4Ad.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWD4Ad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWD4Ad.Location = New System.Drawing.Point(419, 336)
        Me.txtWD4Ad.MaxLength = 8
        Me.txtWD4Ad.Name = "txtWD4Ad"
        Me.txtWD4Ad.ReadOnly = True
        Me.txtWD4Ad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWD4Ad.Size = New System.Drawing.Size(72, 22)
        Me.txtWD4Ad.TabIndex = 64
        Me.txtWD4Ad.Text = "0.00"
        Me.txtWD4Ad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdWD3Ad
        '
        Me.cmdWD3Ad.BackColor = System.Drawing.Color.White
        Me.cmdWD3Ad.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdWD3Ad.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWD3Ad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdWD3Ad.Location = New System.Drawing.Point(387, 336)
        Me.cmdWD3Ad.Name = "cmdWD3Ad"
        Me.cmdWD3Ad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdWD3Ad.Size = New System.Drawing.Size(25, 25)
        Me.cmdWD3Ad.TabIndex = 20
        Me.cmdWD3Ad.Text = "..."
        Me.cmdWD3Ad.UseVisualStyleBackColor = False
        '
        'txtWD3Ad
        '
        Me.txtWD3Ad.AcceptsReturn = True
        Me.txtWD3Ad.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWD3Ad.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWD3Ad.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWD3Ad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWD3Ad.Location = New System.Drawing.Point(315, 336)
        Me.txtWD3Ad.MaxLength = 8
        Me.txtWD3Ad.Name = "txtWD3Ad"
        Me.txtWD3Ad.ReadOnly = True
        Me.txtWD3Ad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWD3Ad.Size = New System.Drawing.Size(72, 22)
        Me.txtWD3Ad.TabIndex = 63
        Me.txtWD3Ad.Text = "0.00"
        Me.txtWD3Ad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdWD2Ad
        '
        Me.cmdWD2Ad.BackColor = System.Drawing.Color.White
        Me.cmdWD2Ad.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdWD2Ad.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWD2Ad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdWD2Ad.Location = New System.Drawing.Point(283, 336)
        Me.cmdWD2Ad.Name = "cmdWD2Ad"
        Me.cmdWD2Ad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdWD2Ad.Size = New System.Drawing.Size(25, 25)
        Me.cmdWD2Ad.TabIndex = 19
        Me.cmdWD2Ad.Text = "..."
        Me.cmdWD2Ad.UseVisualStyleBackColor = False
        '
        'txtWD2Ad
        '
        Me.txtWD2Ad.AcceptsReturn = True
        Me.txtWD2Ad.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWD2Ad.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWD2Ad.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWD2Ad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWD2Ad.Location = New System.Drawing.Point(211, 336)
        Me.txtWD2Ad.MaxLength = 8
        Me.txtWD2Ad.Name = "txtWD2Ad"
        Me.txtWD2Ad.ReadOnly = True
        Me.txtWD2Ad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWD2Ad.Size = New System.Drawing.Size(72, 22)
        Me.txtWD2Ad.TabIndex = 62
        Me.txtWD2Ad.Text = "0.00"
        Me.txtWD2Ad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdWD1Ad
        '
        Me.cmdWD1Ad.BackColor = System.Drawing.Color.White
        Me.cmdWD1Ad.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdWD1Ad.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWD1Ad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdWD1Ad.Location = New System.Drawing.Point(176, 336)
        Me.cmdWD1Ad.Name = "cmdWD1Ad"
        Me.cmdWD1Ad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdWD1Ad.Size = New System.Drawing.Size(25, 25)
        Me.cmdWD1Ad.TabIndex = 18
        Me.cmdWD1Ad.Text = "..."
        Me.cmdWD1Ad.UseVisualStyleBackColor = False
        '
        'txtWD1Ad
        '
        Me.txtWD1Ad.AcceptsReturn = True
        Me.txtWD1Ad.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWD1Ad.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWD1Ad.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWD1Ad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWD1Ad.Location = New System.Drawing.Point(104, 336)
        Me.txtWD1Ad.MaxLength = 8
        Me.txtWD1Ad.Name = "txtWD1Ad"
        Me.txtWD1Ad.ReadOnly = True
        Me.txtWD1Ad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWD1Ad.Size = New System.Drawing.Size(72, 22)
        Me.txtWD1Ad.TabIndex = 61
        Me.txtWD1Ad.Text = "0.00"
        Me.txtWD1Ad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdWE4Ad
        '
        Me.cmdWE4Ad.BackColor = System.Drawing.Color.White
        Me.cmdWE4Ad.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdWE4Ad.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWE4Ad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdWE4Ad.Location = New System.Drawing.Point(491, 368)
        Me.cmdWE4Ad.Name = "cmdWE4Ad"
        Me.cmdWE4Ad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdWE4Ad.Size = New System.Drawing.Size(25, 25)
        Me.cmdWE4Ad.TabIndex = 25
        Me.cmdWE4Ad.Text = "..."
        Me.cmdWE4Ad.UseVisualStyleBackColor = False
        '
        'txtWE4Ad
        '
        Me.txtWE4Ad.AcceptsReturn = True
        Me.txtWE4Ad.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWE4Ad.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWE4Ad.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWE4Ad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWE4Ad.Location = New System.Drawing.Point(419, 368)
        Me.txtWE4Ad.MaxLength = 8
        Me.txtWE4Ad.Name = "txtWE4Ad"
        Me.txtWE4Ad.ReadOnly = True
        Me.txtWE4Ad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWE4Ad.Size = New System.Drawing.Size(72, 22)
        Me.txtWE4Ad.TabIndex = 60
        Me.txtWE4Ad.Text = "0.00"
        Me.txtWE4Ad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdWE3Ad
        '
        Me.cmdWE3Ad.BackColor = System.Drawing.Color.White
        Me.cmdWE3Ad.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdWE3Ad.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWE3Ad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdWE3Ad.Location = New System.Drawing.Point(387, 368)
        Me.cmdWE3Ad.Name = "cmdWE3Ad"
        Me.cmdWE3Ad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdWE3Ad.Size = New System.Drawing.Size(25, 25)
        Me.cmdWE3Ad.TabIndex = 24
        Me.cmdWE3Ad.Text = "..."
        Me.cmdWE3Ad.UseVisualStyleBackColor = False
        '
        'txtWE3Ad
        '
        Me.txtWE3Ad.AcceptsReturn = True
        Me.txtWE3Ad.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWE3Ad.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWE3Ad.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWE3Ad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWE3Ad.Location = New System.Drawing.Point(315, 368)
        Me.txtWE3Ad.MaxLength = 8
        Me.txtWE3Ad.Name = "txtWE3Ad"
        Me.txtWE3Ad.ReadOnly = True
        Me.txtWE3Ad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWE3Ad.Size = New System.Drawing.Size(72, 22)
        Me.txtWE3Ad.TabIndex = 59
        Me.txtWE3Ad.Text = "0.00"
        Me.txtWE3Ad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdWE2Ad
        '
        Me.cmdWE2Ad.BackColor = System.Drawing.Color.White
        Me.cmdWE2Ad.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdWE2Ad.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWE2Ad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdWE2Ad.Location = New System.Drawing.Point(283, 368)
        Me.cmdWE2Ad.Name = "cmdWE2Ad"
        Me.cmdWE2Ad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdWE2Ad.Size = New System.Drawing.Size(25, 25)
        Me.cmdWE2Ad.TabIndex = 23
        Me.cmdWE2Ad.Text = "..."
        Me.cmdWE2Ad.UseVisualStyleBackColor = False
        '
        'txtWE2Ad
        '
        Me.txtWE2Ad.AcceptsReturn = True
        Me.txtWE2Ad.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWE2Ad.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWE2Ad.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWE2Ad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWE2Ad.Location = New System.Drawing.Point(211, 368)
        Me.txtWE2Ad.MaxLength = 8
        Me.txtWE2Ad.Name = "txtWE2Ad"
        Me.txtWE2Ad.ReadOnly = True
        Me.txtWE2Ad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWE2Ad.Size = New System.Drawing.Size(72, 22)
        Me.txtWE2Ad.TabIndex = 58
        Me.txtWE2Ad.Text = "0.00"
        Me.txtWE2Ad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdWE1Ad
        '
        Me.cmdWE1Ad.BackColor = System.Drawing.Color.White
        Me.cmdWE1Ad.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdWE1Ad.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWE1Ad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdWE1Ad.Location = New System.Drawing.Point(176, 368)
        Me.cmdWE1Ad.Name = "cmdWE1Ad"
        Me.cmdWE1Ad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdWE1Ad.Size = New System.Drawing.Size(25, 25)
        Me.cmdWE1Ad.TabIndex = 22
        Me.cmdWE1Ad.Text = "..."
        Me.cmdWE1Ad.UseVisualStyleBackColor = False
        '
        'txtWE1Ad
        '
        Me.txtWE1Ad.AcceptsReturn = True
        Me.txtWE1Ad.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtWE1Ad.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWE1Ad.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWE1Ad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtWE1Ad.Location = New System.Drawing.Point(104, 368)
        Me.txtWE1Ad.MaxLength = 8
        Me.txtWE1Ad.Name = "txtWE1Ad"
        Me.txtWE1Ad.ReadOnly = True
        Me.txtWE1Ad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWE1Ad.Size = New System.Drawing.Size(72, 22)
        Me.txtWE1Ad.TabIndex = 57
        Me.txtWE1Ad.Text = "0.00"
        Me.txtWE1Ad.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNoChild
        '
        Me.txtNoChild.AcceptsReturn = True
        Me.txtNoChild.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtNoChild.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNoChild.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoChild.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNoChild.Location = New System.Drawing.Point(277, 488)
        Me.txtNoChild.MaxLength = 1
        Me.txtNoChild.Name = "txtNoChild"
        Me.txtNoChild.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNoChild.Size = New System.Drawing.Size(33, 22)
        Me.txtNoChild.TabIndex = 30
        Me.txtNoChild.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkSat
        '
        Me.chkSat.BackColor = System.Drawing.SystemColors.Control
        Me.chkSat.Checked = True
        Me.chkSat.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSat.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSat.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSat.Location = New System.Drawing.Point(392, 200)
        Me.chkSat.Name = "chkSat"
        Me.chkSat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSat.Size = New System.Drawing.Size(111, 25)
        Me.chkSat.TabIndex = 13
        Me.chkSat.Text = "Saturday"
        Me.chkSat.UseVisualStyleBackColor = False
        '
        'chkFri
        '
        Me.chkFri.BackColor = System.Drawing.SystemColors.Control
        Me.chkFri.Checked = True
        Me.chkFri.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFri.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFri.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFri.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFri.Location = New System.Drawing.Point(392, 174)
        Me.chkFri.Name = "chkFri"
        Me.chkFri.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFri.Size = New System.Drawing.Size(111, 25)
        Me.chkFri.TabIndex = 12
        Me.chkFri.Text = "Friday"
        Me.chkFri.UseVisualStyleBackColor = False
        '
        'chkThu
        '
        Me.chkThu.BackColor = System.Drawing.SystemColors.Control
        Me.chkThu.Checked = True
        Me.chkThu.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkThu.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkThu.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkThu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkThu.Location = New System.Drawing.Point(392, 147)
        Me.chkThu.Name = "chkThu"
        Me.chkThu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkThu.Size = New System.Drawing.Size(111, 25)
        Me.chkThu.TabIndex = 11
        Me.chkThu.Text = "Thursday"
        Me.chkThu.UseVisualStyleBackColor = False
        '
        'chkWed
        '
        Me.chkWed.BackColor = System.Drawing.SystemColors.Control
        Me.chkWed.Checked = True
        Me.chkWed.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWed.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWed.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWed.Location = New System.Drawing.Point(392, 120)
        Me.chkWed.Name = "chkWed"
        Me.chkWed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkWed.Size = New System.Drawing.Size(111, 25)
        Me.chkWed.TabIndex = 10
        Me.chkWed.Text = "Wednesday"
        Me.chkWed.UseVisualStyleBackColor = False
        '
        'chkTue
        '
        Me.chkTue.BackColor = System.Drawing.SystemColors.Control
        Me.chkTue.Checked = True
        Me.chkTue.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTue.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTue.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTue.Location = New System.Drawing.Point(392, 94)
        Me.chkTue.Name = "chkTue"
        Me.chkTue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkTue.Size = New System.Drawing.Size(111, 25)
        Me.chkTue.TabIndex = 9
        Me.chkTue.Text = "Tuesday"
        Me.chkTue.UseVisualStyleBackColor = False
        '
        'chkMon
        '
        Me.chkMon.BackColor = System.Drawing.SystemColors.Control
        Me.chkMon.Checked = True
        Me.chkMon.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMon.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMon.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMon.Location = New System.Drawing.Point(392, 67)
        Me.chkMon.Name = "chkMon"
        Me.chkMon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMon.Size = New System.Drawing.Size(111, 25)
        Me.chkMon.TabIndex = 8
        Me.chkMon.Text = "Monday"
        Me.chkMon.UseVisualStyleBackColor = False
        '
        'chkSun
        '
        Me.chkSun.BackColor = System.Drawing.SystemColors.Control
        Me.chkSun.Checked = True
        Me.chkSun.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSun.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSun.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSun.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSun.Location = New System.Drawing.Point(392, 40)
        Me.chkSun.Name = "chkSun"
        Me.chkSun.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSun.Size = New System.Drawing.Size(111, 25)
        Me.chkSun.TabIndex = 7
        Me.chkSun.Text = "Sunday"
        Me.chkSun.UseVisualStyleBackColor = False
        '
        'Text3
        '
        Me.Text3.AcceptsReturn = True
        Me.Text3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Text3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text3.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text3.Location = New System.Drawing.Point(104, 640)
        Me.Text3.MaxLength = 8
        Me.Text3.Name = "Text3"
        Me.Text3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text3.Size = New System.Drawing.Size(81, 22)
        Me.Text3.TabIndex = 44
        Me.Text3.Visible = False
        '
        '_data_99
        '
        Me._data_99.AcceptsReturn = True
        Me._data_99.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._data_99.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._data_99.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._data_99.ForeColor = System.Drawing.SystemColors.WindowText
        Me._data_99.Location = New System.Drawing.Point(720, 224)
        Me._data_99.MaxLength = 0
        Me._data_99.Name = "_data_99"
        Me._data_99.ReadOnly = True
        Me._data_99.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._data_99.Size = New System.Drawing.Size(241, 22)
        Me._data_99.TabIndex = 43
        Me._data_99.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'optDaily
        '
        Me.optDaily.BackColor = System.Drawing.SystemColors.Control
        Me.optDaily.Checked = True
        Me.optDaily.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDaily.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDaily.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDaily.Location = New System.Drawing.Point(64, 265)
        Me.optDaily.Name = "optDaily"
        Me.optDaily.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDaily.Size = New System.Drawing.Size(112, 32)
        Me.optDaily.TabIndex = 14
        Me.optDaily.TabStop = True
        Me.optDaily.Text = "Daily Charge"
        Me.optDaily.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.optDaily.UseVisualStyleBackColor = False
        '
        'optWeekly
        '
        Me.optWeekly.BackColor = System.Drawing.SystemColors.Control
        Me.optWeekly.Cursor = System.Windows.Forms.Cursors.Default
        Me.optWeekly.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optWeekly.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optWeekly.Location = New System.Drawing.Point(179, 266)
        Me.optWeekly.Name = "optWeekly"
        Me.optWeekly.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optWeekly.Size = New System.Drawing.Size(117, 32)
        Me.optWeekly.TabIndex = 15
        Me.optWeekly.TabStop = True
        Me.optWeekly.Text = "Weekly Charge"
        Me.optWeekly.UseVisualStyleBackColor = False
        '
        'Text2
        '
        Me.Text2.AcceptsReturn = True
        Me.Text2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text2.Location = New System.Drawing.Point(584, 576)
        Me.Text2.MaxLength = 8
        Me.Text2.Name = "Text2"
        Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text2.Size = New System.Drawing.Size(241, 22)
        Me.Text2.TabIndex = 38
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
        Me.Combo1.Location = New System.Drawing.Point(720, 256)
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
        Me._data_3.Location = New System.Drawing.Point(16, 600)
        Me._data_3.MaxLength = 0
        Me._data_3.Name = "_data_3"
        Me._data_3.ReadOnly = True
        Me._data_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._data_3.Size = New System.Drawing.Size(105, 22)
        Me._data_3.TabIndex = 36
        Me._data_3.Text = "VACANT"
        Me._data_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_data_2
        '
        Me._data_2.AcceptsReturn = True
        Me._data_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._data_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._data_2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._data_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._data_2.Location = New System.Drawing.Point(360, 632)
        Me._data_2.MaxLength = 0
        Me._data_2.Name = "_data_2"
        Me._data_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._data_2.Size = New System.Drawing.Size(241, 22)
        Me._data_2.TabIndex = 33
        Me._data_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_data_1
        '
        Me._data_1.AcceptsReturn = True
        Me._data_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._data_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._data_1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._data_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._data_1.Location = New System.Drawing.Point(568, 616)
        Me._data_1.MaxLength = 0
        Me._data_1.Name = "_data_1"
        Me._data_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._data_1.Size = New System.Drawing.Size(241, 22)
        Me._data_1.TabIndex = 32
        Me._data_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(211, 400)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(72, 25)
        Me.Label22.TabIndex = 74
        Me.Label22.Text = "Extra Child"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(104, 400)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(72, 25)
        Me.Label21.TabIndex = 73
        Me.Label21.Text = "Extra Adult"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(419, 320)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(72, 25)
        Me.Label20.TabIndex = 68
        Me.Label20.Text = "4th Adult"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(315, 320)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(72, 25)
        Me.Label19.TabIndex = 67
        Me.Label19.Text = "3rd Adult"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(211, 320)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(72, 25)
        Me.Label18.TabIndex = 66
        Me.Label18.Text = "2nd Adult"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(104, 320)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(72, 25)
        Me.Label17.TabIndex = 65
        Me.Label17.Text = "Single Adult"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(24, 488)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(248, 25)
        Me.Label16.TabIndex = 56
        Me.Label16.Text = "No. of Children allowed before charging"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(24, 416)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(80, 25)
        Me.Label15.TabIndex = 55
        Me.Label15.Text = "Weekday"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(24, 368)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(80, 25)
        Me.Label14.TabIndex = 54
        Me.Label14.Text = "Weekend"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(24, 448)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(80, 25)
        Me.Label13.TabIndex = 53
        Me.Label13.Text = "Weekend"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(24, 336)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(80, 25)
        Me.Label12.TabIndex = 52
        Me.Label12.Text = "Weekday"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(384, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(112, 25)
        Me.Label5.TabIndex = 49
        Me.Label5.Text = "Available to Use"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(32, 640)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(80, 25)
        Me.Label10.TabIndex = 45
        Me.Label10.Text = "Rate Code"
        Me.Label10.Visible = False
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(10, 269)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(64, 25)
        Me.Label11.TabIndex = 42
        Me.Label11.Text = "Charge Type"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(264, 632)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(105, 25)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "Room Rate"
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.SystemColors.Control
        Me.Shape5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape5.Location = New System.Drawing.Point(8, 304)
        Me.Shape5.Name = "Shape5"
        Me.Shape5.Size = New System.Drawing.Size(549, 273)
        Me.Shape5.TabIndex = 93
        '
        'Shape4
        '
        Me.Shape4.BackColor = System.Drawing.SystemColors.Control
        Me.Shape4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape4.Location = New System.Drawing.Point(8, 257)
        Me.Shape4.Name = "Shape4"
        Me.Shape4.Size = New System.Drawing.Size(549, 48)
        Me.Shape4.TabIndex = 92
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.SystemColors.Control
        Me.Shape3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape3.Location = New System.Drawing.Point(368, 8)
        Me.Shape3.Name = "Shape3"
        Me.Shape3.Size = New System.Drawing.Size(189, 250)
        Me.Shape3.TabIndex = 91
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(3, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(72, 17)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "Room Type"
        '
        'TxtDesctiption
        '
        Me.TxtDesctiption.AcceptsReturn = True
        Me.TxtDesctiption.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TxtDesctiption.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TxtDesctiption.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDesctiption.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TxtDesctiption.Location = New System.Drawing.Point(85, 7)
        Me.TxtDesctiption.MaxLength = 50
        Me.TxtDesctiption.Name = "TxtDesctiption"
        Me.TxtDesctiption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TxtDesctiption.Size = New System.Drawing.Size(268, 22)
        Me.TxtDesctiption.TabIndex = 31
        '
        '_data_0
        '
        Me._data_0.AcceptsReturn = True
        Me._data_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._data_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._data_0.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._data_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._data_0.Location = New System.Drawing.Point(310, 31)
        Me._data_0.MaxLength = 50
        Me._data_0.Name = "_data_0"
        Me._data_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._data_0.Size = New System.Drawing.Size(42, 22)
        Me._data_0.TabIndex = 0
        Me._data_0.Visible = False
        '
        'LblDescription
        '
        Me.LblDescription.AutoSize = True
        Me.LblDescription.BackColor = System.Drawing.Color.Transparent
        Me.LblDescription.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblDescription.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDescription.ForeColor = System.Drawing.Color.Black
        Me.LblDescription.Location = New System.Drawing.Point(3, 7)
        Me.LblDescription.Name = "LblDescription"
        Me.LblDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblDescription.Size = New System.Drawing.Size(76, 17)
        Me.LblDescription.TabIndex = 40
        Me.LblDescription.Text = "Description"
        '
        'chkVat
        '
        Me.chkVat.BackColor = System.Drawing.SystemColors.Control
        Me.chkVat.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkVat.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVat.Location = New System.Drawing.Point(85, 109)
        Me.chkVat.Name = "chkVat"
        Me.chkVat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkVat.Size = New System.Drawing.Size(16, 17)
        Me.chkVat.TabIndex = 4
        Me.chkVat.Text = "Check1"
        Me.chkVat.UseVisualStyleBackColor = False
        '
        'chkHideRate
        '
        Me.chkHideRate.BackColor = System.Drawing.SystemColors.Control
        Me.chkHideRate.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkHideRate.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHideRate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHideRate.Location = New System.Drawing.Point(169, 178)
        Me.chkHideRate.Name = "chkHideRate"
        Me.chkHideRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkHideRate.Size = New System.Drawing.Size(16, 17)
        Me.chkHideRate.TabIndex = 5
        Me.chkHideRate.Text = "Check1"
        Me.chkHideRate.UseVisualStyleBackColor = False
        '
        'chkDisabled
        '
        Me.chkDisabled.BackColor = System.Drawing.SystemColors.Control
        Me.chkDisabled.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDisabled.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDisabled.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDisabled.Location = New System.Drawing.Point(85, 132)
        Me.chkDisabled.Name = "chkDisabled"
        Me.chkDisabled.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDisabled.Size = New System.Drawing.Size(16, 17)
        Me.chkDisabled.TabIndex = 6
        Me.chkDisabled.Text = "Check1"
        Me.chkDisabled.UseVisualStyleBackColor = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(3, 201)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(184, 17)
        Me.Label24.TabIndex = 80
        Me.Label24.Text = "Add Tourism Levy Percentage"
        '
        'chkDefaultRate
        '
        Me.chkDefaultRate.BackColor = System.Drawing.SystemColors.Control
        Me.chkDefaultRate.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDefaultRate.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDefaultRate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDefaultRate.Location = New System.Drawing.Point(169, 157)
        Me.chkDefaultRate.Name = "chkDefaultRate"
        Me.chkDefaultRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDefaultRate.Size = New System.Drawing.Size(16, 17)
        Me.chkDefaultRate.TabIndex = 79
        Me.chkDefaultRate.Text = "Check1"
        Me.chkDefaultRate.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(3, 156)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(113, 16)
        Me.Label23.TabIndex = 78
        Me.Label23.Text = "Set as Default Rate"
        '
        'txtChargTLevy
        '
        Me.txtChargTLevy.AcceptsReturn = True
        Me.txtChargTLevy.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtChargTLevy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtChargTLevy.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChargTLevy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtChargTLevy.Location = New System.Drawing.Point(191, 197)
        Me.txtChargTLevy.MaxLength = 8
        Me.txtChargTLevy.Name = "txtChargTLevy"
        Me.txtChargTLevy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtChargTLevy.Size = New System.Drawing.Size(49, 22)
        Me.txtChargTLevy.TabIndex = 81
        Me.txtChargTLevy.Text = "0.00"
        Me.txtChargTLevy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(3, 109)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(54, 17)
        Me.Label7.TabIndex = 51
        Me.Label7.Text = "Taxable"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(3, 178)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(160, 17)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "Hide Rate on Signin Sheet"
        '
        'ComboRoomType
        '
        Me.ComboRoomType.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ComboRoomType.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComboRoomType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboRoomType.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboRoomType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboRoomType.Location = New System.Drawing.Point(85, 31)
        Me.ComboRoomType.Name = "ComboRoomType"
        Me.ComboRoomType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboRoomType.Size = New System.Drawing.Size(189, 25)
        Me.ComboRoomType.TabIndex = 75
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(3, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(21, 17)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "To"
        '
        'dtFrom
        '
        Me.dtFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtFrom.Location = New System.Drawing.Point(85, 59)
        Me.dtFrom.Name = "dtFrom"
        Me.dtFrom.Size = New System.Drawing.Size(87, 20)
        Me.dtFrom.TabIndex = 94
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(3, 132)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(60, 17)
        Me.Label9.TabIndex = 41
        Me.Label9.Text = "Disabled"
        '
        'dtTo
        '
        Me.dtTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtTo.Location = New System.Drawing.Point(85, 84)
        Me.dtTo.Name = "dtTo"
        Me.dtTo.Size = New System.Drawing.Size(87, 20)
        Me.dtTo.TabIndex = 95
        '
        'cmdLoadRoomCategories
        '
        Me.cmdLoadRoomCategories.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLoadRoomCategories.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLoadRoomCategories.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLoadRoomCategories.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLoadRoomCategories.Location = New System.Drawing.Point(279, 31)
        Me.cmdLoadRoomCategories.Name = "cmdLoadRoomCategories"
        Me.cmdLoadRoomCategories.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLoadRoomCategories.Size = New System.Drawing.Size(25, 25)
        Me.cmdLoadRoomCategories.TabIndex = 84
        Me.cmdLoadRoomCategories.Text = "..."
        Me.cmdLoadRoomCategories.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(3, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(37, 17)
        Me.Label4.TabIndex = 48
        Me.Label4.Text = "From"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.ChkIsRoomWiseRate)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.cmdLoadRoomCategories)
        Me.Panel1.Controls.Add(Me.dtTo)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.dtFrom)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.ComboRoomType)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.txtChargTLevy)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.chkDefaultRate)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.chkDisabled)
        Me.Panel1.Controls.Add(Me.chkHideRate)
        Me.Panel1.Controls.Add(Me.chkVat)
        Me.Panel1.Controls.Add(Me.LblDescription)
        Me.Panel1.Controls.Add(Me._data_0)
        Me.Panel1.Controls.Add(Me.TxtDesctiption)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(8, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(361, 250)
        Me.Panel1.TabIndex = 96
        '
        'ChkIsRoomWiseRate
        '
        Me.ChkIsRoomWiseRate.AutoSize = True
        Me.ChkIsRoomWiseRate.BackColor = System.Drawing.SystemColors.Control
        Me.ChkIsRoomWiseRate.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkIsRoomWiseRate.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChkIsRoomWiseRate.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkIsRoomWiseRate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChkIsRoomWiseRate.Location = New System.Drawing.Point(2, 223)
        Me.ChkIsRoomWiseRate.Name = "ChkIsRoomWiseRate"
        Me.ChkIsRoomWiseRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChkIsRoomWiseRate.Size = New System.Drawing.Size(244, 21)
        Me.ChkIsRoomWiseRate.TabIndex = 96
        Me.ChkIsRoomWiseRate.Text = "Use Single Person Rate as Room Rate"
        Me.ChkIsRoomWiseRate.UseVisualStyleBackColor = False
        '
        'frmRoomRateData
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(565, 585)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmdApplyAll)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.optPackage)
        Me.Controls.Add(Me.optMonthly)
        Me.Controls.Add(Me.cmdWDXCh)
        Me.Controls.Add(Me.txtWDXCh)
        Me.Controls.Add(Me.cmdWDXAd)
        Me.Controls.Add(Me.txtWDXAd)
        Me.Controls.Add(Me.cmdWEXCh)
        Me.Controls.Add(Me.txtWEXCh)
        Me.Controls.Add(Me.cmdWEXAd)
        Me.Controls.Add(Me.txtWEXAd)
        Me.Controls.Add(Me.cmdWD4Ad)
        Me.Controls.Add(Me.txtWD4Ad)
        Me.Controls.Add(Me.cmdWD3Ad)
        Me.Controls.Add(Me.txtWD3Ad)
        Me.Controls.Add(Me.cmdWD2Ad)
        Me.Controls.Add(Me.txtWD2Ad)
        Me.Controls.Add(Me.cmdWD1Ad)
        Me.Controls.Add(Me.txtWD1Ad)
        Me.Controls.Add(Me.cmdWE4Ad)
        Me.Controls.Add(Me.txtWE4Ad)
        Me.Controls.Add(Me.cmdWE3Ad)
        Me.Controls.Add(Me.txtWE3Ad)
        Me.Controls.Add(Me.cmdWE2Ad)
        Me.Controls.Add(Me.txtWE2Ad)
        Me.Controls.Add(Me.cmdWE1Ad)
        Me.Controls.Add(Me.txtWE1Ad)
        Me.Controls.Add(Me.txtNoChild)
        Me.Controls.Add(Me.chkSat)
        Me.Controls.Add(Me.chkFri)
        Me.Controls.Add(Me.chkThu)
        Me.Controls.Add(Me.chkWed)
        Me.Controls.Add(Me.chkTue)
        Me.Controls.Add(Me.chkMon)
        Me.Controls.Add(Me.chkSun)
        Me.Controls.Add(Me.Text3)
        Me.Controls.Add(Me._data_99)
        Me.Controls.Add(Me.optDaily)
        Me.Controls.Add(Me.optWeekly)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.Combo1)
        Me.Controls.Add(Me._data_3)
        Me.Controls.Add(Me._data_2)
        Me.Controls.Add(Me._data_1)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Shape3)
        Me.Controls.Add(Me.Shape4)
        Me.Controls.Add(Me.Shape5)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRoomRateData"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Update Rate Information"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
