<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRoomCatData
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
	Public WithEvents cmdAccomodationRates As System.Windows.Forms.Button
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents chkDisabled As System.Windows.Forms.CheckBox
	Public WithEvents _data_3 As System.Windows.Forms.TextBox
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents _data_2 As System.Windows.Forms.TextBox
	Public WithEvents _data_1 As System.Windows.Forms.TextBox
	Public WithEvents _data_0 As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1x As System.Windows.Forms.Label
	Public WithEvents Shape1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRoomCatData))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdAccomodationRates = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.chkDisabled = New System.Windows.Forms.CheckBox()
        Me._data_3 = New System.Windows.Forms.TextBox()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me._data_2 = New System.Windows.Forms.TextBox()
        Me._data_1 = New System.Windows.Forms.TextBox()
        Me._data_0 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1x = New System.Windows.Forms.Label()
        Me.Shape1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmdAccomodationRates
        '
        Me.cmdAccomodationRates.BackColor = System.Drawing.Color.White
        Me.cmdAccomodationRates.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAccomodationRates.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAccomodationRates.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAccomodationRates.Location = New System.Drawing.Point(152, 112)
        Me.cmdAccomodationRates.Name = "cmdAccomodationRates"
        Me.cmdAccomodationRates.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAccomodationRates.Size = New System.Drawing.Size(41, 25)
        Me.cmdAccomodationRates.TabIndex = 13
        Me.cmdAccomodationRates.Text = "..."
        Me.cmdAccomodationRates.UseVisualStyleBackColor = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.Color.White
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(296, 144)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(97, 57)
        Me.cmdClose.TabIndex = 12
        Me.cmdClose.Text = "&Exit"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.White
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(16, 144)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(97, 57)
        Me.cmdExit.TabIndex = 11
        Me.cmdExit.Text = "&Undo"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'chkDisabled
        '
        Me.chkDisabled.BackColor = System.Drawing.SystemColors.Control
        Me.chkDisabled.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDisabled.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDisabled.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDisabled.Location = New System.Drawing.Point(152, 88)
        Me.chkDisabled.Name = "chkDisabled"
        Me.chkDisabled.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDisabled.Size = New System.Drawing.Size(16, 17)
        Me.chkDisabled.TabIndex = 9
        Me.chkDisabled.UseVisualStyleBackColor = False
        '
        '_data_3
        '
        Me._data_3.AcceptsReturn = True
        Me._data_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._data_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._data_3.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._data_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._data_3.Location = New System.Drawing.Point(214, 115)
        Me._data_3.MaxLength = 0
        Me._data_3.Name = "_data_3"
        Me._data_3.ReadOnly = True
        Me._data_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._data_3.Size = New System.Drawing.Size(179, 22)
        Me._data_3.TabIndex = 8
        Me._data_3.Text = "VACANT"
        Me._data_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me._data_3.Visible = False
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(104, 264)
        Me.Text1.MaxLength = 8
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.Size = New System.Drawing.Size(241, 22)
        Me.Text1.TabIndex = 2
        Me.Text1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_data_2
        '
        Me._data_2.AcceptsReturn = True
        Me._data_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._data_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._data_2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._data_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._data_2.Location = New System.Drawing.Point(152, 56)
        Me._data_2.MaxLength = 0
        Me._data_2.Name = "_data_2"
        Me._data_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._data_2.Size = New System.Drawing.Size(241, 22)
        Me._data_2.TabIndex = 1
        Me._data_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_data_1
        '
        Me._data_1.AcceptsReturn = True
        Me._data_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._data_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._data_1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._data_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._data_1.Location = New System.Drawing.Point(152, 24)
        Me._data_1.MaxLength = 0
        Me._data_1.Name = "_data_1"
        Me._data_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._data_1.Size = New System.Drawing.Size(241, 22)
        Me._data_1.TabIndex = 0
        Me._data_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_data_0
        '
        Me._data_0.AcceptsReturn = True
        Me._data_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._data_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._data_0.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._data_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._data_0.Location = New System.Drawing.Point(214, 85)
        Me._data_0.MaxLength = 0
        Me._data_0.Name = "_data_0"
        Me._data_0.ReadOnly = True
        Me._data_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._data_0.Size = New System.Drawing.Size(179, 22)
        Me._data_0.TabIndex = 7
        Me._data_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me._data_0.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(16, 116)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(145, 17)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Accomodation Rates:"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(16, 88)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(65, 17)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Disabled"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(16, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(105, 17)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Description"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(16, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(41, 17)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Code"
        '
        'Label1x
        '
        Me.Label1x.BackColor = System.Drawing.SystemColors.Control
        Me.Label1x.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1x.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1x.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1x.Location = New System.Drawing.Point(0, 272)
        Me.Label1x.Name = "Label1x"
        Me.Label1x.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1x.Size = New System.Drawing.Size(105, 25)
        Me.Label1x.TabIndex = 4
        Me.Label1x.Text = "Room Number"
        '
        'Shape1
        '
        Me.Shape1.BackColor = System.Drawing.SystemColors.Control
        Me.Shape1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape1.Location = New System.Drawing.Point(8, 16)
        Me.Shape1.Name = "Shape1"
        Me.Shape1.Size = New System.Drawing.Size(393, 201)
        Me.Shape1.TabIndex = 15
        '
        'frmRoomCatData
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(407, 225)
        Me.Controls.Add(Me.cmdAccomodationRates)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.chkDisabled)
        Me.Controls.Add(Me._data_3)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me._data_2)
        Me.Controls.Add(Me._data_1)
        Me.Controls.Add(Me._data_0)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1x)
        Me.Controls.Add(Me.Shape1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRoomCatData"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Update Room Type"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
