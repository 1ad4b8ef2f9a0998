<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPermissions
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents chkPosSecurity As System.Windows.Forms.CheckBox
    Public WithEvents lstMenuItems As System.Windows.Forms.CheckedListBox
    Public WithEvents cboUserGroup As System.Windows.Forms.ComboBox
    Public WithEvents Shape2 As System.Windows.Forms.Label
    Public WithEvents lblPerson As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmPermissions))
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.ToolTip1.Active = True
		Me.cmdSave = New System.Windows.Forms.Button
		Me.chkPosSecurity = New System.Windows.Forms.CheckBox
		Me.lstMenuItems = New System.Windows.Forms.CheckedListBox
		Me.cboUserGroup = New System.Windows.Forms.ComboBox
		Me.Shape2 = New System.Windows.Forms.Label
		Me.lblPerson = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Text = "Permissions"
		Me.ClientSize = New System.Drawing.Size(367, 448)
		Me.Location = New System.Drawing.Point(3, 22)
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
		Me.Name = "frmPermissions"
		cmdSave.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		cmdSave.BackColor = System.Drawing.Color.White
		cmdSave.Text = "&Exit"
		cmdSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cmdSave.Size = New System.Drawing.Size(105, 41)
		cmdSave.Location = New System.Drawing.Point(248, 400)
		cmdSave.TabIndex = 5
		cmdSave.CausesValidation = True
		cmdSave.Enabled = True
		cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
		cmdSave.Cursor = System.Windows.Forms.Cursors.Default
		cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
		cmdSave.TabStop = True
		cmdSave.Name = "cmdSave"
		chkPosSecurity.Text = "Select All"
		chkPosSecurity.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		chkPosSecurity.Size = New System.Drawing.Size(82, 19)
		chkPosSecurity.Location = New System.Drawing.Point(8, 400)
		chkPosSecurity.TabIndex = 3
		chkPosSecurity.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		chkPosSecurity.BackColor = System.Drawing.SystemColors.Control
		chkPosSecurity.CausesValidation = True
		chkPosSecurity.Enabled = True
		chkPosSecurity.ForeColor = System.Drawing.SystemColors.ControlText
		chkPosSecurity.Cursor = System.Windows.Forms.Cursors.Default
		chkPosSecurity.RightToLeft = System.Windows.Forms.RightToLeft.No
		chkPosSecurity.Appearance = System.Windows.Forms.Appearance.Normal
		chkPosSecurity.TabStop = True
		chkPosSecurity.CheckState = System.Windows.Forms.CheckState.Unchecked
		chkPosSecurity.Visible = True
		chkPosSecurity.Name = "chkPosSecurity"
		lstMenuItems.Size = New System.Drawing.Size(334, 349)
		lstMenuItems.Location = New System.Drawing.Point(16, 32)
		lstMenuItems.TabIndex = 2
		lstMenuItems.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lstMenuItems.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		lstMenuItems.BackColor = System.Drawing.SystemColors.Window
		lstMenuItems.CausesValidation = True
		lstMenuItems.Enabled = True
		lstMenuItems.ForeColor = System.Drawing.SystemColors.WindowText
		lstMenuItems.IntegralHeight = True
		lstMenuItems.Cursor = System.Windows.Forms.Cursors.Default
		lstMenuItems.SelectionMode = System.Windows.Forms.SelectionMode.One
		lstMenuItems.RightToLeft = System.Windows.Forms.RightToLeft.No
		lstMenuItems.Sorted = False
		lstMenuItems.TabStop = True
		lstMenuItems.Visible = True
		lstMenuItems.MultiColumn = False
		lstMenuItems.Name = "lstMenuItems"
		cboUserGroup.Size = New System.Drawing.Size(179, 21)
		cboUserGroup.Location = New System.Drawing.Point(127, 518)
		cboUserGroup.TabIndex = 0
		cboUserGroup.Visible = False
		cboUserGroup.Name = "cboUserGroup"
		Shape2.Size = New System.Drawing.Size(353, 369)
		Shape2.Location = New System.Drawing.Point(8, 24)
		Shape2.BackColor = System.Drawing.Color.Transparent
		Shape2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Shape2.Visible = True
		Shape2.Name = "Shape2"
		lblPerson.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblPerson.ForeColor = System.Drawing.Color.Black
		lblPerson.Size = New System.Drawing.Size(440, 19)
		lblPerson.Location = New System.Drawing.Point(7, 8)
		lblPerson.TabIndex = 4
		lblPerson.TextAlign = System.Drawing.ContentAlignment.TopLeft
		lblPerson.BackColor = System.Drawing.Color.Transparent
		lblPerson.Enabled = True
		lblPerson.Cursor = System.Windows.Forms.Cursors.Default
		lblPerson.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblPerson.UseMnemonic = True
		lblPerson.Visible = True
		lblPerson.AutoSize = False
		lblPerson.BorderStyle = System.Windows.Forms.BorderStyle.None
		lblPerson.Name = "lblPerson"
		Label3.Text = "User Group"
		Label3.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label3.ForeColor = System.Drawing.SystemColors.HighlightText
		Label3.Size = New System.Drawing.Size(70, 20)
		Label3.Location = New System.Drawing.Point(52, 514)
		Label3.TabIndex = 1
		Label3.Visible = False
		Label3.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Label3.BackColor = System.Drawing.Color.Transparent
		Label3.Enabled = True
		Label3.Cursor = System.Windows.Forms.Cursors.Default
		Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label3.UseMnemonic = True
		Label3.AutoSize = False
		Label3.BorderStyle = System.Windows.Forms.BorderStyle.None
		Label3.Name = "Label3"
		Me.Controls.Add(cmdSave)
		Me.Controls.Add(chkPosSecurity)
		Me.Controls.Add(lstMenuItems)
		Me.Controls.Add(cboUserGroup)
		Me.Controls.Add(Shape2)
		Me.Controls.Add(lblPerson)
		Me.Controls.Add(Label3)
	End Sub
End Class
