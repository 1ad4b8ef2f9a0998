Partial Class frmSupervisorPassword
#Region "Windows Form Designer generated code "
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
	Public WithEvents lblCash As System.Windows.Forms.Label
	Public WithEvents imgCash As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As New System.Resources.ResourceManager(GetType(frmSupervisorPassword))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.ToolTip1.Active = True
		Me.lblCash = New System.Windows.Forms.Label
		Me.imgCash = New System.Windows.Forms.PictureBox
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.ClientSize = New System.Drawing.Size(193, 69)
		Me.Location = New System.Drawing.Point(3, 29)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultLocation
        Me.Font = New System.Drawing.Font("Arial", 8, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ControlBox = True
		Me.Enabled = True
		Me.KeyPreview = False
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "frmSupervisorPassword"
		Me.lblCash.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblCash.BackColor = System.Drawing.Color.FromArgb(224, 224, 224)
		Me.lblCash.Text = "*******"
        Me.lblCash.Font = New System.Drawing.Font("Arial", 18, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me.lblCash.Size = New System.Drawing.Size(174, 29)
		Me.lblCash.Location = New System.Drawing.Point(8, 32)
		Me.lblCash.TabIndex = 0
		Me.lblCash.Enabled = True
		Me.lblCash.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCash.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCash.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCash.UseMnemonic = True
		Me.lblCash.Visible = True
		Me.lblCash.AutoSize = False
		Me.lblCash.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lblCash.Name = "lblCash"
		Me.imgCash.Size = New System.Drawing.Size(192, 72)
		Me.imgCash.Location = New System.Drawing.Point(0, 0)
		Me.imgCash.Image = CType(resources.GetObject("imgCash.Image"), System.Drawing.Image)
		Me.imgCash.Enabled = True
		Me.imgCash.Cursor = System.Windows.Forms.Cursors.Default
		Me.imgCash.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
		Me.imgCash.Visible = True
		Me.imgCash.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.imgCash.Name = "imgCash"
		Me.Controls.Add(lblCash)
		Me.Controls.Add(imgCash)
	End Sub
#End Region 
End Class
