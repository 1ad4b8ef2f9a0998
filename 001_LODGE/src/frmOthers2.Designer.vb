<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOthers2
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
	Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents lvF As AxMSComctlLib.AxListView
    Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents Btndelete As System.Windows.Forms.Button
    Friend WithEvents BtnEdit As System.Windows.Forms.Button
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Public WithEvents SSTab1 As System.Windows.Forms.TabControl
    Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents lvD As AxMSComctlLib.AxListView
    Friend WithEvents BtnAdd2 As System.Windows.Forms.Button
    Friend WithEvents BtnEdit2 As System.Windows.Forms.Button
    Friend WithEvents Btndelete2 As System.Windows.Forms.Button
    Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents lvP As AxMSComctlLib.AxListView
    Friend WithEvents BtnAdd3 As System.Windows.Forms.Button
    Friend WithEvents BtnEdit3 As System.Windows.Forms.Button
    Friend WithEvents Btndelete3 As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOthers2))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Command1 = New System.Windows.Forms.Button()
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.Btndelete = New System.Windows.Forms.Button()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.lvF = New AxMSComctlLib.AxListView()
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.lvD = New AxMSComctlLib.AxListView()
        Me.BtnAdd2 = New System.Windows.Forms.Button()
        Me.BtnEdit2 = New System.Windows.Forms.Button()
        Me.Btndelete2 = New System.Windows.Forms.Button()
        Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
        Me.lvP = New AxMSComctlLib.AxListView()
        Me.BtnAdd3 = New System.Windows.Forms.Button()
        Me.BtnEdit3 = New System.Windows.Forms.Button()
        Me.Btndelete3 = New System.Windows.Forms.Button()
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        CType(Me.lvF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lvD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lvP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(688, 32)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(17, 345)
        Me.Command1.TabIndex = 3
        Me.Command1.Text = "CLOSE"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'SSTab1
        '
        Me.SSTab1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
        Me.SSTab1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(8, 8)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(625, 387)
        Me.SSTab1.TabIndex = 0
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.Controls.Add(Me.BtnClose)
        Me._SSTab1_TabPage0.Controls.Add(Me.Btndelete)
        Me._SSTab1_TabPage0.Controls.Add(Me.BtnEdit)
        Me._SSTab1_TabPage0.Controls.Add(Me.BtnAdd)
        Me._SSTab1_TabPage0.Controls.Add(Me.lvF)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(617, 361)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "Extra Charges"
        '
        'BtnClose
        '
        Me.BtnClose.BackColor = System.Drawing.Color.White
        Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClose.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClose.Location = New System.Drawing.Point(530, 311)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(79, 40)
        Me.BtnClose.TabIndex = 20
        Me.BtnClose.Tag = "Close"
        Me.BtnClose.Text = "Exit"
        Me.BtnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnClose.UseVisualStyleBackColor = False
        '
        'Btndelete
        '
        Me.Btndelete.BackColor = System.Drawing.Color.White
        Me.Btndelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btndelete.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btndelete.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Btndelete.Location = New System.Drawing.Point(447, 311)
        Me.Btndelete.Name = "Btndelete"
        Me.Btndelete.Size = New System.Drawing.Size(80, 40)
        Me.Btndelete.TabIndex = 19
        Me.Btndelete.Tag = "Trash"
        Me.Btndelete.Text = "Delete"
        Me.Btndelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Btndelete.UseVisualStyleBackColor = False
        '
        'BtnEdit
        '
        Me.BtnEdit.BackColor = System.Drawing.Color.White
        Me.BtnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnEdit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEdit.Location = New System.Drawing.Point(366, 311)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(79, 40)
        Me.BtnEdit.TabIndex = 18
        Me.BtnEdit.Tag = "Edit"
        Me.BtnEdit.Text = "Edit"
        Me.BtnEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnEdit.UseVisualStyleBackColor = False
        '
        'BtnAdd
        '
        Me.BtnAdd.BackColor = System.Drawing.Color.White
        Me.BtnAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAdd.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnAdd.Location = New System.Drawing.Point(285, 311)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(79, 40)
        Me.BtnAdd.TabIndex = 17
        Me.BtnAdd.Tag = "Add"
        Me.BtnAdd.Text = "Add"
        Me.BtnAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnAdd.UseVisualStyleBackColor = False
        '
        'lvF
        '
        Me.lvF.Location = New System.Drawing.Point(3, 3)
        Me.lvF.Name = "lvF"
        Me.lvF.OcxState = CType(resources.GetObject("lvF.OcxState"), System.Windows.Forms.AxHost.State)
        Me.lvF.Size = New System.Drawing.Size(609, 302)
        Me.lvF.TabIndex = 1
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.Controls.Add(Me.Btndelete2)
        Me._SSTab1_TabPage1.Controls.Add(Me.BtnEdit2)
        Me._SSTab1_TabPage1.Controls.Add(Me.BtnAdd2)
        Me._SSTab1_TabPage1.Controls.Add(Me.lvD)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(617, 361)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Liquor"
        '
        'BtnAdd2
        '
        Me.BtnAdd2.BackColor = System.Drawing.Color.White
        Me.BtnAdd2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAdd2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAdd2.Location = New System.Drawing.Point(366, 311)
        Me.BtnAdd2.Name = "BtnAdd2"
        Me.BtnAdd2.Size = New System.Drawing.Size(79, 40)
        Me.BtnAdd2.TabIndex = 17
        Me.BtnAdd2.Tag = "Add"
        Me.BtnAdd2.Text = "Add"
        Me.BtnAdd2.UseVisualStyleBackColor = False
        '
        'BtnEdit2
        '
        Me.BtnEdit2.BackColor = System.Drawing.Color.White
        Me.BtnEdit2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnEdit2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEdit2.Location = New System.Drawing.Point(447, 311)
        Me.BtnEdit2.Name = "BtnEdit2"
        Me.BtnEdit2.Size = New System.Drawing.Size(79, 40)
        Me.BtnEdit2.TabIndex = 18
        Me.BtnEdit2.Tag = "Edit"
        Me.BtnEdit2.Text = "Edit"
        Me.BtnEdit2.UseVisualStyleBackColor = False
        '
        'Btndelete2
        '
        Me.Btndelete2.BackColor = System.Drawing.Color.White
        Me.Btndelete2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btndelete2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btndelete2.Location = New System.Drawing.Point(530, 311)
        Me.Btndelete2.Name = "Btndelete2"
        Me.Btndelete2.Size = New System.Drawing.Size(79, 40)
        Me.Btndelete2.TabIndex = 19
        Me.Btndelete2.Tag = "Trash"
        Me.Btndelete2.Text = "Delete"
        Me.Btndelete2.UseVisualStyleBackColor = False
        '
        'lvD
        '
        Me.lvD.Location = New System.Drawing.Point(3, 3)
        Me.lvD.Name = "lvD"
        Me.lvD.OcxState = CType(resources.GetObject("lvD.OcxState"), System.Windows.Forms.AxHost.State)
        Me.lvD.Size = New System.Drawing.Size(609, 302)
        Me.lvD.TabIndex = 1
        '
        '_SSTab1_TabPage2
        '
        Me._SSTab1_TabPage2.Controls.Add(Me.Btndelete3)
        Me._SSTab1_TabPage2.Controls.Add(Me.BtnEdit3)
        Me._SSTab1_TabPage2.Controls.Add(Me.BtnAdd3)
        Me._SSTab1_TabPage2.Controls.Add(Me.lvP)
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(617, 361)
        Me._SSTab1_TabPage2.TabIndex = 2
        Me._SSTab1_TabPage2.Text = "Swimming Pool"
        '
        'BtnAdd3
        '
        Me.BtnAdd3.BackColor = System.Drawing.Color.White
        Me.BtnAdd3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAdd3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAdd3.Location = New System.Drawing.Point(366, 311)
        Me.BtnAdd3.Name = "BtnAdd3"
        Me.BtnAdd3.Size = New System.Drawing.Size(79, 40)
        Me.BtnAdd3.TabIndex = 17
        Me.BtnAdd3.Tag = "Add"
        Me.BtnAdd3.Text = "Add"
        Me.BtnAdd3.UseVisualStyleBackColor = False
        '
        'BtnEdit3
        '
        Me.BtnEdit3.BackColor = System.Drawing.Color.White
        Me.BtnEdit3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnEdit3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnEdit3.Location = New System.Drawing.Point(447, 311)
        Me.BtnEdit3.Name = "BtnEdit3"
        Me.BtnEdit3.Size = New System.Drawing.Size(79, 40)
        Me.BtnEdit3.TabIndex = 18
        Me.BtnEdit3.Tag = "Edit"
        Me.BtnEdit3.Text = "Edit"
        Me.BtnEdit3.UseVisualStyleBackColor = False
        '
        'Btndelete3
        '
        Me.Btndelete3.BackColor = System.Drawing.Color.White
        Me.Btndelete3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btndelete3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btndelete3.Location = New System.Drawing.Point(530, 311)
        Me.Btndelete3.Name = "Btndelete3"
        Me.Btndelete3.Size = New System.Drawing.Size(79, 40)
        Me.Btndelete3.TabIndex = 19
        Me.Btndelete3.Tag = "Trash"
        Me.Btndelete3.Text = "Delete"
        Me.Btndelete3.UseVisualStyleBackColor = False
        '
        'lvP
        '
        Me.lvP.Location = New System.Drawing.Point(3, 3)
        Me.lvP.Name = "lvP"
        Me.lvP.OcxState = CType(resources.GetObject("lvP.OcxState"), System.Windows.Forms.AxHost.State)
        Me.lvP.Size = New System.Drawing.Size(609, 302)
        Me.lvP.TabIndex = 1
        '
        'frmOthers2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(635, 397)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.SSTab1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOthers2"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Extra Charges"
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        CType(Me.lvF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lvD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lvP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
