Partial Class frmConfirmation
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents txtDep As System.Windows.Forms.TextBox
    Public WithEvents cmdDeposit As System.Windows.Forms.Button
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents brd As AxMSComctlLib.AxListView
    Public WithEvents Command6 As System.Windows.Forms.Button
    Public WithEvents Command8 As System.Windows.Forms.Button
    Public WithEvents Command7 As System.Windows.Forms.Button
    Public WithEvents Command9 As System.Windows.Forms.Button
    Public WithEvents Command10 As System.Windows.Forms.Button
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents cmdPreview As System.Windows.Forms.Button
    Public WithEvents cmdOut As System.Windows.Forms.Button
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Command11 As System.Windows.Forms.Button
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents lv As AxMSComctlLib.AxListView
    Public WithEvents ll As AxMSComctlLib.AxListView
    Public WithEvents Command12 As System.Windows.Forms.Button
    Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents SSTab1 As System.Windows.Forms.TabControl
    Public WithEvents RTNo As System.Windows.Forms.Label
    Public WithEvents GuestNo As System.Windows.Forms.Label
    Public WithEvents RoomNo As System.Windows.Forms.Label
    Public WithEvents CheckinDate As System.Windows.Forms.Label
    Public WithEvents CheckoutDate As System.Windows.Forms.Label
    Public WithEvents TotalPayable As System.Windows.Forms.Label
    Public WithEvents lblORNo As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents lbldep As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfirmation))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtDep = New System.Windows.Forms.TextBox()
        Me.cmdDeposit = New System.Windows.Forms.Button()
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.brd = New AxMSComctlLib.AxListView()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.Command6 = New System.Windows.Forms.Button()
        Me.Command8 = New System.Windows.Forms.Button()
        Me.Command7 = New System.Windows.Forms.Button()
        Me.Command9 = New System.Windows.Forms.Button()
        Me.Command10 = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.cmdPreview = New System.Windows.Forms.Button()
        Me.cmdOut = New System.Windows.Forms.Button()
        Me.Command11 = New System.Windows.Forms.Button()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.lv = New AxMSComctlLib.AxListView()
        Me.ll = New AxMSComctlLib.AxListView()
        Me.Command12 = New System.Windows.Forms.Button()
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.RTNo = New System.Windows.Forms.Label()
        Me.GuestNo = New System.Windows.Forms.Label()
        Me.RoomNo = New System.Windows.Forms.Label()
        Me.CheckinDate = New System.Windows.Forms.Label()
        Me.CheckoutDate = New System.Windows.Forms.Label()
        Me.TotalPayable = New System.Windows.Forms.Label()
        Me.lblORNo = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lbldep = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        CType(Me.brd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame3.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.lv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtDep
        '
        Me.txtDep.AcceptsReturn = True
        Me.txtDep.BackColor = System.Drawing.SystemColors.Window
        Me.txtDep.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDep.Enabled = False
        Me.txtDep.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDep.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDep.Location = New System.Drawing.Point(753, 329)
        Me.txtDep.MaxLength = 0
        Me.txtDep.Name = "txtDep"
        Me.txtDep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDep.Size = New System.Drawing.Size(73, 20)
        Me.txtDep.TabIndex = 17
        Me.txtDep.Text = "0.00"
        Me.txtDep.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdDeposit
        '
        Me.cmdDeposit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDeposit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDeposit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeposit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDeposit.Location = New System.Drawing.Point(833, 329)
        Me.cmdDeposit.Name = "cmdDeposit"
        Me.cmdDeposit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDeposit.Size = New System.Drawing.Size(89, 21)
        Me.cmdDeposit.TabIndex = 16
        Me.cmdDeposit.Text = "&Update"
        Me.cmdDeposit.UseVisualStyleBackColor = False
        '
        'SSTab1
        '
        Me.SSTab1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(8, 32)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(1091, 456)
        Me.SSTab1.TabIndex = 3
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.Controls.Add(Me.Label5)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label4)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label6)
        Me._SSTab1_TabPage0.Controls.Add(Me.brd)
        Me._SSTab1_TabPage0.Controls.Add(Me.Frame3)
        Me._SSTab1_TabPage0.Controls.Add(Me.Frame1)
        Me._SSTab1_TabPage0.Controls.Add(Me.Command11)
        Me._SSTab1_TabPage0.Controls.Add(Me.Text1)
        Me._SSTab1_TabPage0.Controls.Add(Me.lv)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(1083, 430)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "Banquet"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(621, 244)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(113, 25)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Enter Reservation No. :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 283)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(143, 14)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Banquet Reservation Details"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(629, 276)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(105, 17)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Deposit :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'brd
        '
        Me.brd.Location = New System.Drawing.Point(8, 308)
        Me.brd.Name = "brd"
        Me.brd.OcxState = CType(resources.GetObject("brd.OcxState"), System.Windows.Forms.AxHost.State)
        Me.brd.Size = New System.Drawing.Size(902, 113)
        Me.brd.TabIndex = 13
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.Command6)
        Me.Frame3.Controls.Add(Me.Command8)
        Me.Frame3.Controls.Add(Me.Command7)
        Me.Frame3.Controls.Add(Me.Command9)
        Me.Frame3.Controls.Add(Me.Command10)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(916, 236)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(161, 145)
        Me.Frame3.TabIndex = 6
        Me.Frame3.TabStop = False
        '
        'Command6
        '
        Me.Command6.BackColor = System.Drawing.SystemColors.Control
        Me.Command6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command6.Location = New System.Drawing.Point(8, 112)
        Me.Command6.Name = "Command6"
        Me.Command6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command6.Size = New System.Drawing.Size(145, 25)
        Me.Command6.TabIndex = 11
        Me.Command6.Text = "Exit"
        Me.Command6.UseVisualStyleBackColor = False
        '
        'Command8
        '
        Me.Command8.BackColor = System.Drawing.SystemColors.Control
        Me.Command8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command8.Location = New System.Drawing.Point(8, 88)
        Me.Command8.Name = "Command8"
        Me.Command8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command8.Size = New System.Drawing.Size(145, 25)
        Me.Command8.TabIndex = 10
        Me.Command8.Text = "Show All"
        Me.Command8.UseVisualStyleBackColor = False
        '
        'Command7
        '
        Me.Command7.BackColor = System.Drawing.SystemColors.Control
        Me.Command7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command7.Location = New System.Drawing.Point(8, 64)
        Me.Command7.Name = "Command7"
        Me.Command7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command7.Size = New System.Drawing.Size(145, 25)
        Me.Command7.TabIndex = 9
        Me.Command7.Text = "View Confirmed"
        Me.Command7.UseVisualStyleBackColor = False
        '
        'Command9
        '
        Me.Command9.BackColor = System.Drawing.SystemColors.Control
        Me.Command9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command9.Location = New System.Drawing.Point(8, 40)
        Me.Command9.Name = "Command9"
        Me.Command9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command9.Size = New System.Drawing.Size(145, 25)
        Me.Command9.TabIndex = 8
        Me.Command9.Text = "View Expire Reservation"
        Me.Command9.UseVisualStyleBackColor = False
        '
        'Command10
        '
        Me.Command10.BackColor = System.Drawing.SystemColors.Control
        Me.Command10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command10.Location = New System.Drawing.Point(8, 16)
        Me.Command10.Name = "Command10"
        Me.Command10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command10.Size = New System.Drawing.Size(145, 25)
        Me.Command10.TabIndex = 7
        Me.Command10.Text = "View Confirmation Date"
        Me.Command10.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Command1)
        Me.Frame1.Controls.Add(Me.cmdPreview)
        Me.Frame1.Controls.Add(Me.cmdOut)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(916, 244)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(161, 97)
        Me.Frame1.TabIndex = 19
        Me.Frame1.TabStop = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(8, 64)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(145, 25)
        Me.Command1.TabIndex = 22
        Me.Command1.Text = "Exit"
        Me.Command1.UseVisualStyleBackColor = False
        '
        'cmdPreview
        '
        Me.cmdPreview.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPreview.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPreview.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPreview.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPreview.Location = New System.Drawing.Point(8, 40)
        Me.cmdPreview.Name = "cmdPreview"
        Me.cmdPreview.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPreview.Size = New System.Drawing.Size(145, 25)
        Me.cmdPreview.TabIndex = 21
        Me.cmdPreview.Text = "Pro-forma / Preview"
        Me.cmdPreview.UseVisualStyleBackColor = False
        '
        'cmdOut
        '
        Me.cmdOut.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOut.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOut.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOut.Location = New System.Drawing.Point(8, 16)
        Me.cmdOut.Name = "cmdOut"
        Me.cmdOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOut.Size = New System.Drawing.Size(145, 25)
        Me.cmdOut.TabIndex = 20
        Me.cmdOut.Text = "Checkout"
        Me.cmdOut.UseVisualStyleBackColor = False
        '
        'Command11
        '
        Me.Command11.BackColor = System.Drawing.SystemColors.Control
        Me.Command11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command11.Location = New System.Drawing.Point(821, 244)
        Me.Command11.Name = "Command11"
        Me.Command11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command11.Size = New System.Drawing.Size(89, 21)
        Me.Command11.TabIndex = 4
        Me.Command11.Text = "CONFIRM"
        Me.Command11.UseVisualStyleBackColor = False
        '
        'Text1
        '
        Me.Text1.AcceptsReturn = True
        Me.Text1.BackColor = System.Drawing.SystemColors.Window
        Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Text1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text1.Location = New System.Drawing.Point(741, 244)
        Me.Text1.MaxLength = 0
        Me.Text1.Name = "Text1"
        Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text1.Size = New System.Drawing.Size(73, 20)
        Me.Text1.TabIndex = 5
        Me.Text1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lv
        '
        Me.lv.Location = New System.Drawing.Point(8, 5)
        Me.lv.Name = "lv"
        Me.lv.OcxState = CType(resources.GetObject("lv.OcxState"), System.Windows.Forms.AxHost.State)
        Me.lv.Size = New System.Drawing.Size(1069, 227)
        Me.lv.TabIndex = 12
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.Controls.Add(Me.ll)
        Me._SSTab1_TabPage1.Controls.Add(Me.Command12)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(1083, 430)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Room"
        '
        'll
        '
        Me.ll.Location = New System.Drawing.Point(8, 5)
        Me.ll.Name = "ll"
        Me.ll.OcxState = CType(resources.GetObject("ll.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ll.Size = New System.Drawing.Size(1069, 227)
        Me.ll.TabIndex = 0
        '
        'Command12
        '
        Me.Command12.Location = New System.Drawing.Point(8, 240)
        Me.Command12.Name = "Command12"
        Me.Command12.Size = New System.Drawing.Size(89, 21)
        Me.Command12.TabIndex = 1
        Me.Command12.Text = "&Deposit"
        '
        'RTNo
        '
        Me.RTNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RTNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.RTNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.RTNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RTNo.Location = New System.Drawing.Point(168, 492)
        Me.RTNo.Name = "RTNo"
        Me.RTNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RTNo.Size = New System.Drawing.Size(97, 17)
        Me.RTNo.TabIndex = 33
        Me.RTNo.Text = "RTNo"
        Me.RTNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GuestNo
        '
        Me.GuestNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GuestNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GuestNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.GuestNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GuestNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GuestNo.Location = New System.Drawing.Point(272, 492)
        Me.GuestNo.Name = "GuestNo"
        Me.GuestNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GuestNo.Size = New System.Drawing.Size(97, 17)
        Me.GuestNo.TabIndex = 32
        Me.GuestNo.Text = "GuestNo"
        Me.GuestNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'RoomNo
        '
        Me.RoomNo.BackColor = System.Drawing.Color.Yellow
        Me.RoomNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.RoomNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.RoomNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RoomNo.ForeColor = System.Drawing.Color.Black
        Me.RoomNo.Location = New System.Drawing.Point(272, 516)
        Me.RoomNo.Name = "RoomNo"
        Me.RoomNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RoomNo.Size = New System.Drawing.Size(97, 17)
        Me.RoomNo.TabIndex = 31
        Me.RoomNo.Text = "RoomNo"
        Me.RoomNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CheckinDate
        '
        Me.CheckinDate.BackColor = System.Drawing.Color.Green
        Me.CheckinDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CheckinDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckinDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckinDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckinDate.Location = New System.Drawing.Point(376, 492)
        Me.CheckinDate.Name = "CheckinDate"
        Me.CheckinDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckinDate.Size = New System.Drawing.Size(97, 17)
        Me.CheckinDate.TabIndex = 30
        Me.CheckinDate.Text = "CheckinDate"
        Me.CheckinDate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CheckoutDate
        '
        Me.CheckoutDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CheckoutDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CheckoutDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckoutDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckoutDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckoutDate.Location = New System.Drawing.Point(480, 492)
        Me.CheckoutDate.Name = "CheckoutDate"
        Me.CheckoutDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckoutDate.Size = New System.Drawing.Size(97, 17)
        Me.CheckoutDate.TabIndex = 29
        Me.CheckoutDate.Text = "CheckoutDate"
        Me.CheckoutDate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TotalPayable
        '
        Me.TotalPayable.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TotalPayable.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TotalPayable.Cursor = System.Windows.Forms.Cursors.Default
        Me.TotalPayable.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalPayable.ForeColor = System.Drawing.Color.Black
        Me.TotalPayable.Location = New System.Drawing.Point(376, 516)
        Me.TotalPayable.Name = "TotalPayable"
        Me.TotalPayable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TotalPayable.Size = New System.Drawing.Size(97, 17)
        Me.TotalPayable.TabIndex = 28
        Me.TotalPayable.Text = "TotalPayable"
        Me.TotalPayable.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblORNo
        '
        Me.lblORNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblORNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblORNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblORNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblORNo.ForeColor = System.Drawing.Color.Black
        Me.lblORNo.Location = New System.Drawing.Point(168, 516)
        Me.lblORNo.Name = "lblORNo"
        Me.lblORNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblORNo.Size = New System.Drawing.Size(97, 17)
        Me.lblORNo.TabIndex = 27
        Me.lblORNo.Text = "lblORNo"
        Me.lblORNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(480, 516)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(97, 17)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "transcode"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(208, 540)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(113, 25)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "amount"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(392, 540)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(73, 25)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "charge"
        '
        'lbldep
        '
        Me.lbldep.BackColor = System.Drawing.SystemColors.Control
        Me.lbldep.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbldep.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldep.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbldep.Location = New System.Drawing.Point(496, 540)
        Me.lbldep.Name = "lbldep"
        Me.lbldep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbldep.Size = New System.Drawing.Size(73, 25)
        Me.lbldep.TabIndex = 23
        Me.lbldep.Text = "deposit"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Monotype Corsiva", 18.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(16, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(385, 41)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Banquet Confirmation"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(624, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(129, 25)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Label2"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(24, -112)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(73, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "last_name"
        '
        'frmConfirmation
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1101, 490)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtDep)
        Me.Controls.Add(Me.cmdDeposit)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.RTNo)
        Me.Controls.Add(Me.GuestNo)
        Me.Controls.Add(Me.RoomNo)
        Me.Controls.Add(Me.CheckinDate)
        Me.Controls.Add(Me.CheckoutDate)
        Me.Controls.Add(Me.TotalPayable)
        Me.Controls.Add(Me.lblORNo)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lbldep)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 3)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfirmation"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me._SSTab1_TabPage0.PerformLayout()
        CType(Me.brd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame3.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        CType(Me.lv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
