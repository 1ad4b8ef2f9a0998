<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccAllocData
#Region "Windows Form Designer generated code "
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccAllocData))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdClose = New System.Windows.Forms.Button
		Me.cmdExit = New System.Windows.Forms.Button
		Me.txtFCost = New System.Windows.Forms.TextBox
		Me.chkVat = New System.Windows.Forms.CheckBox
		Me.chkSale = New System.Windows.Forms.CheckBox
		Me.chkBank = New System.Windows.Forms.CheckBox
		Me.txtVat = New System.Windows.Forms.TextBox
		Me._data_99 = New System.Windows.Forms.TextBox
		Me.chkDisabled = New System.Windows.Forms.CheckBox
		Me.optDebit = New System.Windows.Forms.RadioButton
		Me.optCredit = New System.Windows.Forms.RadioButton
		Me.Text1 = New System.Windows.Forms.TextBox
		Me._data_0 = New System.Windows.Forms.TextBox
		Me.Text2 = New System.Windows.Forms.TextBox
		Me.Combo1 = New System.Windows.Forms.ComboBox
		Me._data_3 = New System.Windows.Forms.TextBox
		Me._data_2 = New System.Windows.Forms.TextBox
		Me._data_1 = New System.Windows.Forms.TextBox
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Shape2 = New System.Windows.Forms.Label
		Me.Shape1 = New System.Windows.Forms.Label
		Me.Shape3 = New System.Windows.Forms.Label
		Me.data = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		CType(Me.data, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.cmdClose.BackColor = System.Drawing.Color.White
		Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdClose.Location = New System.Drawing.Point(288, 120)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdClose.Size = New System.Drawing.Size(81, 57)
		Me.cmdClose.TabIndex = 4
		Me.cmdClose.Text = "&Exit"
		Me.cmdClose.UseVisualStyleBackColor = False
		Me.cmdExit.BackColor = System.Drawing.Color.White
		Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit.Location = New System.Drawing.Point(200, 120)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExit.Size = New System.Drawing.Size(81, 57)
		Me.cmdExit.TabIndex = 5
		Me.cmdExit.Text = "&Undo"
		Me.cmdExit.UseVisualStyleBackColor = False
		Me.txtFCost.AcceptsReturn = True
		Me.txtFCost.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.txtFCost.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFCost.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFCost.ForeColor = System.Drawing.Color.Black
		Me.txtFCost.Location = New System.Drawing.Point(112, 80)
		Me.txtFCost.MaxLength = 8
		Me.txtFCost.Name = "txtFCost"
		Me.txtFCost.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFCost.Size = New System.Drawing.Size(81, 22)
		Me.txtFCost.TabIndex = 2
		Me.txtFCost.Text = "0.00"
		Me.txtFCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.chkVat.BackColor = System.Drawing.SystemColors.Control
		Me.chkVat.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkVat.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkVat.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkVat.Location = New System.Drawing.Point(112, 248)
		Me.chkVat.Name = "chkVat"
		Me.chkVat.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkVat.Size = New System.Drawing.Size(79, 17)
		Me.chkVat.TabIndex = 10
		Me.chkVat.Text = "Vatable"
		Me.chkVat.UseVisualStyleBackColor = False
		Me.chkVat.Visible = False
		Me.chkSale.BackColor = System.Drawing.SystemColors.Control
		Me.chkSale.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkSale.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkSale.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkSale.Location = New System.Drawing.Point(112, 224)
		Me.chkSale.Name = "chkSale"
		Me.chkSale.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkSale.Size = New System.Drawing.Size(79, 17)
		Me.chkSale.TabIndex = 9
		Me.chkSale.Text = "Sales"
		Me.chkSale.UseVisualStyleBackColor = False
		Me.chkSale.Visible = False
		Me.chkBank.BackColor = System.Drawing.SystemColors.Control
		Me.chkBank.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkBank.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkBank.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkBank.Location = New System.Drawing.Point(112, 200)
		Me.chkBank.Name = "chkBank"
		Me.chkBank.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkBank.Size = New System.Drawing.Size(79, 17)
		Me.chkBank.TabIndex = 8
		Me.chkBank.Text = "Banking"
		Me.chkBank.UseVisualStyleBackColor = False
		Me.chkBank.Visible = False
		Me.txtVat.AcceptsReturn = True
		Me.txtVat.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.txtVat.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtVat.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtVat.ForeColor = System.Drawing.Color.Black
		Me.txtVat.Location = New System.Drawing.Point(109, 272)
		Me.txtVat.MaxLength = 8
		Me.txtVat.Name = "txtVat"
		Me.txtVat.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtVat.Size = New System.Drawing.Size(81, 22)
		Me.txtVat.TabIndex = 11
		Me.txtVat.Text = "0.00"
		Me.txtVat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.txtVat.Visible = False
		Me._data_99.AcceptsReturn = True
		Me._data_99.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._data_99.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._data_99.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._data_99.ForeColor = System.Drawing.SystemColors.WindowText
		Me.data.SetIndex(Me._data_99, CType(99, Short))
		Me._data_99.Location = New System.Drawing.Point(720, 248)
		Me._data_99.MaxLength = 0
		Me._data_99.Name = "_data_99"
		Me._data_99.ReadOnly = True
		Me._data_99.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._data_99.Size = New System.Drawing.Size(241, 22)
		Me._data_99.TabIndex = 25
		Me._data_99.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.chkDisabled.BackColor = System.Drawing.SystemColors.Control
		Me.chkDisabled.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkDisabled.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkDisabled.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkDisabled.Location = New System.Drawing.Point(112, 112)
		Me.chkDisabled.Name = "chkDisabled"
		Me.chkDisabled.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkDisabled.Size = New System.Drawing.Size(23, 17)
		Me.chkDisabled.TabIndex = 3
		Me.chkDisabled.Text = " "
		Me.chkDisabled.UseVisualStyleBackColor = False
		Me.optDebit.BackColor = System.Drawing.SystemColors.Control
		Me.optDebit.Cursor = System.Windows.Forms.Cursors.Default
		Me.optDebit.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optDebit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optDebit.Location = New System.Drawing.Point(109, 56)
		Me.optDebit.Name = "optDebit"
		Me.optDebit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optDebit.Size = New System.Drawing.Size(81, 21)
		Me.optDebit.TabIndex = 1
		Me.optDebit.TabStop = True
		Me.optDebit.Text = "Debit"
		Me.optDebit.UseVisualStyleBackColor = False
		Me.optCredit.BackColor = System.Drawing.SystemColors.Control
		Me.optCredit.Cursor = System.Windows.Forms.Cursors.Default
		Me.optCredit.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optCredit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optCredit.Location = New System.Drawing.Point(192, 56)
		Me.optCredit.Name = "optCredit"
		Me.optCredit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optCredit.Size = New System.Drawing.Size(97, 21)
		Me.optCredit.TabIndex = 7
		Me.optCredit.TabStop = True
		Me.optCredit.Text = "Credit"
		Me.optCredit.UseVisualStyleBackColor = False
		Me.Text1.AcceptsReturn = True
		Me.Text1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Text1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text1.ForeColor = System.Drawing.Color.Black
		Me.Text1.Location = New System.Drawing.Point(112, 24)
		Me.Text1.MaxLength = 100
		Me.Text1.Name = "Text1"
		Me.Text1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text1.Size = New System.Drawing.Size(225, 22)
		Me.Text1.TabIndex = 0
		Me._data_0.AcceptsReturn = True
		Me._data_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._data_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._data_0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
		Me._data_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.data.SetIndex(Me._data_0, CType(0, Short))
		Me._data_0.Location = New System.Drawing.Point(112, 24)
		Me._data_0.MaxLength = 100
		Me._data_0.Name = "_data_0"
		Me._data_0.ReadOnly = True
		Me._data_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._data_0.Size = New System.Drawing.Size(225, 22)
		Me._data_0.TabIndex = 6
		Me.Text2.AcceptsReturn = True
		Me.Text2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Text2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Text2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text2.Location = New System.Drawing.Point(528, 600)
		Me.Text2.MaxLength = 8
		Me.Text2.Name = "Text2"
		Me.Text2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text2.Size = New System.Drawing.Size(241, 22)
		Me.Text2.TabIndex = 19
		Me.Text2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.Text2.Visible = False
		Me.Combo1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Combo1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Combo1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Combo1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Combo1.Location = New System.Drawing.Point(720, 280)
		Me.Combo1.Name = "Combo1"
		Me.Combo1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Combo1.Size = New System.Drawing.Size(241, 25)
		Me.Combo1.TabIndex = 12
		Me._data_3.AcceptsReturn = True
		Me._data_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._data_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._data_3.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._data_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.data.SetIndex(Me._data_3, CType(3, Short))
		Me._data_3.Location = New System.Drawing.Point(488, 560)
		Me._data_3.MaxLength = 0
		Me._data_3.Name = "_data_3"
		Me._data_3.ReadOnly = True
		Me._data_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._data_3.Size = New System.Drawing.Size(49, 22)
		Me._data_3.TabIndex = 17
		Me._data_3.Text = "VACANT"
		Me._data_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me._data_2.AcceptsReturn = True
		Me._data_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._data_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._data_2.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._data_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.data.SetIndex(Me._data_2, CType(2, Short))
		Me._data_2.Location = New System.Drawing.Point(360, 656)
		Me._data_2.MaxLength = 0
		Me._data_2.Name = "_data_2"
		Me._data_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._data_2.Size = New System.Drawing.Size(241, 22)
		Me._data_2.TabIndex = 14
		Me._data_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me._data_1.AcceptsReturn = True
		Me._data_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me._data_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._data_1.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._data_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.data.SetIndex(Me._data_1, CType(1, Short))
		Me._data_1.Location = New System.Drawing.Point(528, 632)
		Me._data_1.MaxLength = 0
		Me._data_1.Name = "_data_1"
		Me._data_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._data_1.Size = New System.Drawing.Size(241, 22)
		Me._data_1.TabIndex = 13
		Me._data_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.Label10.BackColor = System.Drawing.Color.Transparent
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.Color.Black
		Me.Label10.Location = New System.Drawing.Point(19, 272)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(80, 17)
		Me.Label10.TabIndex = 26
		Me.Label10.Text = "Vat Percent"
		Me.Label10.Visible = False
		Me.Label12.BackColor = System.Drawing.Color.Transparent
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.Color.Black
		Me.Label12.Location = New System.Drawing.Point(19, 80)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(80, 17)
		Me.Label12.TabIndex = 24
		Me.Label12.Text = "Fixed Cost"
		Me.Label11.BackColor = System.Drawing.Color.Transparent
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.Color.Black
		Me.Label11.Location = New System.Drawing.Point(19, 56)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(80, 17)
		Me.Label11.TabIndex = 23
		Me.Label11.Text = "Type"
		Me.Label9.BackColor = System.Drawing.Color.Transparent
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.Color.Black
		Me.Label9.Location = New System.Drawing.Point(19, 112)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(80, 17)
		Me.Label9.TabIndex = 22
		Me.Label9.Text = "Disabled"
		Me.Label8.BackColor = System.Drawing.Color.Transparent
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.Color.Black
		Me.Label8.Location = New System.Drawing.Point(19, 24)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(80, 17)
		Me.Label8.TabIndex = 21
		Me.Label8.Text = "Allocation"
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(264, 656)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(105, 25)
		Me.Label3.TabIndex = 16
		Me.Label3.Text = "Room Rate"
		Me.Shape2.BackColor = System.Drawing.SystemColors.Control
		Me.Shape2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape2.Location = New System.Drawing.Point(560, 320)
		Me.Shape2.Name = "Shape2"
		Me.Shape2.Size = New System.Drawing.Size(369, 273)
		Me.Shape2.TabIndex = 30
		Me.Shape1.BackColor = System.Drawing.SystemColors.Control
		Me.Shape1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape1.Location = New System.Drawing.Point(560, 224)
		Me.Shape1.Name = "Shape1"
		Me.Shape1.Size = New System.Drawing.Size(369, 305)
		Me.Shape1.TabIndex = 31
		Me.Shape3.BackColor = System.Drawing.SystemColors.Control
		Me.Shape3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Shape3.Location = New System.Drawing.Point(8, 8)
		Me.Shape3.Name = "Shape3"
		Me.Shape3.Size = New System.Drawing.Size(369, 185)
		Me.Shape3.TabIndex = 32
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(385, 201)
		Me.ControlBox = False
		Me.Controls.Add(Me.cmdClose)
		Me.Controls.Add(Me.cmdExit)
		Me.Controls.Add(Me.txtFCost)
		Me.Controls.Add(Me.chkVat)
		Me.Controls.Add(Me.chkSale)
		Me.Controls.Add(Me.chkBank)
		Me.Controls.Add(Me.txtVat)
		Me.Controls.Add(Me._data_99)
		Me.Controls.Add(Me.chkDisabled)
		Me.Controls.Add(Me.optDebit)
		Me.Controls.Add(Me.optCredit)
		Me.Controls.Add(Me.Text1)
		Me.Controls.Add(Me._data_0)
		Me.Controls.Add(Me.Text2)
		Me.Controls.Add(Me.Combo1)
		Me.Controls.Add(Me._data_3)
		Me.Controls.Add(Me._data_2)
		Me.Controls.Add(Me._data_1)
		Me.Controls.Add(Me.Label10)
		Me.Controls.Add(Me.Label12)
		Me.Controls.Add(Me.Label11)
		Me.Controls.Add(Me.Label9)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Shape2)
		Me.Controls.Add(Me.Shape1)
		Me.Controls.Add(Me.Shape3)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(3, 29)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmAccAllocData"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Update Account Allocation"
		CType(Me.data, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents txtFCost As System.Windows.Forms.TextBox
	Public WithEvents chkVat As System.Windows.Forms.CheckBox
	Public WithEvents chkSale As System.Windows.Forms.CheckBox
	Public WithEvents chkBank As System.Windows.Forms.CheckBox
	Public WithEvents txtVat As System.Windows.Forms.TextBox
	Public WithEvents _data_99 As System.Windows.Forms.TextBox
	Public WithEvents chkDisabled As System.Windows.Forms.CheckBox
	Public WithEvents optDebit As System.Windows.Forms.RadioButton
	Public WithEvents optCredit As System.Windows.Forms.RadioButton
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents _data_0 As System.Windows.Forms.TextBox
	Public WithEvents Text2 As System.Windows.Forms.TextBox
	Public WithEvents Combo1 As System.Windows.Forms.ComboBox
	Public WithEvents _data_3 As System.Windows.Forms.TextBox
	Public WithEvents _data_2 As System.Windows.Forms.TextBox
	Public WithEvents _data_1 As System.Windows.Forms.TextBox
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Shape2 As System.Windows.Forms.Label
	Public WithEvents Shape1 As System.Windows.Forms.Label
	Public WithEvents Shape3 As System.Windows.Forms.Label
	Public WithEvents data As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
#End Region 
End Class
