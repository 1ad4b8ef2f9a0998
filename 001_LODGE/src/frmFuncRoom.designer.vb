<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFuncRoom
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
	Public WithEvents lv As AxMSComctlLib.AxListView
	Friend WithEvents BtnClose As System.Windows.Forms.Button
	Friend WithEvents Btndelete As System.Windows.Forms.Button
	Friend WithEvents BtnEdit As System.Windows.Forms.Button
	Friend WithEvents BtnAdd As System.Windows.Forms.Button
	Public WithEvents TabStrip1 As AxMSComctlLib.AxTabStrip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFuncRoom))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.lv = New AxMSComctlLib.AxListView()
		Me.TabStrip1 = New AxMSComctlLib.AxTabStrip()
		Me.BtnClose = New System.Windows.Forms.Button()
		Me.Btndelete = New System.Windows.Forms.Button()
		Me.BtnEdit = New System.Windows.Forms.Button()
		Me.BtnAdd = New System.Windows.Forms.Button()
		CType(Me.lv, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TabStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.lv.OcxState = CType(resources.GetObject("lv.OcxState"), System.Windows.Forms.AxHost.State)
		Me.lv.Location = New System.Drawing.Point(8, 56)
		Me.lv.Name = "lv"
		Me.lv.Size = New System.Drawing.Size(417, 241)
		Me.lv.TabIndex = 0
		Me.TabStrip1.OcxState = CType(resources.GetObject("TabStrip1.OcxState"), System.Windows.Forms.AxHost.State)
		Me.TabStrip1.Location = New System.Drawing.Point(56, 128)
		Me.TabStrip1.Name = "TabStrip1"
		Me.TabStrip1.Size = New System.Drawing.Size(57, 81)
		Me.TabStrip1.TabIndex = 1
		Me.BtnClose.BackColor = System.Drawing.Color.White
		Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.BtnClose.Location = New System.Drawing.Point(343, 12)
		Me.BtnClose.Name = "BtnClose"
		Me.BtnClose.Size = New System.Drawing.Size(79, 40)
		Me.BtnClose.TabIndex = 8
		Me.BtnClose.Tag = "Close"
		Me.BtnClose.Text = "Exit"
		Me.BtnClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
		Me.BtnClose.UseVisualStyleBackColor = False
		Me.Btndelete.BackColor = System.Drawing.Color.White
		Me.Btndelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Btndelete.ImageAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Btndelete.Location = New System.Drawing.Point(262, 12)
		Me.Btndelete.Name = "Btndelete"
		Me.Btndelete.Size = New System.Drawing.Size(79, 40)
		Me.Btndelete.TabIndex = 7
		Me.Btndelete.Tag = "Trash"
		Me.Btndelete.Text = "Delete"
		Me.Btndelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
		Me.Btndelete.UseVisualStyleBackColor = False
		Me.BtnEdit.BackColor = System.Drawing.Color.White
		Me.BtnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.BtnEdit.Location = New System.Drawing.Point(181, 12)
		Me.BtnEdit.Name = "BtnEdit"
		Me.BtnEdit.Size = New System.Drawing.Size(79, 40)
		Me.BtnEdit.TabIndex = 6
		Me.BtnEdit.Tag = "Edit"
		Me.BtnEdit.Text = "Edit"
		Me.BtnEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
		Me.BtnEdit.UseVisualStyleBackColor = False
		Me.BtnAdd.BackColor = System.Drawing.Color.White
		Me.BtnAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.BtnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.BtnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.BtnAdd.Location = New System.Drawing.Point(100, 12)
		Me.BtnAdd.Name = "BtnAdd"
		Me.BtnAdd.Size = New System.Drawing.Size(79, 40)
		Me.BtnAdd.TabIndex = 5
		Me.BtnAdd.Tag = "Add"
		Me.BtnAdd.Text = "Add"
		Me.BtnAdd.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
		Me.BtnAdd.UseVisualStyleBackColor = False
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(433, 306)
		Me.Controls.Add(Me.BtnClose)
		Me.Controls.Add(Me.Btndelete)
		Me.Controls.Add(Me.BtnEdit)
		Me.Controls.Add(Me.BtnAdd)
		Me.Controls.Add(Me.lv)
		Me.Controls.Add(Me.TabStrip1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 29)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmFuncRoom"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Banquet Database"
		CType(Me.lv, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TabStrip1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
