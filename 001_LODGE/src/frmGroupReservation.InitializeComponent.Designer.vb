Partial Class frmGroupReservation
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGroupReservation))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.framGuest = New System.Windows.Forms.GroupBox()
        Me.framSearchGuest = New System.Windows.Forms.GroupBox()
        Me.cmbsearch = New System.Windows.Forms.ComboBox()
        Me.txtsearch = New System.Windows.Forms.TextBox()
        Me.cmdback = New System.Windows.Forms.Button()
        Me.chkE = New System.Windows.Forms.CheckBox()
        Me.cmdSearch = New System.Windows.Forms.Button()
        Me.l = New AxMSComctlLib.AxListView()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Combo3 = New System.Windows.Forms.ComboBox()
        Me.txtFaxNo = New System.Windows.Forms.TextBox()
        Me.txtCellNo = New System.Windows.Forms.TextBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.txtCompany = New System.Windows.Forms.TextBox()
        Me.txtTelNo = New System.Windows.Forms.TextBox()
        Me.txtNationality = New System.Windows.Forms.TextBox()
        Me.txtAge = New System.Windows.Forms.TextBox()
        Me.Option1 = New System.Windows.Forms.RadioButton()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.txtMI = New System.Windows.Forms.TextBox()
        Me.txtFN = New System.Windows.Forms.TextBox()
        Me.txtLN = New System.Windows.Forms.TextBox()
        Me.Command4 = New System.Windows.Forms.Button()
        Me.Combo2 = New System.Windows.Forms.ComboBox()
        Me.txtSex = New System.Windows.Forms.TextBox()
        Me.Option2 = New System.Windows.Forms.RadioButton()
        Me.cmbNational = New System.Windows.Forms.ComboBox()
        Me.cmbSex = New System.Windows.Forms.ComboBox()
        Me.cmdGBack = New System.Windows.Forms.Button()
        Me.cmdGSave = New System.Windows.Forms.Button()
        Me.txtTaxNo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblCharges = New System.Windows.Forms.Label()
        Me.lblOCDate = New System.Windows.Forms.Label()
        Me.lblGC = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label23T = New System.Windows.Forms.Label()
        Me.Shape1 = New System.Windows.Forms.Label()
        Me.framRoomAllocation = New System.Windows.Forms.GroupBox()
        Me.cmdPreviousRes = New System.Windows.Forms.Button()
        Me.cmdNextReserve = New System.Windows.Forms.Button()
        Me.cmdRateSelect = New System.Windows.Forms.Button()
        Me.cmdSelectGuestInvoice = New System.Windows.Forms.Button()
        Me.lblGuestInvoiceToName = New System.Windows.Forms.TextBox()
        Me.cmdOutDate = New System.Windows.Forms.Button()
        Me.txtGroupCheckOutDate = New System.Windows.Forms.TextBox()
        Me.cmdResDate = New System.Windows.Forms.Button()
        Me.cmdSelectGroupGuest = New System.Windows.Forms.Button()
        Me.txtGrpGuestName = New System.Windows.Forms.TextBox()
        Me.txtGrGuestID = New System.Windows.Forms.TextBox()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.cmdBackToMain = New System.Windows.Forms.Button()
        Me.lvroom = New AxMSComctlLib.AxListView()
        Me.lblGuestNo = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lblReservationNo = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Line1 = New System.Windows.Forms.Label()
        Me.lblRoomNo = New System.Windows.Forms.Label()
        Me.lblRoomRate = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.lblGuestCodeInv = New System.Windows.Forms.Label()
        Me.lblRoomNoCat = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblGrpNights = New System.Windows.Forms.Label()
        Me.lblGrpCheckInDate = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Shape2 = New System.Windows.Forms.Label()
        Me.framGroupReservation = New System.Windows.Forms.GroupBox()
        Me.cmdBM = New System.Windows.Forms.Button()
        Me.cmd_Next = New System.Windows.Forms.Button()
        Me.txtnoOfGuest = New System.Windows.Forms.TextBox()
        Me.cmdRes = New System.Windows.Forms.Button()
        Me.txtNoOfNonSharing = New System.Windows.Forms.TextBox()
        Me.txtNoofSharing = New System.Windows.Forms.TextBox()
        Me.txtEndDate = New System.Windows.Forms.TextBox()
        Me.cmdOut = New System.Windows.Forms.Button()
        Me.txtGuestID = New System.Windows.Forms.TextBox()
        Me.txtGuestName = New System.Windows.Forms.TextBox()
        Me.cmdSelectGuest = New System.Windows.Forms.Button()
        Me.uNoOfSharing = New System.Windows.Forms.Label()
        Me.upNonSharing = New System.Windows.Forms.Label()
        Me.uNoOfGuests = New System.Windows.Forms.Label()
        Me.lblGroupNoOfGuests = New System.Windows.Forms.Label()
        Me.lblGroupNonSharing = New System.Windows.Forms.Label()
        Me.lblGroupSharing = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me._lblGroupCheckInDate_0 = New System.Windows.Forms.Label()
        Me.datelbl = New System.Windows.Forms.Label()
        Me.lblNights = New System.Windows.Forms.Label()
        Me.lblGroupCheckOutDate = New System.Windows.Forms.Label()
        Me.lblGroupGuestID = New System.Windows.Forms.Label()
        Me.Shape3 = New System.Windows.Forms.Label()
        Me.lblGroupCheckInDate = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.MonthView4 = New AxMSComCtl2.AxMonthView()
        Me.MonthView3 = New AxMSComCtl2.AxMonthView()
        Me.MonthView2 = New AxMSComCtl2.AxMonthView()
        Me.MonthView1 = New AxMSComCtl2.AxMonthView()
        Me.framGuest.SuspendLayout()
        Me.framSearchGuest.SuspendLayout()
        CType(Me.l, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.framRoomAllocation.SuspendLayout()
        CType(Me.lvroom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.framGroupReservation.SuspendLayout()
        CType(Me.lblGroupCheckInDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MonthView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MonthView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MonthView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MonthView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'framGuest
        '
        Me.framGuest.BackColor = System.Drawing.SystemColors.Control
        Me.framGuest.Controls.Add(Me.framSearchGuest)
        Me.framGuest.Controls.Add(Me.Combo3)
        Me.framGuest.Controls.Add(Me.txtFaxNo)
        Me.framGuest.Controls.Add(Me.txtCellNo)
        Me.framGuest.Controls.Add(Me.txtEmail)
        Me.framGuest.Controls.Add(Me.txtCompany)
        Me.framGuest.Controls.Add(Me.txtTelNo)
        Me.framGuest.Controls.Add(Me.txtNationality)
        Me.framGuest.Controls.Add(Me.txtAge)
        Me.framGuest.Controls.Add(Me.Option1)
        Me.framGuest.Controls.Add(Me.txtAddress)
        Me.framGuest.Controls.Add(Me.txtMI)
        Me.framGuest.Controls.Add(Me.txtFN)
        Me.framGuest.Controls.Add(Me.txtLN)
        Me.framGuest.Controls.Add(Me.Command4)
        Me.framGuest.Controls.Add(Me.Combo2)
        Me.framGuest.Controls.Add(Me.txtSex)
        Me.framGuest.Controls.Add(Me.Option2)
        Me.framGuest.Controls.Add(Me.cmbNational)
        Me.framGuest.Controls.Add(Me.cmbSex)
        Me.framGuest.Controls.Add(Me.cmdGBack)
        Me.framGuest.Controls.Add(Me.cmdGSave)
        Me.framGuest.Controls.Add(Me.txtTaxNo)
        Me.framGuest.Controls.Add(Me.Label2)
        Me.framGuest.Controls.Add(Me.Label28)
        Me.framGuest.Controls.Add(Me.Label16)
        Me.framGuest.Controls.Add(Me.Label1)
        Me.framGuest.Controls.Add(Me.Label27)
        Me.framGuest.Controls.Add(Me.Label26)
        Me.framGuest.Controls.Add(Me.Label22)
        Me.framGuest.Controls.Add(Me.lblCharges)
        Me.framGuest.Controls.Add(Me.lblOCDate)
        Me.framGuest.Controls.Add(Me.lblGC)
        Me.framGuest.Controls.Add(Me.Label11)
        Me.framGuest.Controls.Add(Me.Label10)
        Me.framGuest.Controls.Add(Me.Label8)
        Me.framGuest.Controls.Add(Me.Label7)
        Me.framGuest.Controls.Add(Me.Label6)
        Me.framGuest.Controls.Add(Me.Label4)
        Me.framGuest.Controls.Add(Me.Label12)
        Me.framGuest.Controls.Add(Me.Label14)
        Me.framGuest.Controls.Add(Me.Label18)
        Me.framGuest.Controls.Add(Me.Label23T)
        Me.framGuest.Controls.Add(Me.Shape1)
        Me.framGuest.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.framGuest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.framGuest.Location = New System.Drawing.Point(8, 8)
        Me.framGuest.Name = "framGuest"
        Me.framGuest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.framGuest.Size = New System.Drawing.Size(737, 433)
        Me.framGuest.TabIndex = 24
        Me.framGuest.TabStop = False
        Me.framGuest.Visible = False
        '
        'framSearchGuest
        '
        Me.framSearchGuest.BackColor = System.Drawing.SystemColors.Control
        Me.framSearchGuest.Controls.Add(Me.cmbsearch)
        Me.framSearchGuest.Controls.Add(Me.txtsearch)
        Me.framSearchGuest.Controls.Add(Me.cmdback)
        Me.framSearchGuest.Controls.Add(Me.chkE)
        Me.framSearchGuest.Controls.Add(Me.cmdSearch)
        Me.framSearchGuest.Controls.Add(Me.l)
        Me.framSearchGuest.Controls.Add(Me.Label24)
        Me.framSearchGuest.Controls.Add(Me.Label25)
        Me.framSearchGuest.Controls.Add(Me.Label29)
        Me.framSearchGuest.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.framSearchGuest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.framSearchGuest.Location = New System.Drawing.Point(16, 40)
        Me.framSearchGuest.Name = "framSearchGuest"
        Me.framSearchGuest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.framSearchGuest.Size = New System.Drawing.Size(705, 377)
        Me.framSearchGuest.TabIndex = 25
        Me.framSearchGuest.TabStop = False
        Me.framSearchGuest.Visible = False
        '
        'cmbsearch
        '
        Me.cmbsearch.BackColor = System.Drawing.SystemColors.Window
        Me.cmbsearch.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbsearch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbsearch.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbsearch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbsearch.Items.AddRange(New Object() {"Guest ID", "Last Name", "First Name", "MI", "Address", "Age", "Sex", "Nationality", "Tel No.", "Company"})
        Me.cmbsearch.Location = New System.Drawing.Point(64, 24)
        Me.cmbsearch.Name = "cmbsearch"
        Me.cmbsearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbsearch.Size = New System.Drawing.Size(97, 22)
        Me.cmbsearch.TabIndex = 30
        '
        'txtsearch
        '
        Me.txtsearch.AcceptsReturn = True
        Me.txtsearch.BackColor = System.Drawing.SystemColors.Window
        Me.txtsearch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtsearch.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtsearch.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtsearch.Location = New System.Drawing.Point(224, 24)
        Me.txtsearch.MaxLength = 0
        Me.txtsearch.Name = "txtsearch"
        Me.txtsearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtsearch.Size = New System.Drawing.Size(161, 20)
        Me.txtsearch.TabIndex = 29
        Me.txtsearch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdback
        '
        Me.cmdback.BackColor = System.Drawing.SystemColors.Control
        Me.cmdback.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdback.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdback.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdback.Location = New System.Drawing.Point(608, 24)
        Me.cmdback.Name = "cmdback"
        Me.cmdback.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdback.Size = New System.Drawing.Size(81, 21)
        Me.cmdback.TabIndex = 28
        Me.cmdback.Text = "Back"
        Me.cmdback.UseVisualStyleBackColor = False
        '
        'chkE
        '
        Me.chkE.BackColor = System.Drawing.SystemColors.Control
        Me.chkE.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkE.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkE.Location = New System.Drawing.Point(432, 26)
        Me.chkE.Name = "chkE"
        Me.chkE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkE.Size = New System.Drawing.Size(81, 17)
        Me.chkE.TabIndex = 27
        Me.chkE.Text = "Exact Match"
        Me.chkE.UseVisualStyleBackColor = False
        '
        'cmdSearch
        '
        Me.cmdSearch.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSearch.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSearch.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSearch.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSearch.Location = New System.Drawing.Point(528, 24)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSearch.Size = New System.Drawing.Size(73, 21)
        Me.cmdSearch.TabIndex = 26
        Me.cmdSearch.Text = "Search"
        Me.cmdSearch.UseVisualStyleBackColor = False
        '
        'l
        '
        Me.l.Location = New System.Drawing.Point(8, 56)
        Me.l.Name = "l"
        Me.l.OcxState = CType(resources.GetObject("l.OcxState"), System.Windows.Forms.AxHost.State)
        Me.l.Size = New System.Drawing.Size(689, 313)
        Me.l.TabIndex = 31
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(8, 26)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(65, 17)
        Me.Label24.TabIndex = 34
        Me.Label24.Text = "Search by"
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(168, 26)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(65, 17)
        Me.Label25.TabIndex = 33
        Me.Label25.Text = "Search for"
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(392, 25)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(41, 17)
        Me.Label29.TabIndex = 32
        Me.Label29.Text = "Criteria"
        '
        'Combo3
        '
        Me.Combo3.BackColor = System.Drawing.Color.White
        Me.Combo3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo3.Location = New System.Drawing.Point(400, 112)
        Me.Combo3.Name = "Combo3"
        Me.Combo3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo3.Size = New System.Drawing.Size(297, 23)
        Me.Combo3.TabIndex = 56
        Me.Combo3.Tag = "nationality"
        '
        'txtFaxNo
        '
        Me.txtFaxNo.AcceptsReturn = True
        Me.txtFaxNo.BackColor = System.Drawing.Color.White
        Me.txtFaxNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFaxNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFaxNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFaxNo.Location = New System.Drawing.Point(136, 208)
        Me.txtFaxNo.MaxLength = 20
        Me.txtFaxNo.Name = "txtFaxNo"
        Me.txtFaxNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFaxNo.Size = New System.Drawing.Size(185, 21)
        Me.txtFaxNo.TabIndex = 55
        Me.txtFaxNo.Tag = "fax_no"
        Me.txtFaxNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCellNo
        '
        Me.txtCellNo.AcceptsReturn = True
        Me.txtCellNo.BackColor = System.Drawing.Color.White
        Me.txtCellNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCellNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCellNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCellNo.Location = New System.Drawing.Point(136, 176)
        Me.txtCellNo.MaxLength = 20
        Me.txtCellNo.Name = "txtCellNo"
        Me.txtCellNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCellNo.Size = New System.Drawing.Size(185, 21)
        Me.txtCellNo.TabIndex = 54
        Me.txtCellNo.Tag = "cell_no"
        Me.txtCellNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtEmail
        '
        Me.txtEmail.AcceptsReturn = True
        Me.txtEmail.BackColor = System.Drawing.Color.White
        Me.txtEmail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEmail.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEmail.Location = New System.Drawing.Point(408, 176)
        Me.txtEmail.MaxLength = 0
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEmail.Size = New System.Drawing.Size(289, 21)
        Me.txtEmail.TabIndex = 53
        Me.txtEmail.Tag = "email"
        Me.txtEmail.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCompany
        '
        Me.txtCompany.AcceptsReturn = True
        Me.txtCompany.BackColor = System.Drawing.Color.White
        Me.txtCompany.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCompany.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompany.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCompany.Location = New System.Drawing.Point(408, 208)
        Me.txtCompany.MaxLength = 0
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCompany.Size = New System.Drawing.Size(289, 21)
        Me.txtCompany.TabIndex = 52
        Me.txtCompany.Tag = "company"
        Me.txtCompany.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTelNo
        '
        Me.txtTelNo.AcceptsReturn = True
        Me.txtTelNo.BackColor = System.Drawing.Color.White
        Me.txtTelNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTelNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTelNo.Location = New System.Drawing.Point(512, 144)
        Me.txtTelNo.MaxLength = 20
        Me.txtTelNo.Name = "txtTelNo"
        Me.txtTelNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTelNo.Size = New System.Drawing.Size(185, 21)
        Me.txtTelNo.TabIndex = 51
        Me.txtTelNo.Tag = "tel_no"
        Me.txtTelNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNationality
        '
        Me.txtNationality.AcceptsReturn = True
        Me.txtNationality.BackColor = System.Drawing.Color.White
        Me.txtNationality.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNationality.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNationality.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNationality.Location = New System.Drawing.Point(400, 112)
        Me.txtNationality.MaxLength = 0
        Me.txtNationality.Name = "txtNationality"
        Me.txtNationality.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNationality.Size = New System.Drawing.Size(297, 21)
        Me.txtNationality.TabIndex = 50
        Me.txtNationality.Tag = "nationality"
        Me.txtNationality.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAge
        '
        Me.txtAge.AcceptsReturn = True
        Me.txtAge.BackColor = System.Drawing.Color.White
        Me.txtAge.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAge.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAge.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAge.Location = New System.Drawing.Point(136, 112)
        Me.txtAge.MaxLength = 3
        Me.txtAge.Name = "txtAge"
        Me.txtAge.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAge.Size = New System.Drawing.Size(41, 21)
        Me.txtAge.TabIndex = 49
        Me.txtAge.Tag = "age"
        Me.txtAge.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Option1
        '
        Me.Option1.BackColor = System.Drawing.SystemColors.Control
        Me.Option1.Checked = True
        Me.Option1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option1.Location = New System.Drawing.Point(64, 24)
        Me.Option1.Name = "Option1"
        Me.Option1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option1.Size = New System.Drawing.Size(49, 14)
        Me.Option1.TabIndex = 48
        Me.Option1.TabStop = True
        Me.Option1.Text = "New"
        Me.Option1.UseVisualStyleBackColor = False
        '
        'txtAddress
        '
        Me.txtAddress.AcceptsReturn = True
        Me.txtAddress.BackColor = System.Drawing.Color.White
        Me.txtAddress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAddress.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAddress.Location = New System.Drawing.Point(136, 144)
        Me.txtAddress.MaxLength = 0
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAddress.Size = New System.Drawing.Size(321, 21)
        Me.txtAddress.TabIndex = 47
        Me.txtAddress.Tag = "address"
        Me.txtAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMI
        '
        Me.txtMI.AcceptsReturn = True
        Me.txtMI.BackColor = System.Drawing.Color.White
        Me.txtMI.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMI.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMI.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMI.Location = New System.Drawing.Point(656, 80)
        Me.txtMI.MaxLength = 1
        Me.txtMI.Name = "txtMI"
        Me.txtMI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMI.Size = New System.Drawing.Size(41, 21)
        Me.txtMI.TabIndex = 46
        Me.txtMI.Tag = "mi"
        Me.txtMI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtFN
        '
        Me.txtFN.AcceptsReturn = True
        Me.txtFN.BackColor = System.Drawing.Color.White
        Me.txtFN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFN.Location = New System.Drawing.Point(488, 80)
        Me.txtFN.MaxLength = 0
        Me.txtFN.Name = "txtFN"
        Me.txtFN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFN.Size = New System.Drawing.Size(137, 21)
        Me.txtFN.TabIndex = 45
        Me.txtFN.Tag = "first_name"
        Me.txtFN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLN
        '
        Me.txtLN.AcceptsReturn = True
        Me.txtLN.BackColor = System.Drawing.Color.White
        Me.txtLN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLN.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLN.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLN.Location = New System.Drawing.Point(296, 80)
        Me.txtLN.MaxLength = 0
        Me.txtLN.Name = "txtLN"
        Me.txtLN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLN.Size = New System.Drawing.Size(113, 21)
        Me.txtLN.TabIndex = 44
        Me.txtLN.Tag = "last_name"
        Me.txtLN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Command4
        '
        Me.Command4.BackColor = System.Drawing.SystemColors.Control
        Me.Command4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command4.Location = New System.Drawing.Point(576, 352)
        Me.Command4.Name = "Command4"
        Me.Command4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command4.Size = New System.Drawing.Size(121, 21)
        Me.Command4.TabIndex = 43
        Me.Command4.Text = "Choose Guest"
        Me.Command4.UseVisualStyleBackColor = False
        Me.Command4.Visible = False
        '
        'Combo2
        '
        Me.Combo2.BackColor = System.Drawing.Color.White
        Me.Combo2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Combo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo2.Items.AddRange(New Object() {"Male", "Female"})
        Me.Combo2.Location = New System.Drawing.Point(216, 112)
        Me.Combo2.Name = "Combo2"
        Me.Combo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Combo2.Size = New System.Drawing.Size(105, 23)
        Me.Combo2.TabIndex = 42
        Me.Combo2.Tag = "sex"
        Me.Combo2.Visible = False
        '
        'txtSex
        '
        Me.txtSex.AcceptsReturn = True
        Me.txtSex.BackColor = System.Drawing.Color.White
        Me.txtSex.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSex.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSex.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSex.Location = New System.Drawing.Point(216, 112)
        Me.txtSex.MaxLength = 10
        Me.txtSex.Name = "txtSex"
        Me.txtSex.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSex.Size = New System.Drawing.Size(105, 21)
        Me.txtSex.TabIndex = 41
        Me.txtSex.Tag = "sex"
        Me.txtSex.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Option2
        '
        Me.Option2.BackColor = System.Drawing.SystemColors.Control
        Me.Option2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Option2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Option2.Location = New System.Drawing.Point(120, 24)
        Me.Option2.Name = "Option2"
        Me.Option2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Option2.Size = New System.Drawing.Size(41, 14)
        Me.Option2.TabIndex = 40
        Me.Option2.TabStop = True
        Me.Option2.Text = "Old"
        Me.Option2.UseVisualStyleBackColor = False
        '
        'cmbNational
        '
        Me.cmbNational.BackColor = System.Drawing.Color.White
        Me.cmbNational.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbNational.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNational.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbNational.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbNational.Location = New System.Drawing.Point(400, 112)
        Me.cmbNational.Name = "cmbNational"
        Me.cmbNational.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbNational.Size = New System.Drawing.Size(297, 23)
        Me.cmbNational.TabIndex = 39
        Me.cmbNational.Tag = "nationality"
        '
        'cmbSex
        '
        Me.cmbSex.BackColor = System.Drawing.Color.White
        Me.cmbSex.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbSex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSex.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSex.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbSex.Items.AddRange(New Object() {"Male", "Female"})
        Me.cmbSex.Location = New System.Drawing.Point(216, 112)
        Me.cmbSex.Name = "cmbSex"
        Me.cmbSex.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbSex.Size = New System.Drawing.Size(105, 23)
        Me.cmbSex.TabIndex = 38
        Me.cmbSex.Tag = "sex"
        Me.cmbSex.Visible = False
        '
        'cmdGBack
        '
        Me.cmdGBack.BackColor = System.Drawing.Color.White
        Me.cmdGBack.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGBack.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGBack.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGBack.Image = CType(resources.GetObject("cmdGBack.Image"), System.Drawing.Image)
        Me.cmdGBack.Location = New System.Drawing.Point(528, 256)
        Me.cmdGBack.Name = "cmdGBack"
        Me.cmdGBack.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGBack.Size = New System.Drawing.Size(81, 57)
        Me.cmdGBack.TabIndex = 37
        Me.cmdGBack.Text = "&Back"
        Me.cmdGBack.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdGBack.UseVisualStyleBackColor = False
        '
        'cmdGSave
        '
        Me.cmdGSave.BackColor = System.Drawing.Color.White
        Me.cmdGSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGSave.Image = CType(resources.GetObject("cmdGSave.Image"), System.Drawing.Image)
        Me.cmdGSave.Location = New System.Drawing.Point(616, 256)
        Me.cmdGSave.Name = "cmdGSave"
        Me.cmdGSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGSave.Size = New System.Drawing.Size(81, 57)
        Me.cmdGSave.TabIndex = 36
        Me.cmdGSave.Text = "&Exit"
        Me.cmdGSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdGSave.UseVisualStyleBackColor = False
        '
        'txtTaxNo
        '
        Me.txtTaxNo.AcceptsReturn = True
        Me.txtTaxNo.BackColor = System.Drawing.Color.White
        Me.txtTaxNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTaxNo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTaxNo.Location = New System.Drawing.Point(136, 240)
        Me.txtTaxNo.MaxLength = 20
        Me.txtTaxNo.Name = "txtTaxNo"
        Me.txtTaxNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTaxNo.Size = New System.Drawing.Size(185, 21)
        Me.txtTaxNo.TabIndex = 35
        Me.txtTaxNo.Tag = "tax_no"
        Me.txtTaxNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(16, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(41, 17)
        Me.Label2.TabIndex = 77
        Me.Label2.Text = "Guest"
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(336, 117)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(57, 17)
        Me.Label28.TabIndex = 76
        Me.Label28.Text = "Nationality"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(88, 208)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(41, 17)
        Me.Label16.TabIndex = 75
        Me.Label16.Text = "Fax No."
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(216, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(89, 17)
        Me.Label1.TabIndex = 74
        Me.Label1.Text = "Last Name"
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(464, 144)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(49, 17)
        Me.Label27.TabIndex = 73
        Me.Label27.Text = "Tel No."
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(56, 176)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(89, 17)
        Me.Label26.TabIndex = 72
        Me.Label26.Text = "Cell No."
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(336, 176)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(89, 17)
        Me.Label22.TabIndex = 71
        Me.Label22.Text = "E-mail:"
        '
        'lblCharges
        '
        Me.lblCharges.BackColor = System.Drawing.SystemColors.Control
        Me.lblCharges.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCharges.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCharges.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCharges.Location = New System.Drawing.Point(184, 208)
        Me.lblCharges.Name = "lblCharges"
        Me.lblCharges.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCharges.Size = New System.Drawing.Size(41, 17)
        Me.lblCharges.TabIndex = 70
        Me.lblCharges.Text = "0"
        '
        'lblOCDate
        '
        Me.lblOCDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblOCDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOCDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOCDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOCDate.Location = New System.Drawing.Point(320, 152)
        Me.lblOCDate.Name = "lblOCDate"
        Me.lblOCDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOCDate.Size = New System.Drawing.Size(73, 17)
        Me.lblOCDate.TabIndex = 69
        Me.lblOCDate.Text = "origdate"
        '
        'lblGC
        '
        Me.lblGC.BackColor = System.Drawing.Color.White
        Me.lblGC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGC.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGC.Location = New System.Drawing.Point(136, 80)
        Me.lblGC.Name = "lblGC"
        Me.lblGC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGC.Size = New System.Drawing.Size(73, 25)
        Me.lblGC.TabIndex = 68
        Me.lblGC.Text = "guestno"
        Me.lblGC.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(336, 208)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(89, 17)
        Me.Label11.TabIndex = 67
        Me.Label11.Text = "Company"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(56, 208)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(89, 17)
        Me.Label10.TabIndex = 66
        Me.Label10.Text = "Fax No."
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(184, 112)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(41, 17)
        Me.Label8.TabIndex = 65
        Me.Label8.Text = "Sex"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(56, 112)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(89, 17)
        Me.Label7.TabIndex = 64
        Me.Label7.Text = "Age"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(56, 144)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(89, 17)
        Me.Label6.TabIndex = 63
        Me.Label6.Text = "Address"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(632, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(73, 17)
        Me.Label4.TabIndex = 62
        Me.Label4.Text = "Init."
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(416, 84)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(89, 17)
        Me.Label12.TabIndex = 61
        Me.Label12.Text = "First Name"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(224, 84)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(89, 17)
        Me.Label14.TabIndex = 60
        Me.Label14.Text = "Last Name"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(56, 83)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(73, 17)
        Me.Label18.TabIndex = 59
        Me.Label18.Text = "Guest ID"
        '
        'Label23T
        '
        Me.Label23T.BackColor = System.Drawing.SystemColors.Control
        Me.Label23T.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23T.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23T.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23T.Location = New System.Drawing.Point(56, 240)
        Me.Label23T.Name = "Label23T"
        Me.Label23T.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23T.Size = New System.Drawing.Size(89, 17)
        Me.Label23T.TabIndex = 58
        Me.Label23T.Text = "TAX / VAT No."
        '
        'Shape1
        '
        Me.Shape1.BackColor = System.Drawing.SystemColors.Control
        Me.Shape1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape1.Location = New System.Drawing.Point(8, 16)
        Me.Shape1.Name = "Shape1"
        Me.Shape1.Size = New System.Drawing.Size(721, 409)
        Me.Shape1.TabIndex = 78
        '
        'framRoomAllocation
        '
        Me.framRoomAllocation.BackColor = System.Drawing.SystemColors.Control
        Me.framRoomAllocation.Controls.Add(Me.cmdPreviousRes)
        Me.framRoomAllocation.Controls.Add(Me.cmdNextReserve)
        Me.framRoomAllocation.Controls.Add(Me.cmdRateSelect)
        Me.framRoomAllocation.Controls.Add(Me.cmdSelectGuestInvoice)
        Me.framRoomAllocation.Controls.Add(Me.lblGuestInvoiceToName)
        Me.framRoomAllocation.Controls.Add(Me.cmdOutDate)
        Me.framRoomAllocation.Controls.Add(Me.txtGroupCheckOutDate)
        Me.framRoomAllocation.Controls.Add(Me.cmdResDate)
        Me.framRoomAllocation.Controls.Add(Me.cmdSelectGroupGuest)
        Me.framRoomAllocation.Controls.Add(Me.txtGrpGuestName)
        Me.framRoomAllocation.Controls.Add(Me.txtGrGuestID)
        Me.framRoomAllocation.Controls.Add(Me.Command1)
        Me.framRoomAllocation.Controls.Add(Me.cmdBackToMain)
        Me.framRoomAllocation.Controls.Add(Me.lvroom)
        Me.framRoomAllocation.Controls.Add(Me.lblGuestNo)
        Me.framRoomAllocation.Controls.Add(Me.Label31)
        Me.framRoomAllocation.Controls.Add(Me.Label30)
        Me.framRoomAllocation.Controls.Add(Me.lblReservationNo)
        Me.framRoomAllocation.Controls.Add(Me.Label21)
        Me.framRoomAllocation.Controls.Add(Me.Label20)
        Me.framRoomAllocation.Controls.Add(Me.Line1)
        Me.framRoomAllocation.Controls.Add(Me.lblRoomNo)
        Me.framRoomAllocation.Controls.Add(Me.lblRoomRate)
        Me.framRoomAllocation.Controls.Add(Me.Label37)
        Me.framRoomAllocation.Controls.Add(Me.lblGuestCodeInv)
        Me.framRoomAllocation.Controls.Add(Me.lblRoomNoCat)
        Me.framRoomAllocation.Controls.Add(Me.Label19)
        Me.framRoomAllocation.Controls.Add(Me.lblGrpNights)
        Me.framRoomAllocation.Controls.Add(Me.lblGrpCheckInDate)
        Me.framRoomAllocation.Controls.Add(Me.Label13)
        Me.framRoomAllocation.Controls.Add(Me.Label9)
        Me.framRoomAllocation.Controls.Add(Me.Label5)
        Me.framRoomAllocation.Controls.Add(Me.Shape2)
        Me.framRoomAllocation.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.framRoomAllocation.ForeColor = System.Drawing.SystemColors.ControlText
        Me.framRoomAllocation.Location = New System.Drawing.Point(8, 8)
        Me.framRoomAllocation.Name = "framRoomAllocation"
        Me.framRoomAllocation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.framRoomAllocation.Size = New System.Drawing.Size(737, 433)
        Me.framRoomAllocation.TabIndex = 80
        Me.framRoomAllocation.TabStop = False
        Me.framRoomAllocation.Visible = False
        '
        'cmdPreviousRes
        '
        Me.cmdPreviousRes.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.cmdPreviousRes.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPreviousRes.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPreviousRes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPreviousRes.Location = New System.Drawing.Point(120, 320)
        Me.cmdPreviousRes.Name = "cmdPreviousRes"
        Me.cmdPreviousRes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPreviousRes.Size = New System.Drawing.Size(57, 25)
        Me.cmdPreviousRes.TabIndex = 109
        Me.cmdPreviousRes.Text = "<<"
        Me.cmdPreviousRes.UseVisualStyleBackColor = False
        '
        'cmdNextReserve
        '
        Me.cmdNextReserve.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.cmdNextReserve.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNextReserve.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNextReserve.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNextReserve.Location = New System.Drawing.Point(256, 320)
        Me.cmdNextReserve.Name = "cmdNextReserve"
        Me.cmdNextReserve.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNextReserve.Size = New System.Drawing.Size(57, 25)
        Me.cmdNextReserve.TabIndex = 108
        Me.cmdNextReserve.Text = ">>"
        Me.cmdNextReserve.UseVisualStyleBackColor = False
        '
        'cmdRateSelect
        '
        Me.cmdRateSelect.BackColor = System.Drawing.Color.White
        Me.cmdRateSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRateSelect.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRateSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRateSelect.Location = New System.Drawing.Point(288, 256)
        Me.cmdRateSelect.Name = "cmdRateSelect"
        Me.cmdRateSelect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRateSelect.Size = New System.Drawing.Size(25, 25)
        Me.cmdRateSelect.TabIndex = 98
        Me.cmdRateSelect.Text = "..."
        Me.cmdRateSelect.UseVisualStyleBackColor = False
        '
        'cmdSelectGuestInvoice
        '
        Me.cmdSelectGuestInvoice.BackColor = System.Drawing.Color.White
        Me.cmdSelectGuestInvoice.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSelectGuestInvoice.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelectGuestInvoice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelectGuestInvoice.Location = New System.Drawing.Point(160, 288)
        Me.cmdSelectGuestInvoice.Name = "cmdSelectGuestInvoice"
        Me.cmdSelectGuestInvoice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSelectGuestInvoice.Size = New System.Drawing.Size(25, 25)
        Me.cmdSelectGuestInvoice.TabIndex = 97
        Me.cmdSelectGuestInvoice.Text = "..."
        Me.cmdSelectGuestInvoice.UseVisualStyleBackColor = False
        '
        'lblGuestInvoiceToName
        '
        Me.lblGuestInvoiceToName.AcceptsReturn = True
        Me.lblGuestInvoiceToName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblGuestInvoiceToName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lblGuestInvoiceToName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGuestInvoiceToName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblGuestInvoiceToName.Location = New System.Drawing.Point(184, 288)
        Me.lblGuestInvoiceToName.MaxLength = 0
        Me.lblGuestInvoiceToName.Name = "lblGuestInvoiceToName"
        Me.lblGuestInvoiceToName.ReadOnly = True
        Me.lblGuestInvoiceToName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGuestInvoiceToName.Size = New System.Drawing.Size(129, 20)
        Me.lblGuestInvoiceToName.TabIndex = 96
        '
        'cmdOutDate
        '
        Me.cmdOutDate.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOutDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOutDate.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOutDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOutDate.Location = New System.Drawing.Point(224, 160)
        Me.cmdOutDate.Name = "cmdOutDate"
        Me.cmdOutDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOutDate.Size = New System.Drawing.Size(25, 25)
        Me.cmdOutDate.TabIndex = 90
        Me.cmdOutDate.Text = "»"
        Me.cmdOutDate.UseVisualStyleBackColor = False
        '
        'txtGroupCheckOutDate
        '
        Me.txtGroupCheckOutDate.AcceptsReturn = True
        Me.txtGroupCheckOutDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtGroupCheckOutDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGroupCheckOutDate.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGroupCheckOutDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGroupCheckOutDate.Location = New System.Drawing.Point(120, 160)
        Me.txtGroupCheckOutDate.MaxLength = 0
        Me.txtGroupCheckOutDate.Name = "txtGroupCheckOutDate"
        Me.txtGroupCheckOutDate.ReadOnly = True
        Me.txtGroupCheckOutDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGroupCheckOutDate.Size = New System.Drawing.Size(105, 22)
        Me.txtGroupCheckOutDate.TabIndex = 89
        Me.txtGroupCheckOutDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdResDate
        '
        Me.cmdResDate.BackColor = System.Drawing.SystemColors.Control
        Me.cmdResDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdResDate.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdResDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdResDate.Location = New System.Drawing.Point(224, 96)
        Me.cmdResDate.Name = "cmdResDate"
        Me.cmdResDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdResDate.Size = New System.Drawing.Size(27, 25)
        Me.cmdResDate.TabIndex = 88
        Me.cmdResDate.Text = "»"
        Me.cmdResDate.UseVisualStyleBackColor = False
        '
        'cmdSelectGroupGuest
        '
        Me.cmdSelectGroupGuest.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.cmdSelectGroupGuest.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSelectGroupGuest.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelectGroupGuest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelectGroupGuest.Location = New System.Drawing.Point(152, 192)
        Me.cmdSelectGroupGuest.Name = "cmdSelectGroupGuest"
        Me.cmdSelectGroupGuest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSelectGroupGuest.Size = New System.Drawing.Size(25, 25)
        Me.cmdSelectGroupGuest.TabIndex = 86
        Me.cmdSelectGroupGuest.Text = "..."
        Me.cmdSelectGroupGuest.UseVisualStyleBackColor = False
        '
        'txtGrpGuestName
        '
        Me.txtGrpGuestName.AcceptsReturn = True
        Me.txtGrpGuestName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtGrpGuestName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGrpGuestName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrpGuestName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGrpGuestName.Location = New System.Drawing.Point(176, 192)
        Me.txtGrpGuestName.MaxLength = 0
        Me.txtGrpGuestName.Name = "txtGrpGuestName"
        Me.txtGrpGuestName.ReadOnly = True
        Me.txtGrpGuestName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGrpGuestName.Size = New System.Drawing.Size(137, 20)
        Me.txtGrpGuestName.TabIndex = 85
        '
        'txtGrGuestID
        '
        Me.txtGrGuestID.AcceptsReturn = True
        Me.txtGrGuestID.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtGrGuestID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGrGuestID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrGuestID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGrGuestID.Location = New System.Drawing.Point(120, 192)
        Me.txtGrGuestID.MaxLength = 0
        Me.txtGrGuestID.Name = "txtGrGuestID"
        Me.txtGrGuestID.ReadOnly = True
        Me.txtGrGuestID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGrGuestID.Size = New System.Drawing.Size(33, 20)
        Me.txtGrGuestID.TabIndex = 84
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.Color.White
        Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Image = CType(resources.GetObject("Command1.Image"), System.Drawing.Image)
        Me.Command1.Location = New System.Drawing.Point(624, 368)
        Me.Command1.Name = "Command1"
        Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command1.Size = New System.Drawing.Size(92, 45)
        Me.Command1.TabIndex = 83
        Me.Command1.Text = "Next"
        Me.Command1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Command1.UseVisualStyleBackColor = False
        '
        'cmdBackToMain
        '
        Me.cmdBackToMain.BackColor = System.Drawing.Color.White
        Me.cmdBackToMain.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBackToMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBackToMain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBackToMain.Image = CType(resources.GetObject("cmdBackToMain.Image"), System.Drawing.Image)
        Me.cmdBackToMain.Location = New System.Drawing.Point(520, 368)
        Me.cmdBackToMain.Name = "cmdBackToMain"
        Me.cmdBackToMain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBackToMain.Size = New System.Drawing.Size(94, 45)
        Me.cmdBackToMain.TabIndex = 82
        Me.cmdBackToMain.Text = "&Back"
        Me.cmdBackToMain.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdBackToMain.UseVisualStyleBackColor = False
        '
        'lvroom
        '
        Me.lvroom.Location = New System.Drawing.Point(320, 24)
        Me.lvroom.Name = "lvroom"
        Me.lvroom.OcxState = CType(resources.GetObject("lvroom.OcxState"), System.Windows.Forms.AxHost.State)
        Me.lvroom.Size = New System.Drawing.Size(401, 289)
        Me.lvroom.TabIndex = 81
        '
        'lblGuestNo
        '
        Me.lblGuestNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblGuestNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGuestNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGuestNo.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGuestNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGuestNo.Location = New System.Drawing.Point(120, 32)
        Me.lblGuestNo.Name = "lblGuestNo"
        Me.lblGuestNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGuestNo.Size = New System.Drawing.Size(105, 25)
        Me.lblGuestNo.TabIndex = 111
        Me.lblGuestNo.Text = "GuestNo"
        Me.lblGuestNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.SystemColors.Control
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(16, 32)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(96, 17)
        Me.Label31.TabIndex = 110
        Me.Label31.Text = "Guest No: "
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(16, 64)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(96, 17)
        Me.Label30.TabIndex = 107
        Me.Label30.Text = "Reservation No:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblReservationNo
        '
        Me.lblReservationNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblReservationNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblReservationNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblReservationNo.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReservationNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblReservationNo.Location = New System.Drawing.Point(120, 64)
        Me.lblReservationNo.Name = "lblReservationNo"
        Me.lblReservationNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblReservationNo.Size = New System.Drawing.Size(105, 25)
        Me.lblReservationNo.TabIndex = 106
        Me.lblReservationNo.Text = "ReservationNo"
        Me.lblReservationNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(56, 224)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(65, 17)
        Me.Label21.TabIndex = 105
        Me.Label21.Text = "Room No:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(16, 256)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(76, 17)
        Me.Label20.TabIndex = 104
        Me.Label20.Text = "Room Rate:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line1.Location = New System.Drawing.Point(160, 237)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(8, 1)
        Me.Line1.TabIndex = 112
        '
        'lblRoomNo
        '
        Me.lblRoomNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblRoomNo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRoomNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRoomNo.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRoomNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRoomNo.Location = New System.Drawing.Point(120, 224)
        Me.lblRoomNo.Name = "lblRoomNo"
        Me.lblRoomNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRoomNo.Size = New System.Drawing.Size(41, 25)
        Me.lblRoomNo.TabIndex = 103
        Me.lblRoomNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRoomRate
        '
        Me.lblRoomRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblRoomRate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRoomRate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRoomRate.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRoomRate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRoomRate.Location = New System.Drawing.Point(120, 256)
        Me.lblRoomRate.Name = "lblRoomRate"
        Me.lblRoomRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRoomRate.Size = New System.Drawing.Size(169, 25)
        Me.lblRoomRate.TabIndex = 102
        Me.lblRoomRate.Tag = "0"
        Me.lblRoomRate.Text = "UNKNOWN"
        Me.lblRoomRate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.SystemColors.Control
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(40, 288)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(72, 17)
        Me.Label37.TabIndex = 101
        Me.Label37.Text = "Invoice To:"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblGuestCodeInv
        '
        Me.lblGuestCodeInv.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblGuestCodeInv.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGuestCodeInv.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGuestCodeInv.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGuestCodeInv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGuestCodeInv.Location = New System.Drawing.Point(120, 288)
        Me.lblGuestCodeInv.Name = "lblGuestCodeInv"
        Me.lblGuestCodeInv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGuestCodeInv.Size = New System.Drawing.Size(41, 25)
        Me.lblGuestCodeInv.TabIndex = 100
        Me.lblGuestCodeInv.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRoomNoCat
        '
        Me.lblRoomNoCat.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblRoomNoCat.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRoomNoCat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRoomNoCat.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRoomNoCat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRoomNoCat.Location = New System.Drawing.Point(168, 224)
        Me.lblRoomNoCat.Name = "lblRoomNoCat"
        Me.lblRoomNoCat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRoomNoCat.Size = New System.Drawing.Size(145, 25)
        Me.lblRoomNoCat.TabIndex = 99
        Me.lblRoomNoCat.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(16, 160)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(104, 17)
        Me.Label19.TabIndex = 95
        Me.Label19.Text = "Checkout Date:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblGrpNights
        '
        Me.lblGrpNights.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblGrpNights.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGrpNights.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGrpNights.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrpNights.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGrpNights.Location = New System.Drawing.Point(120, 128)
        Me.lblGrpNights.Name = "lblGrpNights"
        Me.lblGrpNights.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGrpNights.Size = New System.Drawing.Size(105, 25)
        Me.lblGrpNights.TabIndex = 94
        Me.lblGrpNights.Text = "1"
        Me.lblGrpNights.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblGrpCheckInDate
        '
        Me.lblGrpCheckInDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblGrpCheckInDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGrpCheckInDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGrpCheckInDate.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrpCheckInDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGrpCheckInDate.Location = New System.Drawing.Point(120, 96)
        Me.lblGrpCheckInDate.Name = "lblGrpCheckInDate"
        Me.lblGrpCheckInDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGrpCheckInDate.Size = New System.Drawing.Size(105, 25)
        Me.lblGrpCheckInDate.TabIndex = 93
        Me.lblGrpCheckInDate.Text = "date"
        Me.lblGrpCheckInDate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(24, 96)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(88, 17)
        Me.Label13.TabIndex = 92
        Me.Label13.Text = "Check In Date:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(64, 128)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(48, 17)
        Me.Label9.TabIndex = 91
        Me.Label9.Text = "Nights:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(72, 200)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(41, 17)
        Me.Label5.TabIndex = 87
        Me.Label5.Text = "GuestID:"
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.SystemColors.Control
        Me.Shape2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape2.Location = New System.Drawing.Point(8, 16)
        Me.Shape2.Name = "Shape2"
        Me.Shape2.Size = New System.Drawing.Size(721, 409)
        Me.Shape2.TabIndex = 113
        '
        'framGroupReservation
        '
        Me.framGroupReservation.BackColor = System.Drawing.SystemColors.Control
        Me.framGroupReservation.Controls.Add(Me.cmdBM)
        Me.framGroupReservation.Controls.Add(Me.cmd_Next)
        Me.framGroupReservation.Controls.Add(Me.txtnoOfGuest)
        Me.framGroupReservation.Controls.Add(Me.cmdRes)
        Me.framGroupReservation.Controls.Add(Me.txtNoOfNonSharing)
        Me.framGroupReservation.Controls.Add(Me.txtNoofSharing)
        Me.framGroupReservation.Controls.Add(Me.txtEndDate)
        Me.framGroupReservation.Controls.Add(Me.cmdOut)
        Me.framGroupReservation.Controls.Add(Me.txtGuestID)
        Me.framGroupReservation.Controls.Add(Me.txtGuestName)
        Me.framGroupReservation.Controls.Add(Me.cmdSelectGuest)
        Me.framGroupReservation.Controls.Add(Me.uNoOfSharing)
        Me.framGroupReservation.Controls.Add(Me.upNonSharing)
        Me.framGroupReservation.Controls.Add(Me.uNoOfGuests)
        Me.framGroupReservation.Controls.Add(Me.lblGroupNoOfGuests)
        Me.framGroupReservation.Controls.Add(Me.lblGroupNonSharing)
        Me.framGroupReservation.Controls.Add(Me.lblGroupSharing)
        Me.framGroupReservation.Controls.Add(Me.Label3)
        Me.framGroupReservation.Controls.Add(Me._lblGroupCheckInDate_0)
        Me.framGroupReservation.Controls.Add(Me.datelbl)
        Me.framGroupReservation.Controls.Add(Me.lblNights)
        Me.framGroupReservation.Controls.Add(Me.lblGroupCheckOutDate)
        Me.framGroupReservation.Controls.Add(Me.lblGroupGuestID)
        Me.framGroupReservation.Controls.Add(Me.Shape3)
        Me.framGroupReservation.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.framGroupReservation.ForeColor = System.Drawing.SystemColors.ControlText
        Me.framGroupReservation.Location = New System.Drawing.Point(56, 24)
        Me.framGroupReservation.Name = "framGroupReservation"
        Me.framGroupReservation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.framGroupReservation.Size = New System.Drawing.Size(641, 337)
        Me.framGroupReservation.TabIndex = 0
        Me.framGroupReservation.TabStop = False
        '
        'cmdBM
        '
        Me.cmdBM.BackColor = System.Drawing.Color.White
        Me.cmdBM.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBM.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBM.Image = CType(resources.GetObject("cmdBM.Image"), System.Drawing.Image)
        Me.cmdBM.Location = New System.Drawing.Point(400, 264)
        Me.cmdBM.Name = "cmdBM"
        Me.cmdBM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBM.Size = New System.Drawing.Size(94, 45)
        Me.cmdBM.TabIndex = 23
        Me.cmdBM.Text = "&Undo"
        Me.cmdBM.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmdBM.UseVisualStyleBackColor = False
        '
        'cmd_Next
        '
        Me.cmd_Next.BackColor = System.Drawing.Color.White
        Me.cmd_Next.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd_Next.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Next.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmd_Next.Image = CType(resources.GetObject("cmd_Next.Image"), System.Drawing.Image)
        Me.cmd_Next.Location = New System.Drawing.Point(504, 264)
        Me.cmd_Next.Name = "cmd_Next"
        Me.cmd_Next.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd_Next.Size = New System.Drawing.Size(92, 45)
        Me.cmd_Next.TabIndex = 22
        Me.cmd_Next.Text = "Next"
        Me.cmd_Next.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.cmd_Next.UseVisualStyleBackColor = False
        '
        'txtnoOfGuest
        '
        Me.txtnoOfGuest.AcceptsReturn = True
        Me.txtnoOfGuest.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtnoOfGuest.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtnoOfGuest.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtnoOfGuest.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtnoOfGuest.Location = New System.Drawing.Point(184, 192)
        Me.txtnoOfGuest.MaxLength = 0
        Me.txtnoOfGuest.Name = "txtnoOfGuest"
        Me.txtnoOfGuest.ReadOnly = True
        Me.txtnoOfGuest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtnoOfGuest.Size = New System.Drawing.Size(96, 22)
        Me.txtnoOfGuest.TabIndex = 19
        Me.txtnoOfGuest.Text = "1"
        Me.txtnoOfGuest.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdRes
        '
        Me.cmdRes.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRes.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRes.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRes.Location = New System.Drawing.Point(296, 64)
        Me.cmdRes.Name = "cmdRes"
        Me.cmdRes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRes.Size = New System.Drawing.Size(27, 25)
        Me.cmdRes.TabIndex = 16
        Me.cmdRes.Text = "»"
        Me.cmdRes.UseVisualStyleBackColor = False
        '
        'txtNoOfNonSharing
        '
        Me.txtNoOfNonSharing.AcceptsReturn = True
        Me.txtNoOfNonSharing.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtNoOfNonSharing.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNoOfNonSharing.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoOfNonSharing.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNoOfNonSharing.Location = New System.Drawing.Point(400, 224)
        Me.txtNoOfNonSharing.MaxLength = 0
        Me.txtNoOfNonSharing.Name = "txtNoOfNonSharing"
        Me.txtNoOfNonSharing.ReadOnly = True
        Me.txtNoOfNonSharing.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNoOfNonSharing.Size = New System.Drawing.Size(88, 22)
        Me.txtNoOfNonSharing.TabIndex = 14
        Me.txtNoOfNonSharing.Text = "0"
        Me.txtNoOfNonSharing.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNoofSharing
        '
        Me.txtNoofSharing.AcceptsReturn = True
        Me.txtNoofSharing.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtNoofSharing.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNoofSharing.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoofSharing.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNoofSharing.Location = New System.Drawing.Point(184, 224)
        Me.txtNoofSharing.MaxLength = 0
        Me.txtNoofSharing.Name = "txtNoofSharing"
        Me.txtNoofSharing.ReadOnly = True
        Me.txtNoofSharing.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNoofSharing.Size = New System.Drawing.Size(96, 22)
        Me.txtNoofSharing.TabIndex = 12
        Me.txtNoofSharing.Text = "1"
        Me.txtNoofSharing.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtEndDate
        '
        Me.txtEndDate.AcceptsReturn = True
        Me.txtEndDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtEndDate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEndDate.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEndDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEndDate.Location = New System.Drawing.Point(184, 128)
        Me.txtEndDate.MaxLength = 0
        Me.txtEndDate.Name = "txtEndDate"
        Me.txtEndDate.ReadOnly = True
        Me.txtEndDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEndDate.Size = New System.Drawing.Size(113, 22)
        Me.txtEndDate.TabIndex = 6
        Me.txtEndDate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdOut
        '
        Me.cmdOut.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOut.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOut.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOut.Location = New System.Drawing.Point(296, 128)
        Me.cmdOut.Name = "cmdOut"
        Me.cmdOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOut.Size = New System.Drawing.Size(25, 25)
        Me.cmdOut.TabIndex = 5
        Me.cmdOut.Text = "»"
        Me.cmdOut.UseVisualStyleBackColor = False
        '
        'txtGuestID
        '
        Me.txtGuestID.AcceptsReturn = True
        Me.txtGuestID.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.txtGuestID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGuestID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGuestID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGuestID.Location = New System.Drawing.Point(184, 160)
        Me.txtGuestID.MaxLength = 0
        Me.txtGuestID.Name = "txtGuestID"
        Me.txtGuestID.ReadOnly = True
        Me.txtGuestID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGuestID.Size = New System.Drawing.Size(89, 20)
        Me.txtGuestID.TabIndex = 3
        '
        'txtGuestName
        '
        Me.txtGuestName.AcceptsReturn = True
        Me.txtGuestName.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.txtGuestName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGuestName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGuestName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGuestName.Location = New System.Drawing.Point(296, 160)
        Me.txtGuestName.MaxLength = 0
        Me.txtGuestName.Name = "txtGuestName"
        Me.txtGuestName.ReadOnly = True
        Me.txtGuestName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGuestName.Size = New System.Drawing.Size(209, 20)
        Me.txtGuestName.TabIndex = 2
        '
        'cmdSelectGuest
        '
        Me.cmdSelectGuest.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.cmdSelectGuest.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSelectGuest.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelectGuest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelectGuest.Location = New System.Drawing.Point(272, 160)
        Me.cmdSelectGuest.Name = "cmdSelectGuest"
        Me.cmdSelectGuest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSelectGuest.Size = New System.Drawing.Size(25, 25)
        Me.cmdSelectGuest.TabIndex = 1
        Me.cmdSelectGuest.Text = "..."
        Me.cmdSelectGuest.UseVisualStyleBackColor = False
        '
        'uNoOfSharing
        '
        Me.uNoOfSharing.BackColor = System.Drawing.Color.Red
        Me.uNoOfSharing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uNoOfSharing.Location = New System.Drawing.Point(280, 224)
        Me.uNoOfSharing.Name = "uNoOfSharing"
        Me.uNoOfSharing.Size = New System.Drawing.Size(17, 25)
        Me.uNoOfSharing.TabIndex = 17
        Me.uNoOfSharing.Text = "uNoOfSharing"
        '
        'upNonSharing
        '
        Me.upNonSharing.BackColor = System.Drawing.Color.Red
        Me.upNonSharing.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.upNonSharing.Location = New System.Drawing.Point(488, 224)
        Me.upNonSharing.Name = "upNonSharing"
        Me.upNonSharing.Size = New System.Drawing.Size(17, 25)
        Me.upNonSharing.TabIndex = 18
        Me.upNonSharing.Text = "upNonSharing"
        '
        'uNoOfGuests
        '
        Me.uNoOfGuests.BackColor = System.Drawing.Color.Red
        Me.uNoOfGuests.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uNoOfGuests.Location = New System.Drawing.Point(280, 192)
        Me.uNoOfGuests.Name = "uNoOfGuests"
        Me.uNoOfGuests.Size = New System.Drawing.Size(17, 25)
        Me.uNoOfGuests.TabIndex = 20
        Me.uNoOfGuests.Text = "uNoOfGuests"
        '
        'lblGroupNoOfGuests
        '
        Me.lblGroupNoOfGuests.BackColor = System.Drawing.SystemColors.Control
        Me.lblGroupNoOfGuests.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGroupNoOfGuests.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGroupNoOfGuests.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGroupNoOfGuests.Location = New System.Drawing.Point(96, 192)
        Me.lblGroupNoOfGuests.Name = "lblGroupNoOfGuests"
        Me.lblGroupNoOfGuests.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGroupNoOfGuests.Size = New System.Drawing.Size(80, 17)
        Me.lblGroupNoOfGuests.TabIndex = 21
        Me.lblGroupNoOfGuests.Text = "No of Guests:"
        Me.lblGroupNoOfGuests.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblGroupNonSharing
        '
        Me.lblGroupNonSharing.BackColor = System.Drawing.SystemColors.Control
        Me.lblGroupNonSharing.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGroupNonSharing.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGroupNonSharing.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGroupNonSharing.Location = New System.Drawing.Point(312, 224)
        Me.lblGroupNonSharing.Name = "lblGroupNonSharing"
        Me.lblGroupNonSharing.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGroupNonSharing.Size = New System.Drawing.Size(80, 17)
        Me.lblGroupNonSharing.TabIndex = 15
        Me.lblGroupNonSharing.Text = "Non Sharing:"
        Me.lblGroupNonSharing.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblGroupSharing
        '
        Me.lblGroupSharing.BackColor = System.Drawing.SystemColors.Control
        Me.lblGroupSharing.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGroupSharing.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGroupSharing.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGroupSharing.Location = New System.Drawing.Point(128, 216)
        Me.lblGroupSharing.Name = "lblGroupSharing"
        Me.lblGroupSharing.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGroupSharing.Size = New System.Drawing.Size(48, 17)
        Me.lblGroupSharing.TabIndex = 13
        Me.lblGroupSharing.Text = "Sharing:"
        Me.lblGroupSharing.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(128, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(48, 17)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Nights:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lblGroupCheckInDate_0
        '
        Me._lblGroupCheckInDate_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblGroupCheckInDate_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblGroupCheckInDate_0.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblGroupCheckInDate_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGroupCheckInDate.SetIndex(Me._lblGroupCheckInDate_0, CType(0, Short))
        Me._lblGroupCheckInDate_0.Location = New System.Drawing.Point(88, 64)
        Me._lblGroupCheckInDate_0.Name = "_lblGroupCheckInDate_0"
        Me._lblGroupCheckInDate_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblGroupCheckInDate_0.Size = New System.Drawing.Size(88, 17)
        Me._lblGroupCheckInDate_0.TabIndex = 10
        Me._lblGroupCheckInDate_0.Text = "Check In Date:"
        Me._lblGroupCheckInDate_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'datelbl
        '
        Me.datelbl.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.datelbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.datelbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.datelbl.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datelbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.datelbl.Location = New System.Drawing.Point(184, 64)
        Me.datelbl.Name = "datelbl"
        Me.datelbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.datelbl.Size = New System.Drawing.Size(113, 25)
        Me.datelbl.TabIndex = 9
        Me.datelbl.Text = "date"
        Me.datelbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblNights
        '
        Me.lblNights.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblNights.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNights.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNights.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNights.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNights.Location = New System.Drawing.Point(184, 96)
        Me.lblNights.Name = "lblNights"
        Me.lblNights.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNights.Size = New System.Drawing.Size(113, 25)
        Me.lblNights.TabIndex = 8
        Me.lblNights.Text = "1"
        Me.lblNights.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblGroupCheckOutDate
        '
        Me.lblGroupCheckOutDate.BackColor = System.Drawing.SystemColors.Control
        Me.lblGroupCheckOutDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGroupCheckOutDate.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGroupCheckOutDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGroupCheckOutDate.Location = New System.Drawing.Point(80, 128)
        Me.lblGroupCheckOutDate.Name = "lblGroupCheckOutDate"
        Me.lblGroupCheckOutDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGroupCheckOutDate.Size = New System.Drawing.Size(96, 17)
        Me.lblGroupCheckOutDate.TabIndex = 7
        Me.lblGroupCheckOutDate.Text = "Checkout Date:"
        Me.lblGroupCheckOutDate.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblGroupGuestID
        '
        Me.lblGroupGuestID.BackColor = System.Drawing.SystemColors.Control
        Me.lblGroupGuestID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGroupGuestID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGroupGuestID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblGroupGuestID.Location = New System.Drawing.Point(136, 168)
        Me.lblGroupGuestID.Name = "lblGroupGuestID"
        Me.lblGroupGuestID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGroupGuestID.Size = New System.Drawing.Size(41, 17)
        Me.lblGroupGuestID.TabIndex = 4
        Me.lblGroupGuestID.Text = "GuestID:"
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.SystemColors.Control
        Me.Shape3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape3.Location = New System.Drawing.Point(16, 16)
        Me.Shape3.Name = "Shape3"
        Me.Shape3.Size = New System.Drawing.Size(609, 305)
        Me.Shape3.TabIndex = 24
        '
        'MonthView4
        '
        Me.MonthView4.Location = New System.Drawing.Point(524, 468)
        Me.MonthView4.Name = "MonthView4"
        Me.MonthView4.OcxState = CType(resources.GetObject("MonthView4.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MonthView4.Size = New System.Drawing.Size(173, 168)
        Me.MonthView4.TabIndex = 113
        Me.MonthView4.Visible = False
        '
        'MonthView3
        '
        Me.MonthView3.Location = New System.Drawing.Point(187, 468)
        Me.MonthView3.Name = "MonthView3"
        Me.MonthView3.OcxState = CType(resources.GetObject("MonthView3.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MonthView3.Size = New System.Drawing.Size(173, 168)
        Me.MonthView3.TabIndex = 112
        Me.MonthView3.Visible = False
        '
        'MonthView2
        '
        Me.MonthView2.Location = New System.Drawing.Point(427, 468)
        Me.MonthView2.Name = "MonthView2"
        Me.MonthView2.OcxState = CType(resources.GetObject("MonthView2.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MonthView2.Size = New System.Drawing.Size(173, 168)
        Me.MonthView2.TabIndex = 79
        Me.MonthView2.Visible = False
        '
        'MonthView1
        '
        Me.MonthView1.Location = New System.Drawing.Point(388, 468)
        Me.MonthView1.Name = "MonthView1"
        Me.MonthView1.OcxState = CType(resources.GetObject("MonthView1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MonthView1.Size = New System.Drawing.Size(173, 168)
        Me.MonthView1.TabIndex = 78
        Me.MonthView1.Visible = False
        '
        'frmGroupReservation
        '
        Me.AcceptButton = Me.cmdSearch
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(749, 444)
        Me.ControlBox = False
        Me.Controls.Add(Me.framGuest)
        Me.Controls.Add(Me.MonthView4)
        Me.Controls.Add(Me.MonthView3)
        Me.Controls.Add(Me.MonthView2)
        Me.Controls.Add(Me.MonthView1)
        Me.Controls.Add(Me.framRoomAllocation)
        Me.Controls.Add(Me.framGroupReservation)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGroupReservation"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Group Reservation"
        Me.framGuest.ResumeLayout(False)
        Me.framGuest.PerformLayout()
        Me.framSearchGuest.ResumeLayout(False)
        Me.framSearchGuest.PerformLayout()
        CType(Me.l, System.ComponentModel.ISupportInitialize).EndInit()
        Me.framRoomAllocation.ResumeLayout(False)
        Me.framRoomAllocation.PerformLayout()
        CType(Me.lvroom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.framGroupReservation.ResumeLayout(False)
        Me.framGroupReservation.PerformLayout()
        CType(Me.lblGroupCheckInDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MonthView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MonthView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MonthView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MonthView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

	End Sub
#End Region 

End Class
