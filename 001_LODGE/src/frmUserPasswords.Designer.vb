<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserPasswords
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
    Public WithEvents cmdNew As System.Windows.Forms.Button
    Public WithEvents chkActiveOnly As System.Windows.Forms.CheckBox
    Public WithEvents Command2 As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.cmdNew = New System.Windows.Forms.Button
        Me.chkActiveOnly = New System.Windows.Forms.CheckBox
        Me.Command2 = New System.Windows.Forms.Button
        Me.lvwUserPasswords = New System.Windows.Forms.ListView
        Me.UserId = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.UserName = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.FirstName = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.LastName = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Supervisor = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        Me.cmdNew.BackColor = System.Drawing.Color.White
        Me.cmdNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNew.Location = New System.Drawing.Point(8, 464)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNew.Size = New System.Drawing.Size(105, 41)
        Me.cmdNew.TabIndex = 5
        Me.cmdNew.Text = "&New"
        Me.cmdNew.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdNew.UseVisualStyleBackColor = False
        Me.chkActiveOnly.BackColor = System.Drawing.SystemColors.Control
        Me.chkActiveOnly.Checked = True
        Me.chkActiveOnly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkActiveOnly.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkActiveOnly.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkActiveOnly.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkActiveOnly.Location = New System.Drawing.Point(168, 478)
        Me.chkActiveOnly.Name = "chkActiveOnly"
        Me.chkActiveOnly.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkActiveOnly.Size = New System.Drawing.Size(14, 17)
        Me.chkActiveOnly.TabIndex = 3
        Me.chkActiveOnly.UseVisualStyleBackColor = False
        Me.Command2.BackColor = System.Drawing.Color.White
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(288, 464)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(105, 41)
        Me.Command2.TabIndex = 1
        Me.Command2.Text = "&Exit"
        Me.Command2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Command2.UseVisualStyleBackColor = False
        Me.lvwUserPasswords.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lvwUserPasswords.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.UserId, Me.UserName, Me.FirstName, Me.LastName, Me.Supervisor})
        Me.lvwUserPasswords.FullRowSelect = True
        Me.lvwUserPasswords.GridLines = True
        Me.lvwUserPasswords.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvwUserPasswords.Location = New System.Drawing.Point(7, 6)
        Me.lvwUserPasswords.MultiSelect = False
        Me.lvwUserPasswords.Name = "lvwUserPasswords"
        Me.lvwUserPasswords.Size = New System.Drawing.Size(383, 451)
        Me.lvwUserPasswords.TabIndex = 0
        Me.lvwUserPasswords.UseCompatibleStateImageBehavior = False
        Me.lvwUserPasswords.View = System.Windows.Forms.View.Details
        Me.UserId.DisplayIndex = 4
        Me.UserId.Text = "UserId"
        Me.UserId.Width = 0
        Me.UserName.DisplayIndex = 0
        Me.UserName.Text = "User Name"
        Me.UserName.Width = 100
        Me.FirstName.DisplayIndex = 1
        Me.FirstName.Text = "First Name"
        Me.FirstName.Width = 90
        Me.LastName.DisplayIndex = 2
        Me.LastName.Text = "Last Name"
        Me.LastName.Width = 90
        Me.Supervisor.DisplayIndex = 3
        Me.Supervisor.Text = "Supervisor"
        Me.Supervisor.Width = 90
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label1.Location = New System.Drawing.Point(184, 478)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(62, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Active Only"
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(396, 512)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.chkActiveOnly)
        Me.Controls.Add(Me.Command2)
        Me.Controls.Add(Me.lvwUserPasswords)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUserPasswords"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "User Passwords"
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents lvwUserPasswords As System.Windows.Forms.ListView
    Friend WithEvents UserName As System.Windows.Forms.ColumnHeader
    Friend WithEvents FirstName As System.Windows.Forms.ColumnHeader
    Friend WithEvents LastName As System.Windows.Forms.ColumnHeader
    Friend WithEvents Supervisor As System.Windows.Forms.ColumnHeader
    Friend WithEvents UserId As System.Windows.Forms.ColumnHeader
    Public WithEvents Label1 As System.Windows.Forms.Label
#End Region 
End Class
