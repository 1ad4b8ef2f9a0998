Partial Class frmCheckout
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCheckout))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.lblNotes = New System.Windows.Forms.TextBox()
        Me.frmSumm = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me._frmTab_0 = New System.Windows.Forms.GroupBox()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtEndDate2 = New System.Windows.Forms.Label()
        Me.datelbl2 = New System.Windows.Forms.Label()
        Me.lblNights2 = New System.Windows.Forms.Label()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.lstRate = New AxMSComctlLib.AxListView()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblGuest = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.lblRoomNo2 = New System.Windows.Forms.Label()
        Me.Frame6 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblTotalAmount = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtDep2 = New System.Windows.Forms.Label()
        Me.lblECharge = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.Label233 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me._frmTab_1 = New System.Windows.Forms.GroupBox()
        Me.lstDaily = New AxMSComctlLib.AxListView()
        Me.cmdSplitCheckOut = New System.Windows.Forms.Button()
        Me.Command2 = New System.Windows.Forms.Button()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.cmdSummUpdate = New System.Windows.Forms.Button()
        Me.cmdSummCancel = New System.Windows.Forms.Button()
        Me.Command2_OLD = New System.Windows.Forms.Button()
        Me.Command1_OLD = New System.Windows.Forms.Button()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.cmbsearch = New System.Windows.Forms.ComboBox()
        Me.Combo1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.lvtran = New AxMSComctlLib.AxListView()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.lbldep = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblORNo = New System.Windows.Forms.Label()
        Me.TotalPayable = New System.Windows.Forms.Label()
        Me.CheckoutDate = New System.Windows.Forms.Label()
        Me.CheckinDate = New System.Windows.Forms.Label()
        Me.RoomNo = New System.Windows.Forms.Label()
        Me.GuestNo = New System.Windows.Forms.Label()
        Me.RTNo = New System.Windows.Forms.Label()
        Me.frmTab = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.frmSumm.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me._frmTab_0.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame5.SuspendLayout()
        CType(Me.lstRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame6.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me._frmTab_1.SuspendLayout()
        CType(Me.lstDaily, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.lvtran, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.frmTab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblNotes
        '
        Me.lblNotes.AcceptsReturn = True
        Me.lblNotes.BackColor = System.Drawing.SystemColors.Window
        Me.lblNotes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lblNotes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblNotes.Location = New System.Drawing.Point(664, 688)
        Me.lblNotes.MaxLength = 0
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNotes.Size = New System.Drawing.Size(169, 20)
        Me.lblNotes.TabIndex = 55
        Me.lblNotes.Text = "lblNotes"
        '
        'frmSumm
        '
        Me.frmSumm.BackColor = System.Drawing.SystemColors.Control
        Me.frmSumm.Controls.Add(Me.TabControl1)
        Me.frmSumm.Controls.Add(Me.cmdSplitCheckOut)
        Me.frmSumm.Controls.Add(Me.Command2)
        Me.frmSumm.Controls.Add(Me.Command1)
        Me.frmSumm.Controls.Add(Me.cmdSummUpdate)
        Me.frmSumm.Controls.Add(Me.cmdSummCancel)
        Me.frmSumm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmSumm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmSumm.Location = New System.Drawing.Point(1, 2)
        Me.frmSumm.Name = "frmSumm"
        Me.frmSumm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmSumm.Size = New System.Drawing.Size(723, 418)
        Me.frmSumm.TabIndex = 22
        Me.frmSumm.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(0, 10)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(705, 311)
        Me.TabControl1.TabIndex = 57
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me._frmTab_0)
        Me.TabPage2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(697, 284)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Summary"
        '
        '_frmTab_0
        '
        Me._frmTab_0.BackColor = System.Drawing.SystemColors.Control
        Me._frmTab_0.Controls.Add(Me.Frame4)
        Me._frmTab_0.Controls.Add(Me.Frame5)
        Me._frmTab_0.Controls.Add(Me.Frame6)
        Me._frmTab_0.Controls.Add(Me.Label233)
        Me._frmTab_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmTab_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmTab.SetIndex(Me._frmTab_0, CType(0, Short))
        Me._frmTab_0.Location = New System.Drawing.Point(3, 3)
        Me._frmTab_0.Name = "_frmTab_0"
        Me._frmTab_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frmTab_0.Size = New System.Drawing.Size(697, 299)
        Me._frmTab_0.TabIndex = 23
        Me._frmTab_0.TabStop = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.Label30)
        Me.Frame4.Controls.Add(Me.Label31)
        Me.Frame4.Controls.Add(Me.Label33)
        Me.Frame4.Controls.Add(Me.txtEndDate2)
        Me.Frame4.Controls.Add(Me.datelbl2)
        Me.Frame4.Controls.Add(Me.lblNights2)
        Me.Frame4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(8, 54)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(313, 97)
        Me.Frame4.TabIndex = 36
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Stay Information"
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(24, 72)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(97, 17)
        Me.Label30.TabIndex = 42
        Me.Label30.Text = "CheckOut  :"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.SystemColors.Control
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(24, 24)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(97, 17)
        Me.Label31.TabIndex = 41
        Me.Label31.Text = "CheckIn  :"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.SystemColors.Control
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(24, 48)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(97, 17)
        Me.Label33.TabIndex = 40
        Me.Label33.Text = "No. of nights  :"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtEndDate2
        '
        Me.txtEndDate2.BackColor = System.Drawing.SystemColors.Control
        Me.txtEndDate2.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtEndDate2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndDate2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtEndDate2.Location = New System.Drawing.Point(128, 72)
        Me.txtEndDate2.Name = "txtEndDate2"
        Me.txtEndDate2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEndDate2.Size = New System.Drawing.Size(169, 17)
        Me.txtEndDate2.TabIndex = 39
        Me.txtEndDate2.Text = "CheckOut  :"
        '
        'datelbl2
        '
        Me.datelbl2.BackColor = System.Drawing.SystemColors.Control
        Me.datelbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.datelbl2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datelbl2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.datelbl2.Location = New System.Drawing.Point(128, 24)
        Me.datelbl2.Name = "datelbl2"
        Me.datelbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.datelbl2.Size = New System.Drawing.Size(177, 17)
        Me.datelbl2.TabIndex = 38
        Me.datelbl2.Text = "CheckIn  :"
        '
        'lblNights2
        '
        Me.lblNights2.BackColor = System.Drawing.SystemColors.Control
        Me.lblNights2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNights2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNights2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNights2.Location = New System.Drawing.Point(128, 48)
        Me.lblNights2.Name = "lblNights2"
        Me.lblNights2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNights2.Size = New System.Drawing.Size(97, 17)
        Me.lblNights2.TabIndex = 37
        Me.lblNights2.Text = "No. of nights  :"
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.lstRate)
        Me.Frame5.Controls.Add(Me.Label7)
        Me.Frame5.Controls.Add(Me.lblGuest)
        Me.Frame5.Controls.Add(Me.Label36)
        Me.Frame5.Controls.Add(Me.Label38)
        Me.Frame5.Controls.Add(Me.lblRoomNo2)
        Me.Frame5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(336, 56)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(353, 217)
        Me.Frame5.TabIndex = 31
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Room/Rate Information"
        '
        'lstRate
        '
        Me.lstRate.Location = New System.Drawing.Point(120, 72)
        Me.lstRate.Name = "lstRate"
        Me.lstRate.OcxState = CType(resources.GetObject("lstRate.OcxState"), System.Windows.Forms.AxHost.State)
        Me.lstRate.Size = New System.Drawing.Size(225, 137)
        Me.lstRate.TabIndex = 32
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(105, 17)
        Me.Label7.TabIndex = 50
        Me.Label7.Text = "Guest ID  :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblGuest
        '
        Me.lblGuest.BackColor = System.Drawing.SystemColors.Control
        Me.lblGuest.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGuest.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGuest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGuest.Location = New System.Drawing.Point(120, 24)
        Me.lblGuest.Name = "lblGuest"
        Me.lblGuest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGuest.Size = New System.Drawing.Size(105, 17)
        Me.lblGuest.TabIndex = 49
        Me.lblGuest.Text = "Room Type  :"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.SystemColors.Control
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(8, 48)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(105, 17)
        Me.Label36.TabIndex = 35
        Me.Label36.Text = "Room Number  :"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.SystemColors.Control
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(8, 72)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(105, 17)
        Me.Label38.TabIndex = 34
        Me.Label38.Text = "Rate(s) Applied  :"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRoomNo2
        '
        Me.lblRoomNo2.BackColor = System.Drawing.SystemColors.Control
        Me.lblRoomNo2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRoomNo2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRoomNo2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRoomNo2.Location = New System.Drawing.Point(120, 48)
        Me.lblRoomNo2.Name = "lblRoomNo2"
        Me.lblRoomNo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRoomNo2.Size = New System.Drawing.Size(105, 17)
        Me.lblRoomNo2.TabIndex = 33
        Me.lblRoomNo2.Text = "Room Type  :"
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.Label6)
        Me.Frame6.Controls.Add(Me.lblTotalAmount)
        Me.Frame6.Controls.Add(Me.Label32)
        Me.Frame6.Controls.Add(Me.Label34)
        Me.Frame6.Controls.Add(Me.Label35)
        Me.Frame6.Controls.Add(Me.txtDep2)
        Me.Frame6.Controls.Add(Me.lblECharge)
        Me.Frame6.Controls.Add(Me.lblTotal)
        Me.Frame6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(8, 152)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(313, 121)
        Me.Frame6.TabIndex = 24
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Payment Information"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(24, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(97, 17)
        Me.Label6.TabIndex = 48
        Me.Label6.Text = "Total Amount:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.BackColor = System.Drawing.SystemColors.Control
        Me.lblTotalAmount.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotalAmount.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAmount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotalAmount.Location = New System.Drawing.Point(128, 96)
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotalAmount.Size = New System.Drawing.Size(97, 17)
        Me.lblTotalAmount.TabIndex = 47
        Me.lblTotalAmount.Text = "Avg night  :"
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.SystemColors.Control
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(24, 24)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(97, 17)
        Me.Label32.TabIndex = 30
        Me.Label32.Text = "Deposit  :"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.SystemColors.Control
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(24, 72)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(97, 17)
        Me.Label34.TabIndex = 29
        Me.Label34.Text = "Extra Charges:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.SystemColors.Control
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(8, 48)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(113, 17)
        Me.Label35.TabIndex = 28
        Me.Label35.Text = "Accommodation :"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDep2
        '
        Me.txtDep2.BackColor = System.Drawing.SystemColors.Control
        Me.txtDep2.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtDep2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDep2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDep2.Location = New System.Drawing.Point(128, 24)
        Me.txtDep2.Name = "txtDep2"
        Me.txtDep2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDep2.Size = New System.Drawing.Size(97, 17)
        Me.txtDep2.TabIndex = 27
        Me.txtDep2.Text = "Deposit  :"
        '
        'lblECharge
        '
        Me.lblECharge.BackColor = System.Drawing.SystemColors.Control
        Me.lblECharge.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblECharge.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblECharge.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblECharge.Location = New System.Drawing.Point(128, 72)
        Me.lblECharge.Name = "lblECharge"
        Me.lblECharge.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblECharge.Size = New System.Drawing.Size(97, 17)
        Me.lblECharge.TabIndex = 26
        Me.lblECharge.Text = "Avg night  :"
        '
        'lblTotal
        '
        Me.lblTotal.BackColor = System.Drawing.SystemColors.Control
        Me.lblTotal.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotal.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotal.Location = New System.Drawing.Point(128, 48)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotal.Size = New System.Drawing.Size(97, 17)
        Me.lblTotal.TabIndex = 25
        Me.lblTotal.Text = "Total  :"
        '
        'Label233
        '
        Me.Label233.BackColor = System.Drawing.SystemColors.Control
        Me.Label233.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label233.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label233.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label233.Location = New System.Drawing.Point(8, 16)
        Me.Label233.Name = "Label233"
        Me.Label233.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label233.Size = New System.Drawing.Size(673, 41)
        Me.Label233.TabIndex = 43
        Me.Label233.Text = "The following simulates the posting cycle for the current rate for the entire sta" & _
    "y. This amount should be collected from the guest if paying at checkin."
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me._frmTab_1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(697, 284)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "Daily Information"
        '
        '_frmTab_1
        '
        Me._frmTab_1.BackColor = System.Drawing.SystemColors.Control
        Me._frmTab_1.Controls.Add(Me.lstDaily)
        Me._frmTab_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmTab_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmTab.SetIndex(Me._frmTab_1, CType(1, Short))
        Me._frmTab_1.Location = New System.Drawing.Point(2, 0)
        Me._frmTab_1.Name = "_frmTab_1"
        Me._frmTab_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._frmTab_1.Size = New System.Drawing.Size(697, 281)
        Me._frmTab_1.TabIndex = 44
        Me._frmTab_1.TabStop = False
        '
        'lstDaily
        '
        Me.lstDaily.Location = New System.Drawing.Point(8, 16)
        Me.lstDaily.Name = "lstDaily"
        Me.lstDaily.OcxState = CType(resources.GetObject("lstDaily.OcxState"), System.Windows.Forms.AxHost.State)
        Me.lstDaily.Size = New System.Drawing.Size(681, 249)
        Me.lstDaily.TabIndex = 45
        '
        'cmdSplitCheckOut
        '
        Me.cmdSplitCheckOut.BackColor = System.Drawing.Color.White
        Me.cmdSplitCheckOut.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSplitCheckOut.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSplitCheckOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSplitCheckOut.Location = New System.Drawing.Point(16, 327)
        Me.cmdSplitCheckOut.Name = "cmdSplitCheckOut"
        Me.cmdSplitCheckOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSplitCheckOut.Size = New System.Drawing.Size(172, 66)
        Me.cmdSplitCheckOut.TabIndex = 56
        Me.cmdSplitCheckOut.Text = "&Split Payment wrt Accommodation && other charges"
        Me.cmdSplitCheckOut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdSplitCheckOut.UseVisualStyleBackColor = False
        '
        'Command2
        '
        Me.Command2.BackColor = System.Drawing.Color.White
        Me.Command2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2.Location = New System.Drawing.Point(624, 336)
        Me.Command2.Name = "Command2"
        Me.Command2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2.Size = New System.Drawing.Size(81, 57)
        Me.Command2.TabIndex = 54
        Me.Command2.Text = "&Detailed View"
        Me.Command2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Command2.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.Color.White
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(536, 336)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(81, 57)
        Me.Command1.TabIndex = 53
        Me.Command1.Text = "&Preview"
        Me.Command1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Command1.UseVisualStyleBackColor = False
        '
        'cmdSummUpdate
        '
        Me.cmdSummUpdate.BackColor = System.Drawing.Color.White
        Me.cmdSummUpdate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSummUpdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSummUpdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSummUpdate.Location = New System.Drawing.Point(440, 336)
        Me.cmdSummUpdate.Name = "cmdSummUpdate"
        Me.cmdSummUpdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSummUpdate.Size = New System.Drawing.Size(81, 57)
        Me.cmdSummUpdate.TabIndex = 52
        Me.cmdSummUpdate.Text = "&Exit"
        Me.cmdSummUpdate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdSummUpdate.UseVisualStyleBackColor = False
        '
        'cmdSummCancel
        '
        Me.cmdSummCancel.BackColor = System.Drawing.Color.White
        Me.cmdSummCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSummCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSummCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSummCancel.Location = New System.Drawing.Point(352, 336)
        Me.cmdSummCancel.Name = "cmdSummCancel"
        Me.cmdSummCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSummCancel.Size = New System.Drawing.Size(81, 57)
        Me.cmdSummCancel.TabIndex = 51
        Me.cmdSummCancel.Text = "&Undo"
        Me.cmdSummCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdSummCancel.UseVisualStyleBackColor = False
        '
        'Command2_OLD
        '
        Me.Command2_OLD.BackColor = System.Drawing.SystemColors.Control
        Me.Command2_OLD.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command2_OLD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command2_OLD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command2_OLD.Location = New System.Drawing.Point(392, 616)
        Me.Command2_OLD.Name = "Command2_OLD"
        Me.Command2_OLD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command2_OLD.Size = New System.Drawing.Size(129, 25)
        Me.Command2_OLD.TabIndex = 21
        Me.Command2_OLD.Text = "Detailed View"
        Me.Command2_OLD.UseVisualStyleBackColor = False
        '
        'Command1_OLD
        '
        Me.Command1_OLD.BackColor = System.Drawing.SystemColors.Control
        Me.Command1_OLD.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1_OLD.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1_OLD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1_OLD.Location = New System.Drawing.Point(528, 616)
        Me.Command1_OLD.Name = "Command1_OLD"
        Me.Command1_OLD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1_OLD.Size = New System.Drawing.Size(129, 25)
        Me.Command1_OLD.TabIndex = 17
        Me.Command1_OLD.Text = "Preview"
        Me.Command1_OLD.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.cmbsearch)
        Me.Frame2.Controls.Add(Me.Combo1)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(16, 424)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(313, 89)
        Me.Frame2.TabIndex = 10
        Me.Frame2.TabStop = False
        '
        'cmbsearch
        '
        Me.cmbsearch.BackColor = System.Drawing.Color.White
        Me.cmbsearch.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbsearch.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbsearch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbsearch.Items.AddRange(New Object() {"Guest ID", "Room No.", "Room Trans. No."})
        Me.cmbsearch.Location = New System.Drawing.Point(104, 24)
        Me.cmbsearch.Name = "cmbsearch"
        Me.cmbsearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbsearch.Size = New System.Drawing.Size(177, 22)
        Me.cmbsearch.TabIndex = 12
        '
        'Combo1
        '
        Me.Combo1.BackColor = System.Drawing.Color.White
        Me.Combo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.Location = New System.Drawing.Point(104, 48)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo1.Size = New System.Drawing.Size(177, 22)
        Me.Combo1.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(32, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(81, 17)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Search for"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(32, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(81, 17)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Search by"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.lvtran)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(16, 516)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(641, 97)
        Me.Frame1.TabIndex = 7
        Me.Frame1.TabStop = False
        '
        'lvtran
        '
        Me.lvtran.Location = New System.Drawing.Point(8, 16)
        Me.lvtran.Name = "lvtran"
        Me.lvtran.OcxState = CType(resources.GetObject("lvtran.OcxState"), System.Windows.Forms.AxHost.State)
        Me.lvtran.Size = New System.Drawing.Size(625, 73)
        Me.lvtran.TabIndex = 8
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Location = New System.Drawing.Point(344, 616)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(81, 49)
        Me.Image1.TabIndex = 58
        Me.Image1.TabStop = False
        Me.Image1.Visible = False
        '
        'lbldep
        '
        Me.lbldep.BackColor = System.Drawing.SystemColors.Control
        Me.lbldep.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbldep.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldep.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbldep.Location = New System.Drawing.Point(576, 704)
        Me.lbldep.Name = "lbldep"
        Me.lbldep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbldep.Size = New System.Drawing.Size(73, 25)
        Me.lbldep.TabIndex = 20
        Me.lbldep.Text = "deposit"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(472, 704)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(73, 25)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "charge"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(288, 696)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(113, 25)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "amount"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(560, 672)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(97, 17)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "transcode"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblORNo
        '
        Me.lblORNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblORNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblORNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblORNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblORNo.ForeColor = System.Drawing.Color.Black
        Me.lblORNo.Location = New System.Drawing.Point(248, 672)
        Me.lblORNo.Name = "lblORNo"
        Me.lblORNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblORNo.Size = New System.Drawing.Size(97, 17)
        Me.lblORNo.TabIndex = 6
        Me.lblORNo.Text = "lblORNo"
        Me.lblORNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TotalPayable
        '
        Me.TotalPayable.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TotalPayable.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TotalPayable.Cursor = System.Windows.Forms.Cursors.Default
        Me.TotalPayable.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalPayable.ForeColor = System.Drawing.Color.Black
        Me.TotalPayable.Location = New System.Drawing.Point(456, 672)
        Me.TotalPayable.Name = "TotalPayable"
        Me.TotalPayable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TotalPayable.Size = New System.Drawing.Size(97, 17)
        Me.TotalPayable.TabIndex = 5
        Me.TotalPayable.Text = "TotalPayable"
        Me.TotalPayable.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CheckoutDate
        '
        Me.CheckoutDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CheckoutDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CheckoutDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckoutDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckoutDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckoutDate.Location = New System.Drawing.Point(560, 648)
        Me.CheckoutDate.Name = "CheckoutDate"
        Me.CheckoutDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckoutDate.Size = New System.Drawing.Size(97, 17)
        Me.CheckoutDate.TabIndex = 4
        Me.CheckoutDate.Text = "CheckoutDate"
        Me.CheckoutDate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CheckinDate
        '
        Me.CheckinDate.BackColor = System.Drawing.Color.Green
        Me.CheckinDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CheckinDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckinDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckinDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckinDate.Location = New System.Drawing.Point(456, 648)
        Me.CheckinDate.Name = "CheckinDate"
        Me.CheckinDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckinDate.Size = New System.Drawing.Size(97, 17)
        Me.CheckinDate.TabIndex = 3
        Me.CheckinDate.Text = "CheckinDate"
        Me.CheckinDate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'RoomNo
        '
        Me.RoomNo.BackColor = System.Drawing.Color.Yellow
        Me.RoomNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.RoomNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.RoomNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RoomNo.ForeColor = System.Drawing.Color.Black
        Me.RoomNo.Location = New System.Drawing.Point(352, 672)
        Me.RoomNo.Name = "RoomNo"
        Me.RoomNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RoomNo.Size = New System.Drawing.Size(97, 17)
        Me.RoomNo.TabIndex = 2
        Me.RoomNo.Text = "RoomNo"
        Me.RoomNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GuestNo
        '
        Me.GuestNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GuestNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.GuestNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.GuestNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GuestNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GuestNo.Location = New System.Drawing.Point(352, 648)
        Me.GuestNo.Name = "GuestNo"
        Me.GuestNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GuestNo.Size = New System.Drawing.Size(97, 17)
        Me.GuestNo.TabIndex = 1
        Me.GuestNo.Text = "GuestNo"
        Me.GuestNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'RTNo
        '
        Me.RTNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RTNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.RTNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.RTNo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RTNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RTNo.Location = New System.Drawing.Point(248, 648)
        Me.RTNo.Name = "RTNo"
        Me.RTNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RTNo.Size = New System.Drawing.Size(97, 17)
        Me.RTNo.TabIndex = 0
        Me.RTNo.Text = "RTNo"
        Me.RTNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmCheckout
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(727, 616)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.frmSumm)
        Me.Controls.Add(Me.Command2_OLD)
        Me.Controls.Add(Me.Command1_OLD)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Image1)
        Me.Controls.Add(Me.lbldep)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblORNo)
        Me.Controls.Add(Me.TotalPayable)
        Me.Controls.Add(Me.CheckoutDate)
        Me.Controls.Add(Me.CheckinDate)
        Me.Controls.Add(Me.RoomNo)
        Me.Controls.Add(Me.GuestNo)
        Me.Controls.Add(Me.RTNo)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCheckout"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Checkout"
        Me.frmSumm.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me._frmTab_0.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        CType(Me.lstRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame6.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me._frmTab_1.ResumeLayout(False)
        CType(Me.lstDaily, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        CType(Me.lvtran, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.frmTab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
	
End Class
