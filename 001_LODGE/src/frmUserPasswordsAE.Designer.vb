<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserPasswordsAE
#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.txtconfirmPassword = New System.Windows.Forms.TextBox
        Me.chkRunNightAudit = New System.Windows.Forms.CheckBox
        Me.txtSupervisorPassword = New System.Windows.Forms.TextBox
        Me.chkSupervisor = New System.Windows.Forms.CheckBox
        Me.Check1 = New System.Windows.Forms.CheckBox
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.cmdCheckedIn = New System.Windows.Forms.Button
        Me.cmdReportingPermissions = New System.Windows.Forms.Button
        Me.cmdRoomPermissions = New System.Windows.Forms.Button
        Me.cmdMaintenancePermissions = New System.Windows.Forms.Button
        Me.cmdReservationPermissions = New System.Windows.Forms.Button
        Me.cmdUpdatePermissions = New System.Windows.Forms.Button
        Me.cmdSaveUser = New System.Windows.Forms.Button
        Me.cmdUndo = New System.Windows.Forms.Button
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Shape1 = New System.Windows.Forms.Label
        Me.lblUserSupervisor = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdConfirmedReservations = New System.Windows.Forms.Button
        Me.UnConfirmedReservations = New System.Windows.Forms.Button
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtUserName
        '
        Me.txtUserName.AcceptsReturn = True
        Me.txtUserName.BackColor = System.Drawing.SystemColors.Window
        Me.txtUserName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUserName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUserName.Location = New System.Drawing.Point(88, 128)
        Me.txtUserName.MaxLength = 0
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUserName.Size = New System.Drawing.Size(137, 20)
        Me.txtUserName.TabIndex = 0
        '
        'txtFirstName
        '
        Me.txtFirstName.AcceptsReturn = True
        Me.txtFirstName.BackColor = System.Drawing.SystemColors.Window
        Me.txtFirstName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFirstName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFirstName.Location = New System.Drawing.Point(88, 155)
        Me.txtFirstName.MaxLength = 0
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFirstName.Size = New System.Drawing.Size(137, 20)
        Me.txtFirstName.TabIndex = 1
        '
        'txtLastName
        '
        Me.txtLastName.AcceptsReturn = True
        Me.txtLastName.BackColor = System.Drawing.SystemColors.Window
        Me.txtLastName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLastName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLastName.Location = New System.Drawing.Point(88, 184)
        Me.txtLastName.MaxLength = 0
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLastName.Size = New System.Drawing.Size(137, 20)
        Me.txtLastName.TabIndex = 2
        '
        'txtPassword
        '
        Me.txtPassword.AcceptsReturn = True
        Me.txtPassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtPassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPassword.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPassword.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPassword.Location = New System.Drawing.Point(328, 152)
        Me.txtPassword.MaxLength = 0
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPassword.Size = New System.Drawing.Size(137, 20)
        Me.txtPassword.TabIndex = 4
        '
        'txtconfirmPassword
        '
        Me.txtconfirmPassword.AcceptsReturn = True
        Me.txtconfirmPassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtconfirmPassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtconfirmPassword.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtconfirmPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtconfirmPassword.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtconfirmPassword.Location = New System.Drawing.Point(328, 184)
        Me.txtconfirmPassword.MaxLength = 0
        Me.txtconfirmPassword.Name = "txtconfirmPassword"
        Me.txtconfirmPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtconfirmPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtconfirmPassword.Size = New System.Drawing.Size(137, 20)
        Me.txtconfirmPassword.TabIndex = 5
        '
        'chkRunNightAudit
        '
        Me.chkRunNightAudit.BackColor = System.Drawing.SystemColors.Control
        Me.chkRunNightAudit.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRunNightAudit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRunNightAudit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRunNightAudit.Location = New System.Drawing.Point(150, 284)
        Me.chkRunNightAudit.Name = "chkRunNightAudit"
        Me.chkRunNightAudit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkRunNightAudit.Size = New System.Drawing.Size(100, 15)
        Me.chkRunNightAudit.TabIndex = 11
        Me.chkRunNightAudit.Text = "Run Night Audit"
        Me.chkRunNightAudit.UseVisualStyleBackColor = False
        '
        'txtSupervisorPassword
        '
        Me.txtSupervisorPassword.AcceptsReturn = True
        Me.txtSupervisorPassword.BackColor = System.Drawing.SystemColors.Window
        Me.txtSupervisorPassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSupervisorPassword.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupervisorPassword.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSupervisorPassword.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSupervisorPassword.Location = New System.Drawing.Point(344, 300)
        Me.txtSupervisorPassword.MaxLength = 0
        Me.txtSupervisorPassword.Name = "txtSupervisorPassword"
        Me.txtSupervisorPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSupervisorPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSupervisorPassword.Size = New System.Drawing.Size(154, 20)
        Me.txtSupervisorPassword.TabIndex = 9
        Me.txtSupervisorPassword.Visible = False
        '
        'chkSupervisor
        '
        Me.chkSupervisor.BackColor = System.Drawing.SystemColors.Control
        Me.chkSupervisor.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSupervisor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSupervisor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSupervisor.Location = New System.Drawing.Point(344, 284)
        Me.chkSupervisor.Name = "chkSupervisor"
        Me.chkSupervisor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSupervisor.Size = New System.Drawing.Size(92, 15)
        Me.chkSupervisor.TabIndex = 8
        Me.chkSupervisor.TabStop = False
        Me.chkSupervisor.Text = "Supervisor"
        Me.chkSupervisor.UseVisualStyleBackColor = False
        '
        'Check1
        '
        Me.Check1.BackColor = System.Drawing.SystemColors.Control
        Me.Check1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Location = New System.Drawing.Point(328, 128)
        Me.Check1.Name = "Check1"
        Me.Check1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check1.Size = New System.Drawing.Size(92, 15)
        Me.Check1.TabIndex = 3
        Me.Check1.Text = "Disable User ?"
        Me.Check1.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cmdCheckedIn)
        Me.Frame1.Controls.Add(Me.cmdConfirmedReservations)
        Me.Frame1.Controls.Add(Me.cmdReportingPermissions)
        Me.Frame1.Controls.Add(Me.cmdRoomPermissions)
        Me.Frame1.Controls.Add(Me.cmdMaintenancePermissions)
        Me.Frame1.Controls.Add(Me.cmdReservationPermissions)
        Me.Frame1.Controls.Add(Me.cmdUpdatePermissions)
        Me.Frame1.Controls.Add(Me.UnConfirmedReservations)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(11, 2)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(506, 112)
        Me.Frame1.TabIndex = 6
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Permissions"
        '
        'cmdCheckedIn
        '
        Me.cmdCheckedIn.BackColor = System.Drawing.Color.White
        Me.cmdCheckedIn.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCheckedIn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCheckedIn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCheckedIn.Location = New System.Drawing.Point(374, 62)
        Me.cmdCheckedIn.Name = "cmdCheckedIn"
        Me.cmdCheckedIn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCheckedIn.Size = New System.Drawing.Size(65, 41)
        Me.cmdCheckedIn.TabIndex = 28
        Me.cmdCheckedIn.TabStop = False
        Me.cmdCheckedIn.Text = "Checked In"
        Me.cmdCheckedIn.UseVisualStyleBackColor = False
        '
        'cmdReportingPermissions
        '
        Me.cmdReportingPermissions.BackColor = System.Drawing.Color.White
        Me.cmdReportingPermissions.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReportingPermissions.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReportingPermissions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReportingPermissions.Location = New System.Drawing.Point(414, 16)
        Me.cmdReportingPermissions.Name = "cmdReportingPermissions"
        Me.cmdReportingPermissions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReportingPermissions.Size = New System.Drawing.Size(81, 41)
        Me.cmdReportingPermissions.TabIndex = 5
        Me.cmdReportingPermissions.Text = "Reporting"
        Me.cmdReportingPermissions.UseVisualStyleBackColor = False
        '
        'cmdRoomPermissions
        '
        Me.cmdRoomPermissions.BackColor = System.Drawing.Color.White
        Me.cmdRoomPermissions.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRoomPermissions.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRoomPermissions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRoomPermissions.Location = New System.Drawing.Point(314, 16)
        Me.cmdRoomPermissions.Name = "cmdRoomPermissions"
        Me.cmdRoomPermissions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRoomPermissions.Size = New System.Drawing.Size(81, 41)
        Me.cmdRoomPermissions.TabIndex = 4
        Me.cmdRoomPermissions.Text = "Room Transactions"
        Me.cmdRoomPermissions.UseVisualStyleBackColor = False
        '
        'cmdMaintenancePermissions
        '
        Me.cmdMaintenancePermissions.BackColor = System.Drawing.Color.White
        Me.cmdMaintenancePermissions.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMaintenancePermissions.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMaintenancePermissions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMaintenancePermissions.Location = New System.Drawing.Point(114, 16)
        Me.cmdMaintenancePermissions.Name = "cmdMaintenancePermissions"
        Me.cmdMaintenancePermissions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMaintenancePermissions.Size = New System.Drawing.Size(81, 41)
        Me.cmdMaintenancePermissions.TabIndex = 2
        Me.cmdMaintenancePermissions.Text = "Maintenance"
        Me.cmdMaintenancePermissions.UseVisualStyleBackColor = False
        '
        'cmdReservationPermissions
        '
        Me.cmdReservationPermissions.BackColor = System.Drawing.Color.White
        Me.cmdReservationPermissions.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReservationPermissions.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReservationPermissions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReservationPermissions.Location = New System.Drawing.Point(214, 16)
        Me.cmdReservationPermissions.Name = "cmdReservationPermissions"
        Me.cmdReservationPermissions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReservationPermissions.Size = New System.Drawing.Size(81, 41)
        Me.cmdReservationPermissions.TabIndex = 3
        Me.cmdReservationPermissions.Text = "Room Reservations"
        Me.cmdReservationPermissions.UseVisualStyleBackColor = False
        '
        'cmdUpdatePermissions
        '
        Me.cmdUpdatePermissions.BackColor = System.Drawing.Color.White
        Me.cmdUpdatePermissions.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUpdatePermissions.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpdatePermissions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUpdatePermissions.Location = New System.Drawing.Point(14, 16)
        Me.cmdUpdatePermissions.Name = "cmdUpdatePermissions"
        Me.cmdUpdatePermissions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUpdatePermissions.Size = New System.Drawing.Size(81, 41)
        Me.cmdUpdatePermissions.TabIndex = 1
        Me.cmdUpdatePermissions.Text = "Update"
        Me.cmdUpdatePermissions.UseVisualStyleBackColor = False
        '
        'cmdSaveUser
        '
        Me.cmdSaveUser.BackColor = System.Drawing.Color.White
        Me.cmdSaveUser.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSaveUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSaveUser.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSaveUser.Location = New System.Drawing.Point(401, 216)
        Me.cmdSaveUser.Name = "cmdSaveUser"
        Me.cmdSaveUser.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSaveUser.Size = New System.Drawing.Size(105, 49)
        Me.cmdSaveUser.TabIndex = 8
        Me.cmdSaveUser.Text = "&Exit"
        Me.cmdSaveUser.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdSaveUser.UseVisualStyleBackColor = False
        '
        'cmdUndo
        '
        Me.cmdUndo.BackColor = System.Drawing.Color.White
        Me.cmdUndo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUndo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUndo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUndo.Location = New System.Drawing.Point(25, 216)
        Me.cmdUndo.Name = "cmdUndo"
        Me.cmdUndo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUndo.Size = New System.Drawing.Size(108, 49)
        Me.cmdUndo.TabIndex = 7
        Me.cmdUndo.Text = "Undo"
        Me.cmdUndo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdUndo.UseVisualStyleBackColor = False
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label33.Location = New System.Drawing.Point(30, 131)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(57, 20)
        Me.Label33.TabIndex = 21
        Me.Label33.Text = "UserName"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label1.Location = New System.Drawing.Point(30, 157)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(58, 20)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "FirstName"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label2.Location = New System.Drawing.Point(30, 184)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(55, 20)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "LastName"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label4.Location = New System.Drawing.Point(273, 176)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(56, 27)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Confirm Password"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label5.Location = New System.Drawing.Point(273, 155)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(54, 20)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Password"
        '
        'Shape1
        '
        Me.Shape1.BackColor = System.Drawing.Color.Transparent
        Me.Shape1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape1.Location = New System.Drawing.Point(10, 120)
        Me.Shape1.Name = "Shape1"
        Me.Shape1.Size = New System.Drawing.Size(507, 89)
        Me.Shape1.TabIndex = 22
        '
        'lblUserSupervisor
        '
        Me.lblUserSupervisor.BackColor = System.Drawing.Color.Transparent
        Me.lblUserSupervisor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUserSupervisor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserSupervisor.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.lblUserSupervisor.Location = New System.Drawing.Point(264, 284)
        Me.lblUserSupervisor.Name = "lblUserSupervisor"
        Me.lblUserSupervisor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUserSupervisor.Size = New System.Drawing.Size(51, 35)
        Me.lblUserSupervisor.TabIndex = 10
        Me.lblUserSupervisor.Text = "Supervisor Password"
        Me.lblUserSupervisor.Visible = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowFrame
        Me.Label6.Location = New System.Drawing.Point(85, 351)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(73, 17)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Disable user"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label3.Location = New System.Drawing.Point(17, 322)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(79, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "User Group"
        '
        'cmdConfirmedReservations
        '
        Me.cmdConfirmedReservations.BackColor = System.Drawing.Color.White
        Me.cmdConfirmedReservations.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdConfirmedReservations.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConfirmedReservations.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdConfirmedReservations.Location = New System.Drawing.Point(294, 62)
        Me.cmdConfirmedReservations.Name = "cmdConfirmedReservations"
        Me.cmdConfirmedReservations.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdConfirmedReservations.Size = New System.Drawing.Size(73, 41)
        Me.cmdConfirmedReservations.TabIndex = 27
        Me.cmdConfirmedReservations.TabStop = False
        Me.cmdConfirmedReservations.Text = "Confirmed Reservation"
        Me.cmdConfirmedReservations.UseVisualStyleBackColor = False
        '
        'UnConfirmedReservations
        '
        Me.UnConfirmedReservations.BackColor = System.Drawing.Color.White
        Me.UnConfirmedReservations.Cursor = System.Windows.Forms.Cursors.Default
        Me.UnConfirmedReservations.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnConfirmedReservations.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UnConfirmedReservations.Location = New System.Drawing.Point(214, 62)
        Me.UnConfirmedReservations.Name = "UnConfirmedReservations"
        Me.UnConfirmedReservations.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UnConfirmedReservations.Size = New System.Drawing.Size(73, 41)
        Me.UnConfirmedReservations.TabIndex = 26
        Me.UnConfirmedReservations.TabStop = False
        Me.UnConfirmedReservations.Text = "Unconfirmed Reservations"
        Me.UnConfirmedReservations.UseVisualStyleBackColor = False
        '
        'frmUserPasswordsAE
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(521, 341)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtUserName)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.txtconfirmPassword)
        Me.Controls.Add(Me.chkRunNightAudit)
        Me.Controls.Add(Me.txtSupervisorPassword)
        Me.Controls.Add(Me.chkSupervisor)
        Me.Controls.Add(Me.Check1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdSaveUser)
        Me.Controls.Add(Me.cmdUndo)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Shape1)
        Me.Controls.Add(Me.lblUserSupervisor)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUserPasswordsAE"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Create/ Edit Entry"
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.
    ' Do not modify it using the code editor.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Public WithEvents txtUserName As System.Windows.Forms.TextBox
    Public WithEvents txtFirstName As System.Windows.Forms.TextBox
    Public WithEvents txtLastName As System.Windows.Forms.TextBox
    Public WithEvents txtPassword As System.Windows.Forms.TextBox
    Public WithEvents txtconfirmPassword As System.Windows.Forms.TextBox
    Public WithEvents chkRunNightAudit As System.Windows.Forms.CheckBox
    Public WithEvents txtSupervisorPassword As System.Windows.Forms.TextBox
    Public WithEvents chkSupervisor As System.Windows.Forms.CheckBox
    Public WithEvents Check1 As System.Windows.Forms.CheckBox
    Public WithEvents cmdCheckedIn As System.Windows.Forms.Button
    Public WithEvents cmdReportingPermissions As System.Windows.Forms.Button
    Public WithEvents cmdRoomPermissions As System.Windows.Forms.Button
    Public WithEvents cmdMaintenancePermissions As System.Windows.Forms.Button
    Public WithEvents cmdReservationPermissions As System.Windows.Forms.Button
    Public WithEvents cmdUpdatePermissions As System.Windows.Forms.Button
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdSaveUser As System.Windows.Forms.Button
    Public WithEvents cmdUndo As System.Windows.Forms.Button
    Public WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Shape1 As System.Windows.Forms.Label
    Public WithEvents lblUserSupervisor As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents cmdConfirmedReservations As System.Windows.Forms.Button
    Public WithEvents UnConfirmedReservations As System.Windows.Forms.Button
    Public WithEvents Label3 As System.Windows.Forms.Label
#End Region 
End Class
