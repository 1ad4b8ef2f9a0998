Partial Class PoolData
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
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Public WithEvents _data_2 As System.Windows.Forms.TextBox
	Public WithEvents _data_1 As System.Windows.Forms.TextBox
	Public WithEvents _data_0 As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Shape1 As System.Windows.Forms.Label
	Public WithEvents data As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container()
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PoolData))
Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
Me.cmdExit = New System.Windows.Forms.Button
Me.cmdClose = New System.Windows.Forms.Button
Me._data_2 = New System.Windows.Forms.TextBox
Me._data_1 = New System.Windows.Forms.TextBox
Me._data_0 = New System.Windows.Forms.TextBox
Me.Label2 = New System.Windows.Forms.Label
Me.Label1 = New System.Windows.Forms.Label
Me.Shape1 = New System.Windows.Forms.Label
Me.data = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
CType(Me.data, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
Me.cmdExit.BackColor = System.Drawing.Color.White
Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdExit.Location = New System.Drawing.Point(184, 104)
Me.cmdExit.Name = "cmdExit"
Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdExit.Size = New System.Drawing.Size(81, 49)
Me.cmdExit.TabIndex = 7
Me.cmdExit.Text = "&Undo"
Me.cmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
Me.cmdExit.UseVisualStyleBackColor = False
Me.cmdClose.BackColor = System.Drawing.Color.White
Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdClose.Location = New System.Drawing.Point(272, 104)
Me.cmdClose.Name = "cmdClose"
Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdClose.Size = New System.Drawing.Size(89, 49)
Me.cmdClose.TabIndex = 6
Me.cmdClose.Text = "&Exit"
Me.cmdClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
Me.cmdClose.UseVisualStyleBackColor = False
Me._data_2.AcceptsReturn = True
Me._data_2.BackColor = System.Drawing.Color.FromArgb(192, 192, 255)
Me._data_2.Cursor = System.Windows.Forms.Cursors.IBeam
Me._data_2.Font = New System.Drawing.Font("Century Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me._data_2.ForeColor = System.Drawing.SystemColors.WindowText
Me.data.SetIndex(Me._data_2, CType(2, Short))
Me._data_2.Location = New System.Drawing.Point(112, 72)
Me._data_2.MaxLength = 8
Me._data_2.Name = "_data_2"
Me._data_2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._data_2.Size = New System.Drawing.Size(249, 22)
Me._data_2.TabIndex = 5
Me._data_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
Me._data_1.AcceptsReturn = True
Me._data_1.BackColor = System.Drawing.Color.FromArgb(192, 192, 255)
Me._data_1.Cursor = System.Windows.Forms.Cursors.IBeam
Me._data_1.Font = New System.Drawing.Font("Century Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me._data_1.ForeColor = System.Drawing.SystemColors.WindowText
Me.data.SetIndex(Me._data_1, CType(1, Short))
Me._data_1.Location = New System.Drawing.Point(112, 40)
Me._data_1.MaxLength = 0
Me._data_1.Name = "_data_1"
Me._data_1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._data_1.Size = New System.Drawing.Size(249, 22)
Me._data_1.TabIndex = 4
Me._data_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
Me._data_0.AcceptsReturn = True
Me._data_0.BackColor = System.Drawing.Color.FromArgb(192, 192, 255)
Me._data_0.Cursor = System.Windows.Forms.Cursors.IBeam
Me._data_0.Font = New System.Drawing.Font("Century Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me._data_0.ForeColor = System.Drawing.SystemColors.WindowText
Me.data.SetIndex(Me._data_0, CType(0, Short))
Me._data_0.Location = New System.Drawing.Point(112, 224)
Me._data_0.MaxLength = 0
Me._data_0.Name = "_data_0"
Me._data_0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._data_0.Size = New System.Drawing.Size(57, 22)
Me._data_0.TabIndex = 2
Me._data_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
Me.Label2.BackColor = System.Drawing.SystemColors.Control
Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
Me.Label2.Font = New System.Drawing.Font("Century Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label2.Location = New System.Drawing.Point(32, 72)
Me.Label2.Name = "Label2"
Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label2.Size = New System.Drawing.Size(129, 25)
Me.Label2.TabIndex = 1
Me.Label2.Text = "Price"
Me.Label1.BackColor = System.Drawing.SystemColors.Control
Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
Me.Label1.Font = New System.Drawing.Font("Century Gothic", 9!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label1.Location = New System.Drawing.Point(32, 40)
Me.Label1.Name = "Label1"
Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label1.Size = New System.Drawing.Size(129, 25)
Me.Label1.TabIndex = 0
Me.Label1.Text = "Description"
Me.Shape1.BackColor = System.Drawing.SystemColors.Control
Me.Shape1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.Shape1.Location = New System.Drawing.Point(16, 16)
Me.Shape1.Name = "Shape1"
Me.Shape1.Size = New System.Drawing.Size(361, 161)
Me.Shape1.TabIndex = 9
Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
Me.BackColor = System.Drawing.SystemColors.Control
Me.ClientSize = New System.Drawing.Size(395, 186)
Me.Controls.Add(cmdExit)
Me.Controls.Add(cmdClose)
Me.Controls.Add(_data_2)
Me.Controls.Add(_data_1)
Me.Controls.Add(_data_0)
Me.Controls.Add(Label2)
Me.Controls.Add(Label1)
Me.Controls.Add(Shape1)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.Location = New System.Drawing.Point(3, 29)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "PoolData"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Text = "Update Pool"
CType(Me.data, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)
Me.PerformLayout()
End Sub
#End Region 
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As PoolData
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As PoolData
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New PoolData()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
End Class
