<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMeal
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
	Public WithEvents lv As AxMSComctlLib.AxListView
	Friend WithEvents BtnClose As System.Windows.Forms.Button
	Friend WithEvents Btndelete As System.Windows.Forms.Button
	Friend WithEvents BtnEdit As System.Windows.Forms.Button
	Friend WithEvents BtnAdd As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMeal))
		Me.lv = New AxMSComctlLib.AxListView()
		Me.BtnClose = New System.Windows.Forms.Button()
		Me.Btndelete = New System.Windows.Forms.Button()
		Me.BtnEdit = New System.Windows.Forms.Button()
		Me.BtnAdd = New System.Windows.Forms.Button()
		CType(Me.lv, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.lv.OcxState = CType(resources.GetObject("lv.OcxState"), System.Windows.Forms.AxHost.State)
		Me.lv.Location = New System.Drawing.Point(8, 56)
		Me.lv.Name = "lv"
		Me.lv.Size = New System.Drawing.Size(417, 241)
		Me.lv.TabIndex = 0
		Me.BtnClose.BackColor = System.Drawing.Color.White
		Me.BtnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.BtnClose.Location = New System.Drawing.Point(343, 12)
		Me.BtnClose.Name = "BtnClose"
		Me.BtnClose.Size = New System.Drawing.Size(79, 40)
		Me.BtnClose.TabIndex = 4
		Me.BtnClose.Tag = "Close"
		Me.BtnClose.Text = "Exit"
		Me.BtnClose.UseVisualStyleBackColor = False
		Me.Btndelete.BackColor = System.Drawing.Color.White
		Me.Btndelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.Btndelete.Location = New System.Drawing.Point(262, 12)
		Me.Btndelete.Name = "Btndelete"
		Me.Btndelete.Size = New System.Drawing.Size(79, 40)
		Me.Btndelete.TabIndex = 3
		Me.Btndelete.Tag = "Trash"
		Me.Btndelete.Text = "Delete"
		Me.Btndelete.UseVisualStyleBackColor = False
		Me.BtnEdit.BackColor = System.Drawing.Color.White
		Me.BtnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.BtnEdit.Location = New System.Drawing.Point(181, 12)
		Me.BtnEdit.Name = "BtnEdit"
		Me.BtnEdit.Size = New System.Drawing.Size(79, 40)
		Me.BtnEdit.TabIndex = 2
		Me.BtnEdit.Tag = "Edit"
		Me.BtnEdit.Text = "Edit"
		Me.BtnEdit.UseVisualStyleBackColor = False
		Me.BtnAdd.BackColor = System.Drawing.Color.White
		Me.BtnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.BtnAdd.Location = New System.Drawing.Point(100, 12)
		Me.BtnAdd.Name = "BtnAdd"
		Me.BtnAdd.Size = New System.Drawing.Size(79, 40)
		Me.BtnAdd.TabIndex = 1
		Me.BtnAdd.Tag = "Add"
		Me.BtnAdd.Text = "Add"
		Me.BtnAdd.UseVisualStyleBackColor = False
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(433, 306)
		Me.Controls.Add(Me.BtnClose)
		Me.Controls.Add(Me.Btndelete)
		Me.Controls.Add(Me.BtnEdit)
		Me.Controls.Add(Me.BtnAdd)
		Me.Controls.Add(Me.lv)
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmMeal"
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Banquet Meals"
		CType(Me.lv, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
	End Sub
#End Region
End Class
