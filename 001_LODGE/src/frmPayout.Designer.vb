<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPayout
#Region "Windows Form Designer generated code "
	Public Sub New()
		InitializeComponent()
	End Sub

	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(Disposing)
	End Sub

	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Picture2 As System.Windows.Forms.PictureBox
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdProceed As System.Windows.Forms.Button
	Public WithEvents txtAmount As System.Windows.Forms.TextBox
	Public WithEvents txtNarrative As System.Windows.Forms.TextBox
	Public WithEvents txtPerson As System.Windows.Forms.TextBox
	Public WithEvents lblError As System.Windows.Forms.Label
	Public WithEvents lblSign As System.Windows.Forms.Label
	Public WithEvents lblType As System.Windows.Forms.Label
	Public WithEvents _lbl_1 As System.Windows.Forms.Label
	Public WithEvents _lbl_0 As System.Windows.Forms.Label
	Public WithEvents lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPayout))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.ToolTip1.Active = True
		Me.Picture2 = New System.Windows.Forms.PictureBox
		Me.cmdExit = New System.Windows.Forms.Button
		Me.cmdProceed = New System.Windows.Forms.Button
		Me.txtAmount = New System.Windows.Forms.TextBox
		Me.txtNarrative = New System.Windows.Forms.TextBox
		Me.txtPerson = New System.Windows.Forms.TextBox
		Me.lblError = New System.Windows.Forms.Label
		Me.lblSign = New System.Windows.Forms.Label
		Me.lblType = New System.Windows.Forms.Label
		Me._lbl_1 = New System.Windows.Forms.Label
		Me._lbl_0 = New System.Windows.Forms.Label
		Me.lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		CType(Me.lbl, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Text = " "
		Me.ClientSize = New System.Drawing.Size(312, 247)
		Me.Location = New System.Drawing.Point(3, 29)
		Me.ControlBox = False
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.Enabled = True
		Me.KeyPreview = False
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HelpButton = False
		Me.WindowState = System.Windows.Forms.FormWindowState.Normal
		Me.Name = "frmPayout"
		Me.Picture2.Dock = System.Windows.Forms.DockStyle.Top
		Me.Picture2.BackColor = System.Drawing.SystemColors.Window
		Me.Picture2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Picture2.Size = New System.Drawing.Size(312, 38)
		Me.Picture2.Location = New System.Drawing.Point(0, 0)
		Me.Picture2.Image = CType(resources.GetObject("Picture2.Image"), System.Drawing.Image)
		Me.Picture2.TabIndex = 10
		Me.Picture2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Picture2.CausesValidation = True
		Me.Picture2.Enabled = True
		Me.Picture2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Picture2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Picture2.TabStop = True
		Me.Picture2.Visible = True
		Me.Picture2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
		Me.Picture2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Picture2.Name = "Picture2"
		Me.cmdExit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdExit.Text = "E&xit"
		Me.cmdExit.Size = New System.Drawing.Size(88, 25)
		Me.cmdExit.Location = New System.Drawing.Point(12, 192)
		Me.cmdExit.TabIndex = 9
		Me.cmdExit.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdExit.CausesValidation = True
		Me.cmdExit.Enabled = True
		Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExit.TabStop = True
		Me.cmdExit.Name = "cmdExit"
		Me.cmdProceed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.cmdProceed.Text = "&Proceed"
		Me.cmdProceed.Size = New System.Drawing.Size(88, 25)
		Me.cmdProceed.Location = New System.Drawing.Point(213, 192)
		Me.cmdProceed.TabIndex = 4
		Me.cmdProceed.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdProceed.BackColor = System.Drawing.SystemColors.Control
		Me.cmdProceed.CausesValidation = True
		Me.cmdProceed.Enabled = True
		Me.cmdProceed.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdProceed.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdProceed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdProceed.TabStop = True
		Me.cmdProceed.Name = "cmdProceed"
		Me.txtAmount.AutoSize = False
		Me.txtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.txtAmount.Size = New System.Drawing.Size(133, 19)
		Me.txtAmount.Location = New System.Drawing.Point(158, 162)
		Me.txtAmount.TabIndex = 3
		Me.txtAmount.Text = "0.00"
		Me.txtAmount.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtAmount.AcceptsReturn = True
		Me.txtAmount.BackColor = System.Drawing.SystemColors.Window
		Me.txtAmount.CausesValidation = True
		Me.txtAmount.Enabled = True
		Me.txtAmount.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAmount.HideSelection = True
		Me.txtAmount.ReadOnly = False
		Me.txtAmount.Maxlength = 0
		Me.txtAmount.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtAmount.MultiLine = False
		Me.txtAmount.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtAmount.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtAmount.TabStop = True
		Me.txtAmount.Visible = True
		Me.txtAmount.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtAmount.Name = "txtAmount"
		Me.txtNarrative.AutoSize = False
		Me.txtNarrative.Size = New System.Drawing.Size(193, 85)
		Me.txtNarrative.Location = New System.Drawing.Point(108, 72)
		Me.txtNarrative.TabIndex = 1
		Me.txtNarrative.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNarrative.AcceptsReturn = True
		Me.txtNarrative.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtNarrative.BackColor = System.Drawing.SystemColors.Window
		Me.txtNarrative.CausesValidation = True
		Me.txtNarrative.Enabled = True
		Me.txtNarrative.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNarrative.HideSelection = True
		Me.txtNarrative.ReadOnly = False
		Me.txtNarrative.Maxlength = 0
		Me.txtNarrative.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtNarrative.MultiLine = False
		Me.txtNarrative.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNarrative.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtNarrative.TabStop = True
		Me.txtNarrative.Visible = True
		Me.txtNarrative.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtNarrative.Name = "txtNarrative"
		Me.txtPerson.AutoSize = False
		Me.txtPerson.Size = New System.Drawing.Size(193, 19)
		Me.txtPerson.Location = New System.Drawing.Point(108, 48)
		Me.txtPerson.TabIndex = 6
		Me.txtPerson.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPerson.AcceptsReturn = True
		Me.txtPerson.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		Me.txtPerson.BackColor = System.Drawing.SystemColors.Window
		Me.txtPerson.CausesValidation = True
		Me.txtPerson.Enabled = True
		Me.txtPerson.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPerson.HideSelection = True
		Me.txtPerson.ReadOnly = False
		Me.txtPerson.Maxlength = 0
		Me.txtPerson.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPerson.MultiLine = False
		Me.txtPerson.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPerson.ScrollBars = System.Windows.Forms.ScrollBars.None
		Me.txtPerson.TabStop = True
		Me.txtPerson.Visible = True
		Me.txtPerson.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.txtPerson.Name = "txtPerson"
		Me.lblError.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.lblError.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblError.ForeColor = System.Drawing.Color.Red
		Me.lblError.Size = New System.Drawing.Size(293, 19)
		Me.lblError.Location = New System.Drawing.Point(6, 222)
		Me.lblError.TabIndex = 8
		Me.lblError.BackColor = System.Drawing.SystemColors.Control
		Me.lblError.Enabled = True
		Me.lblError.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblError.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblError.UseMnemonic = True
		Me.lblError.Visible = True
		Me.lblError.AutoSize = False
		Me.lblError.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblError.Name = "lblError"
		Me.lblSign.Text = "+"
		Me.lblSign.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSign.Size = New System.Drawing.Size(9, 16)
		Me.lblSign.Location = New System.Drawing.Point(294, 162)
		Me.lblSign.TabIndex = 7
		Me.lblSign.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblSign.BackColor = System.Drawing.Color.Transparent
		Me.lblSign.Enabled = True
		Me.lblSign.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSign.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSign.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSign.UseMnemonic = True
		Me.lblSign.Visible = True
		Me.lblSign.AutoSize = True
		Me.lblSign.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lblSign.Name = "lblSign"
		Me.lblType.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.lblType.Text = "Payout Amount :"
		Me.lblType.Size = New System.Drawing.Size(151, 13)
		Me.lblType.Location = New System.Drawing.Point(3, 165)
		Me.lblType.TabIndex = 2
		Me.lblType.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblType.BackColor = System.Drawing.Color.Transparent
		Me.lblType.Enabled = True
		Me.lblType.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblType.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblType.UseMnemonic = True
		Me.lblType.Visible = True
		Me.lblType.AutoSize = False
		Me.lblType.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.lblType.Name = "lblType"
		Me._lbl_1.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._lbl_1.Text = "Narrative :"
		Me._lbl_1.Size = New System.Drawing.Size(100, 13)
		Me._lbl_1.Location = New System.Drawing.Point(3, 75)
		Me._lbl_1.TabIndex = 0
		Me._lbl_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_1.BackColor = System.Drawing.Color.Transparent
		Me._lbl_1.Enabled = True
		Me._lbl_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_1.UseMnemonic = True
		Me._lbl_1.Visible = True
		Me._lbl_1.AutoSize = False
		Me._lbl_1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lbl_1.Name = "_lbl_1"
		Me._lbl_0.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._lbl_0.Text = "Responsible Person :"
		Me._lbl_0.Size = New System.Drawing.Size(100, 13)
		Me._lbl_0.Location = New System.Drawing.Point(4, 51)
		Me._lbl_0.TabIndex = 5
		Me._lbl_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_0.BackColor = System.Drawing.Color.Transparent
		Me._lbl_0.Enabled = True
		Me._lbl_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_0.UseMnemonic = True
		Me._lbl_0.Visible = True
		Me._lbl_0.AutoSize = False
		Me._lbl_0.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me._lbl_0.Name = "_lbl_0"
		Me.Controls.Add(Picture2)
		Me.Controls.Add(cmdExit)
		Me.Controls.Add(cmdProceed)
		Me.Controls.Add(txtAmount)
		Me.Controls.Add(txtNarrative)
		Me.Controls.Add(txtPerson)
		Me.Controls.Add(lblError)
		Me.Controls.Add(lblSign)
		Me.Controls.Add(lblType)
		Me.Controls.Add(_lbl_1)
		Me.Controls.Add(_lbl_0)
		Me.lbl.SetIndex(_lbl_1, CType(1, Short))
		Me.lbl.SetIndex(_lbl_0, CType(0, Short))
		CType(Me.lbl, System.ComponentModel.ISupportInitialize).EndInit()
	End Sub
#End Region
End Class
