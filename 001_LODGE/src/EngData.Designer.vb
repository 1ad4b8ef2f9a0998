Partial Class EngData
#Region "Windows Form Designer generated code "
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
	Public WithEvents _data_1 As System.Windows.Forms.TextBox
	Public WithEvents _data_0 As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Shape1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container()
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EngData))
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me._data_1 = New System.Windows.Forms.TextBox
Me._data_0 = New System.Windows.Forms.TextBox
Me.Label1 = New System.Windows.Forms.Label
Me.Shape1 = New System.Windows.Forms.Label
Me.data = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
Me.BtnExit = New System.Windows.Forms.Button
Me.BtnUpdate = New System.Windows.Forms.Button
CType(Me.data, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'_data_1
'
Me._data_1.AcceptsReturn = True
Me._data_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
Me._data_1.Cursor = System.Windows.Forms.Cursors.IBeam
Me._data_1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me._data_1.ForeColor = System.Drawing.SystemColors.WindowText
Me.data.SetIndex(Me._data_1, CType(1, Short))
Me._data_1.Location = New System.Drawing.Point(112, 40)
Me._data_1.MaxLength = 0
Me._data_1.Name = "_data_1"
Me._data_1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._data_1.Size = New System.Drawing.Size(217, 22)
Me._data_1.TabIndex = 3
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
Me._data_0.Location = New System.Drawing.Point(112, 224)
Me._data_0.MaxLength = 0
Me._data_0.Name = "_data_0"
Me._data_0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._data_0.Size = New System.Drawing.Size(65, 22)
Me._data_0.TabIndex = 1
Me._data_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
'
'Label1
'
Me.Label1.BackColor = System.Drawing.SystemColors.Control
Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
Me.Label1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label1.Location = New System.Drawing.Point(32, 40)
Me.Label1.Name = "Label1"
Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label1.Size = New System.Drawing.Size(169, 17)
Me.Label1.TabIndex = 0
Me.Label1.Text = "Description"
'
'Shape1
'
Me.Shape1.BackColor = System.Drawing.SystemColors.Control
Me.Shape1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Shape1.Location = New System.Drawing.Point(16, 16)
Me.Shape1.Name = "Shape1"
Me.Shape1.Size = New System.Drawing.Size(329, 129)
Me.Shape1.TabIndex = 5
'
'BtnExit
'
Me.BtnExit.BackColor = System.Drawing.Color.White
Me.BtnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.BtnExit.Location = New System.Drawing.Point(162, 88)
Me.BtnExit.Name = "BtnExit"
Me.BtnExit.Size = New System.Drawing.Size(79, 40)
Me.BtnExit.TabIndex = 10
Me.BtnExit.Tag = "Cancel"
Me.BtnExit.Text = "Exit"
Me.BtnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
Me.BtnExit.UseVisualStyleBackColor = False
'
'BtnUpdate
'
Me.BtnUpdate.BackColor = System.Drawing.Color.White
Me.BtnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
Me.BtnUpdate.ImageAlign = System.Drawing.ContentAlignment.TopLeft
Me.BtnUpdate.Location = New System.Drawing.Point(246, 88)
Me.BtnUpdate.Name = "BtnUpdate"
Me.BtnUpdate.Size = New System.Drawing.Size(83, 40)
Me.BtnUpdate.TabIndex = 9
Me.BtnUpdate.Tag = "Update"
Me.BtnUpdate.Text = "Update"
Me.BtnUpdate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
Me.BtnUpdate.UseVisualStyleBackColor = False
'
'EngData
'
Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
Me.BackColor = System.Drawing.SystemColors.Control
Me.ClientSize = New System.Drawing.Size(362, 161)
Me.Controls.Add(Me.BtnExit)
Me.Controls.Add(Me.BtnUpdate)
Me.Controls.Add(Me._data_1)
Me.Controls.Add(Me._data_0)
Me.Controls.Add(Me.Label1)
Me.Controls.Add(Me.Shape1)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.Location = New System.Drawing.Point(3, 29)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "EngData"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ShowIcon = False
Me.ShowInTaskbar = False
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Text = "Update Engineering"
CType(Me.data, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
	Friend WithEvents BtnExit As System.Windows.Forms.Button
	Friend WithEvents BtnUpdate As System.Windows.Forms.Button
	Public WithEvents data As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
#End Region 
End Class
