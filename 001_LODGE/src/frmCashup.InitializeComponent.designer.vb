Partial Class frmCashup
  Inherits System.Windows.Forms.Form

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCashup))
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.cmdDeclation = New System.Windows.Forms.Button
    Me.cmdCash = New System.Windows.Forms.Button
    Me._cmdGrid_0 = New System.Windows.Forms.Button
    Me._cmdGrid_1 = New System.Windows.Forms.Button
    Me._cmdGrid_2 = New System.Windows.Forms.Button
    Me.cmdExit = New System.Windows.Forms.Button
    Me._picContainer_2 = New System.Windows.Forms.Panel
    Me._txtEdit_2 = New System.Windows.Forms.TextBox
    Me._gridEdit_2 = New AxMSFlexGridLib.AxMSFlexGrid
    Me._lblGridTotal_2 = New System.Windows.Forms.Label
    Me._lbl_3 = New System.Windows.Forms.Label
    Me._picContainer_1 = New System.Windows.Forms.Panel
    Me._txtEdit_1 = New System.Windows.Forms.TextBox
    Me._gridEdit_1 = New AxMSFlexGridLib.AxMSFlexGrid
    Me._lblGridTotal_1 = New System.Windows.Forms.Label
    Me._lbl_2 = New System.Windows.Forms.Label
    Me._picContainer_0 = New System.Windows.Forms.Panel
    Me._txtEdit_0 = New System.Windows.Forms.TextBox
    Me._gridEdit_0 = New AxMSFlexGridLib.AxMSFlexGrid
    Me._lblGridTotal_0 = New System.Windows.Forms.Label
    Me._lbl_1 = New System.Windows.Forms.Label
    Me.picCash = New System.Windows.Forms.Panel
    Me._txtTillNote_0 = New System.Windows.Forms.TextBox
    Me._txtDrawNote_0 = New System.Windows.Forms.TextBox
    Me._txtDrawCoin_0 = New System.Windows.Forms.TextBox
    Me._txtTillCoin_0 = New System.Windows.Forms.TextBox
    Me._lblTillNote_0 = New System.Windows.Forms.Label
    Me._lblTillCoin_0 = New System.Windows.Forms.Label
    Me._lblNoteName_0 = New System.Windows.Forms.Label
    Me._lblDrawNote_0 = New System.Windows.Forms.Label
    Me._lblDrawNoNote_0 = New System.Windows.Forms.Label
    Me._lblDrawNoCoin_0 = New System.Windows.Forms.Label
    Me._lblDrawCoin_0 = New System.Windows.Forms.Label
    Me._lblCoinName_0 = New System.Windows.Forms.Label
    Me.lblTill = New System.Windows.Forms.Label
    Me.lblDraw = New System.Windows.Forms.Label
    Me.lblNetCash = New System.Windows.Forms.Label
    Me.lblNetCashName = New System.Windows.Forms.Label
    Me.lblFloat = New System.Windows.Forms.Label
    Me.lblFloatName = New System.Windows.Forms.Label
    Me.lblGrossCashName = New System.Windows.Forms.Label
    Me.lblGrossCash = New System.Windows.Forms.Label
    Me.lblDrawNotesTotal = New System.Windows.Forms.Label
    Me.lblTillNotesTotal = New System.Windows.Forms.Label
    Me.lblTextNotesTotal = New System.Windows.Forms.Label
    Me.lblTextCoinsTotal = New System.Windows.Forms.Label
    Me.lblTillCoinsTotal = New System.Windows.Forms.Label
    Me.lblDrawCoinsTotal = New System.Windows.Forms.Label
    Me._lbl_0 = New System.Windows.Forms.Label
    Me.Picture2 = New System.Windows.Forms.PictureBox
    Me.cmdGrid = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
    Me.gridEdit = New LODGE.AxMSFlexGridArray(Me.components)
    Me.lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
    Me.lblCoinName = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
    Me.lblDrawCoin = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
    Me.lblDrawNoCoin = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
    Me.lblDrawNoNote = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
    Me.lblDrawNote = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
    Me.lblGridTotal = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
    Me.lblNoteName = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
    Me.lblTillCoin = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
    Me.lblTillNote = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
    Me.picContainer = New Microsoft.VisualBasic.Compatibility.VB6.PanelArray(Me.components)
    Me.txtDrawCoin = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
    Me.txtDrawNote = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
    Me.txtEdit = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
    Me.txtTillCoin = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
    Me.txtTillNote = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
    Me._picContainer_2.SuspendLayout()
    CType(Me._gridEdit_2, System.ComponentModel.ISupportInitialize).BeginInit()
    Me._picContainer_1.SuspendLayout()
    CType(Me._gridEdit_1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me._picContainer_0.SuspendLayout()
    CType(Me._gridEdit_0, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.picCash.SuspendLayout()
    CType(Me.Picture2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cmdGrid, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.gridEdit, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lbl, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblCoinName, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblDrawCoin, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblDrawNoCoin, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblDrawNoNote, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblDrawNote, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblGridTotal, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblNoteName, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblTillCoin, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblTillNote, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picContainer, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtDrawCoin, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtDrawNote, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtEdit, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtTillCoin, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtTillNote, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'cmdDeclation
    '
    Me.cmdDeclation.BackColor = System.Drawing.SystemColors.Control
    Me.cmdDeclation.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdDeclation.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdDeclation.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdDeclation.Location = New System.Drawing.Point(505, 3)
    Me.cmdDeclation.Name = "cmdDeclation"
    Me.cmdDeclation.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdDeclation.Size = New System.Drawing.Size(82, 30)
    Me.cmdDeclation.TabIndex = 44
    Me.cmdDeclation.TabStop = False
    Me.cmdDeclation.Text = "&Declaration"
    Me.cmdDeclation.UseVisualStyleBackColor = False
    '
    'cmdCash
    '
    Me.cmdCash.BackColor = System.Drawing.SystemColors.Control
    Me.cmdCash.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdCash.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdCash.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdCash.Location = New System.Drawing.Point(170, 3)
    Me.cmdCash.Name = "cmdCash"
    Me.cmdCash.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdCash.Size = New System.Drawing.Size(82, 30)
    Me.cmdCash.TabIndex = 48
    Me.cmdCash.TabStop = False
    Me.cmdCash.Text = "&Cash"
    Me.cmdCash.UseVisualStyleBackColor = False
    '
    '_cmdGrid_0
    '
    Me._cmdGrid_0.BackColor = System.Drawing.SystemColors.Control
    Me._cmdGrid_0.Cursor = System.Windows.Forms.Cursors.Default
    Me._cmdGrid_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._cmdGrid_0.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdGrid.SetIndex(Me._cmdGrid_0, CType(0, Short))
    Me._cmdGrid_0.Location = New System.Drawing.Point(253, 3)
    Me._cmdGrid_0.Name = "_cmdGrid_0"
    Me._cmdGrid_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._cmdGrid_0.Size = New System.Drawing.Size(82, 30)
    Me._cmdGrid_0.TabIndex = 47
    Me._cmdGrid_0.TabStop = False
    Me._cmdGrid_0.Text = "C&ards"
    Me._cmdGrid_0.UseVisualStyleBackColor = False
    '
    '_cmdGrid_1
    '
    Me._cmdGrid_1.BackColor = System.Drawing.SystemColors.Control
    Me._cmdGrid_1.Cursor = System.Windows.Forms.Cursors.Default
    Me._cmdGrid_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._cmdGrid_1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdGrid.SetIndex(Me._cmdGrid_1, CType(1, Short))
    Me._cmdGrid_1.Location = New System.Drawing.Point(337, 3)
    Me._cmdGrid_1.Name = "_cmdGrid_1"
    Me._cmdGrid_1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._cmdGrid_1.Size = New System.Drawing.Size(82, 30)
    Me._cmdGrid_1.TabIndex = 46
    Me._cmdGrid_1.TabStop = False
    Me._cmdGrid_1.Text = "Che&ques"
    Me._cmdGrid_1.UseVisualStyleBackColor = False
    '
    '_cmdGrid_2
    '
    Me._cmdGrid_2.BackColor = System.Drawing.SystemColors.Control
    Me._cmdGrid_2.Cursor = System.Windows.Forms.Cursors.Default
    Me._cmdGrid_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._cmdGrid_2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdGrid.SetIndex(Me._cmdGrid_2, CType(2, Short))
    Me._cmdGrid_2.Location = New System.Drawing.Point(421, 3)
    Me._cmdGrid_2.Name = "_cmdGrid_2"
    Me._cmdGrid_2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._cmdGrid_2.Size = New System.Drawing.Size(82, 30)
    Me._cmdGrid_2.TabIndex = 45
    Me._cmdGrid_2.TabStop = False
    Me._cmdGrid_2.Text = "&Payouts"
    Me._cmdGrid_2.UseVisualStyleBackColor = False
    '
    'cmdExit
    '
    Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
    Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
    Me.cmdExit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdExit.Location = New System.Drawing.Point(589, 3)
    Me.cmdExit.Name = "cmdExit"
    Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cmdExit.Size = New System.Drawing.Size(82, 30)
    Me.cmdExit.TabIndex = 43
    Me.cmdExit.TabStop = False
    Me.cmdExit.Text = "E&xit"
    Me.cmdExit.UseVisualStyleBackColor = False
    '
    '_picContainer_2
    '
    Me._picContainer_2.BackColor = System.Drawing.SystemColors.Window
    Me._picContainer_2.Controls.Add(Me._txtEdit_2)
    Me._picContainer_2.Controls.Add(Me._gridEdit_2)
    Me._picContainer_2.Controls.Add(Me._lblGridTotal_2)
    Me._picContainer_2.Controls.Add(Me._lbl_3)
    Me._picContainer_2.Cursor = System.Windows.Forms.Cursors.Default
    Me._picContainer_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._picContainer_2.ForeColor = System.Drawing.SystemColors.WindowText
    Me.picContainer.SetIndex(Me._picContainer_2, CType(2, Short))
    Me._picContainer_2.Location = New System.Drawing.Point(552, 51)
    Me._picContainer_2.Name = "_picContainer_2"
    Me._picContainer_2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._picContainer_2.Size = New System.Drawing.Size(124, 382)
    Me._picContainer_2.TabIndex = 6
    Me._picContainer_2.TabStop = True
    '
    '_txtEdit_2
    '
    Me._txtEdit_2.AcceptsReturn = True
    Me._txtEdit_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
    Me._txtEdit_2.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me._txtEdit_2.Cursor = System.Windows.Forms.Cursors.IBeam
    Me._txtEdit_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._txtEdit_2.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtEdit.SetIndex(Me._txtEdit_2, CType(2, Short))
    Me._txtEdit_2.Location = New System.Drawing.Point(24, 300)
    Me._txtEdit_2.MaxLength = 7
    Me._txtEdit_2.Name = "_txtEdit_2"
    Me._txtEdit_2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._txtEdit_2.Size = New System.Drawing.Size(55, 16)
    Me._txtEdit_2.TabIndex = 38
    Me._txtEdit_2.TabStop = False
    Me._txtEdit_2.Tag = "0"
    Me._txtEdit_2.Text = "0"
    Me._txtEdit_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me._txtEdit_2.Visible = False
    '
    '_gridEdit_2
    '
    Me.gridEdit.SetIndex(Me._gridEdit_2, 2)
    Me._gridEdit_2.Location = New System.Drawing.Point(6, 18)
    Me._gridEdit_2.Name = "_gridEdit_2"
    Me._gridEdit_2.OcxState = CType(resources.GetObject("_gridEdit_2.OcxState"), System.Windows.Forms.AxHost.State)
    Me._gridEdit_2.Size = New System.Drawing.Size(112, 268)
    Me._gridEdit_2.TabIndex = 39
    '
    '_lblGridTotal_2
    '
    Me._lblGridTotal_2.BackColor = System.Drawing.Color.Transparent
    Me._lblGridTotal_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me._lblGridTotal_2.Cursor = System.Windows.Forms.Cursors.Default
    Me._lblGridTotal_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lblGridTotal_2.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lblGridTotal.SetIndex(Me._lblGridTotal_2, CType(2, Short))
    Me._lblGridTotal_2.Location = New System.Drawing.Point(6, 339)
    Me._lblGridTotal_2.Name = "_lblGridTotal_2"
    Me._lblGridTotal_2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lblGridTotal_2.Size = New System.Drawing.Size(112, 14)
    Me._lblGridTotal_2.TabIndex = 40
    Me._lblGridTotal_2.Text = "0.00"
    Me._lblGridTotal_2.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    '_lbl_3
    '
    Me._lbl_3.BackColor = System.Drawing.Color.Transparent
    Me._lbl_3.Cursor = System.Windows.Forms.Cursors.Default
    Me._lbl_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lbl_3.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lbl.SetIndex(Me._lbl_3, CType(3, Short))
    Me._lbl_3.Location = New System.Drawing.Point(3, 0)
    Me._lbl_3.Name = "_lbl_3"
    Me._lbl_3.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lbl_3.Size = New System.Drawing.Size(205, 19)
    Me._lbl_3.TabIndex = 7
    Me._lbl_3.Text = "Payouts"
    '
    '_picContainer_1
    '
    Me._picContainer_1.BackColor = System.Drawing.SystemColors.Window
    Me._picContainer_1.Controls.Add(Me._txtEdit_1)
    Me._picContainer_1.Controls.Add(Me._gridEdit_1)
    Me._picContainer_1.Controls.Add(Me._lblGridTotal_1)
    Me._picContainer_1.Controls.Add(Me._lbl_2)
    Me._picContainer_1.Cursor = System.Windows.Forms.Cursors.Default
    Me._picContainer_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._picContainer_1.ForeColor = System.Drawing.SystemColors.WindowText
    Me.picContainer.SetIndex(Me._picContainer_1, CType(1, Short))
    Me._picContainer_1.Location = New System.Drawing.Point(423, 51)
    Me._picContainer_1.Name = "_picContainer_1"
    Me._picContainer_1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._picContainer_1.Size = New System.Drawing.Size(124, 382)
    Me._picContainer_1.TabIndex = 4
    Me._picContainer_1.TabStop = True
    '
    '_txtEdit_1
    '
    Me._txtEdit_1.AcceptsReturn = True
    Me._txtEdit_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
    Me._txtEdit_1.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me._txtEdit_1.Cursor = System.Windows.Forms.Cursors.IBeam
    Me._txtEdit_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._txtEdit_1.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtEdit.SetIndex(Me._txtEdit_1, CType(1, Short))
    Me._txtEdit_1.Location = New System.Drawing.Point(24, 300)
    Me._txtEdit_1.MaxLength = 7
    Me._txtEdit_1.Name = "_txtEdit_1"
    Me._txtEdit_1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._txtEdit_1.Size = New System.Drawing.Size(55, 16)
    Me._txtEdit_1.TabIndex = 35
    Me._txtEdit_1.TabStop = False
    Me._txtEdit_1.Tag = "0"
    Me._txtEdit_1.Text = "0"
    Me._txtEdit_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me._txtEdit_1.Visible = False
    '
    '_gridEdit_1
    '
    Me.gridEdit.SetIndex(Me._gridEdit_1, 1)
    Me._gridEdit_1.Location = New System.Drawing.Point(6, 18)
    Me._gridEdit_1.Name = "_gridEdit_1"
    Me._gridEdit_1.OcxState = CType(resources.GetObject("_gridEdit_1.OcxState"), System.Windows.Forms.AxHost.State)
    Me._gridEdit_1.Size = New System.Drawing.Size(112, 268)
    Me._gridEdit_1.TabIndex = 36
    '
    '_lblGridTotal_1
    '
    Me._lblGridTotal_1.BackColor = System.Drawing.Color.Transparent
    Me._lblGridTotal_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me._lblGridTotal_1.Cursor = System.Windows.Forms.Cursors.Default
    Me._lblGridTotal_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lblGridTotal_1.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lblGridTotal.SetIndex(Me._lblGridTotal_1, CType(1, Short))
    Me._lblGridTotal_1.Location = New System.Drawing.Point(6, 339)
    Me._lblGridTotal_1.Name = "_lblGridTotal_1"
    Me._lblGridTotal_1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lblGridTotal_1.Size = New System.Drawing.Size(112, 14)
    Me._lblGridTotal_1.TabIndex = 37
    Me._lblGridTotal_1.Text = "0.00"
    Me._lblGridTotal_1.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    '_lbl_2
    '
    Me._lbl_2.BackColor = System.Drawing.Color.Transparent
    Me._lbl_2.Cursor = System.Windows.Forms.Cursors.Default
    Me._lbl_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lbl_2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lbl.SetIndex(Me._lbl_2, CType(2, Short))
    Me._lbl_2.Location = New System.Drawing.Point(3, 0)
    Me._lbl_2.Name = "_lbl_2"
    Me._lbl_2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lbl_2.Size = New System.Drawing.Size(205, 19)
    Me._lbl_2.TabIndex = 5
    Me._lbl_2.Text = "Cheques"
    '
    '_picContainer_0
    '
    Me._picContainer_0.BackColor = System.Drawing.SystemColors.Window
    Me._picContainer_0.Controls.Add(Me._txtEdit_0)
    Me._picContainer_0.Controls.Add(Me._gridEdit_0)
    Me._picContainer_0.Controls.Add(Me._lblGridTotal_0)
    Me._picContainer_0.Controls.Add(Me._lbl_1)
    Me._picContainer_0.Cursor = System.Windows.Forms.Cursors.Default
    Me._picContainer_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._picContainer_0.ForeColor = System.Drawing.SystemColors.WindowText
    Me.picContainer.SetIndex(Me._picContainer_0, CType(0, Short))
    Me._picContainer_0.Location = New System.Drawing.Point(294, 51)
    Me._picContainer_0.Name = "_picContainer_0"
    Me._picContainer_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._picContainer_0.Size = New System.Drawing.Size(124, 382)
    Me._picContainer_0.TabIndex = 2
    Me._picContainer_0.TabStop = True
    '
    '_txtEdit_0
    '
    Me._txtEdit_0.AcceptsReturn = True
    Me._txtEdit_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
    Me._txtEdit_0.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me._txtEdit_0.Cursor = System.Windows.Forms.Cursors.IBeam
    Me._txtEdit_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._txtEdit_0.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtEdit.SetIndex(Me._txtEdit_0, CType(0, Short))
    Me._txtEdit_0.Location = New System.Drawing.Point(33, 270)
    Me._txtEdit_0.MaxLength = 7
    Me._txtEdit_0.Name = "_txtEdit_0"
    Me._txtEdit_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._txtEdit_0.Size = New System.Drawing.Size(55, 16)
    Me._txtEdit_0.TabIndex = 32
    Me._txtEdit_0.TabStop = False
    Me._txtEdit_0.Tag = "0"
    Me._txtEdit_0.Text = "0"
    Me._txtEdit_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    Me._txtEdit_0.Visible = False
    '
    '_gridEdit_0
    '
    Me.gridEdit.SetIndex(Me._gridEdit_0, 0)
    Me._gridEdit_0.Location = New System.Drawing.Point(6, 18)
    Me._gridEdit_0.Name = "_gridEdit_0"
    Me._gridEdit_0.OcxState = CType(resources.GetObject("_gridEdit_0.OcxState"), System.Windows.Forms.AxHost.State)
    Me._gridEdit_0.Size = New System.Drawing.Size(112, 268)
    Me._gridEdit_0.TabIndex = 33
    '
    '_lblGridTotal_0
    '
    Me._lblGridTotal_0.BackColor = System.Drawing.Color.Transparent
    Me._lblGridTotal_0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me._lblGridTotal_0.Cursor = System.Windows.Forms.Cursors.Default
    Me._lblGridTotal_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lblGridTotal_0.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lblGridTotal.SetIndex(Me._lblGridTotal_0, CType(0, Short))
    Me._lblGridTotal_0.Location = New System.Drawing.Point(6, 288)
    Me._lblGridTotal_0.Name = "_lblGridTotal_0"
    Me._lblGridTotal_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lblGridTotal_0.Size = New System.Drawing.Size(112, 14)
    Me._lblGridTotal_0.TabIndex = 34
    Me._lblGridTotal_0.Text = "0.00"
    Me._lblGridTotal_0.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    '_lbl_1
    '
    Me._lbl_1.BackColor = System.Drawing.Color.Transparent
    Me._lbl_1.Cursor = System.Windows.Forms.Cursors.Default
    Me._lbl_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lbl_1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lbl.SetIndex(Me._lbl_1, CType(1, Short))
    Me._lbl_1.Location = New System.Drawing.Point(3, 0)
    Me._lbl_1.Name = "_lbl_1"
    Me._lbl_1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lbl_1.Size = New System.Drawing.Size(205, 19)
    Me._lbl_1.TabIndex = 3
    Me._lbl_1.Text = "Cards"
    '
    'picCash
    '
    Me.picCash.BackColor = System.Drawing.SystemColors.Window
    Me.picCash.Controls.Add(Me._txtTillNote_0)
    Me.picCash.Controls.Add(Me._txtDrawNote_0)
    Me.picCash.Controls.Add(Me._txtDrawCoin_0)
    Me.picCash.Controls.Add(Me._txtTillCoin_0)
    Me.picCash.Controls.Add(Me._lblTillNote_0)
    Me.picCash.Controls.Add(Me._lblTillCoin_0)
    Me.picCash.Controls.Add(Me._lblNoteName_0)
    Me.picCash.Controls.Add(Me._lblDrawNote_0)
    Me.picCash.Controls.Add(Me._lblDrawNoNote_0)
    Me.picCash.Controls.Add(Me._lblDrawNoCoin_0)
    Me.picCash.Controls.Add(Me._lblDrawCoin_0)
    Me.picCash.Controls.Add(Me._lblCoinName_0)
    Me.picCash.Controls.Add(Me.lblTill)
    Me.picCash.Controls.Add(Me.lblDraw)
    Me.picCash.Controls.Add(Me.lblNetCash)
    Me.picCash.Controls.Add(Me.lblNetCashName)
    Me.picCash.Controls.Add(Me.lblFloat)
    Me.picCash.Controls.Add(Me.lblFloatName)
    Me.picCash.Controls.Add(Me.lblGrossCashName)
    Me.picCash.Controls.Add(Me.lblGrossCash)
    Me.picCash.Controls.Add(Me.lblDrawNotesTotal)
    Me.picCash.Controls.Add(Me.lblTillNotesTotal)
    Me.picCash.Controls.Add(Me.lblTextNotesTotal)
    Me.picCash.Controls.Add(Me.lblTextCoinsTotal)
    Me.picCash.Controls.Add(Me.lblTillCoinsTotal)
    Me.picCash.Controls.Add(Me.lblDrawCoinsTotal)
    Me.picCash.Controls.Add(Me._lbl_0)
    Me.picCash.Cursor = System.Windows.Forms.Cursors.Default
    Me.picCash.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.picCash.ForeColor = System.Drawing.SystemColors.WindowText
    Me.picCash.Location = New System.Drawing.Point(3, 51)
    Me.picCash.Name = "picCash"
    Me.picCash.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.picCash.Size = New System.Drawing.Size(283, 451)
    Me.picCash.TabIndex = 0
    Me.picCash.TabStop = True
    '
    '_txtTillNote_0
    '
    Me._txtTillNote_0.AcceptsReturn = True
    Me._txtTillNote_0.BackColor = System.Drawing.SystemColors.Window
    Me._txtTillNote_0.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me._txtTillNote_0.Cursor = System.Windows.Forms.Cursors.IBeam
    Me._txtTillNote_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._txtTillNote_0.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtTillNote.SetIndex(Me._txtTillNote_0, CType(0, Short))
    Me._txtTillNote_0.Location = New System.Drawing.Point(72, 189)
    Me._txtTillNote_0.MaxLength = 3
    Me._txtTillNote_0.Name = "_txtTillNote_0"
    Me._txtTillNote_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._txtTillNote_0.Size = New System.Drawing.Size(28, 13)
    Me._txtTillNote_0.TabIndex = 11
    Me._txtTillNote_0.Text = "0"
    Me._txtTillNote_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    '_txtDrawNote_0
    '
    Me._txtDrawNote_0.AcceptsReturn = True
    Me._txtDrawNote_0.BackColor = System.Drawing.SystemColors.Window
    Me._txtDrawNote_0.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me._txtDrawNote_0.Cursor = System.Windows.Forms.Cursors.IBeam
    Me._txtDrawNote_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._txtDrawNote_0.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtDrawNote.SetIndex(Me._txtDrawNote_0, CType(0, Short))
    Me._txtDrawNote_0.Location = New System.Drawing.Point(159, 189)
    Me._txtDrawNote_0.MaxLength = 3
    Me._txtDrawNote_0.Name = "_txtDrawNote_0"
    Me._txtDrawNote_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._txtDrawNote_0.Size = New System.Drawing.Size(28, 13)
    Me._txtDrawNote_0.TabIndex = 10
    Me._txtDrawNote_0.Text = "0"
    Me._txtDrawNote_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    '_txtDrawCoin_0
    '
    Me._txtDrawCoin_0.AcceptsReturn = True
    Me._txtDrawCoin_0.BackColor = System.Drawing.SystemColors.Window
    Me._txtDrawCoin_0.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me._txtDrawCoin_0.Cursor = System.Windows.Forms.Cursors.IBeam
    Me._txtDrawCoin_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._txtDrawCoin_0.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtDrawCoin.SetIndex(Me._txtDrawCoin_0, CType(0, Short))
    Me._txtDrawCoin_0.Location = New System.Drawing.Point(162, 39)
    Me._txtDrawCoin_0.MaxLength = 3
    Me._txtDrawCoin_0.Name = "_txtDrawCoin_0"
    Me._txtDrawCoin_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._txtDrawCoin_0.Size = New System.Drawing.Size(28, 13)
    Me._txtDrawCoin_0.TabIndex = 9
    Me._txtDrawCoin_0.Text = "0"
    Me._txtDrawCoin_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    '_txtTillCoin_0
    '
    Me._txtTillCoin_0.AcceptsReturn = True
    Me._txtTillCoin_0.BackColor = System.Drawing.SystemColors.Window
    Me._txtTillCoin_0.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me._txtTillCoin_0.Cursor = System.Windows.Forms.Cursors.IBeam
    Me._txtTillCoin_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._txtTillCoin_0.ForeColor = System.Drawing.SystemColors.WindowText
    Me.txtTillCoin.SetIndex(Me._txtTillCoin_0, CType(0, Short))
    Me._txtTillCoin_0.Location = New System.Drawing.Point(75, 39)
    Me._txtTillCoin_0.MaxLength = 3
    Me._txtTillCoin_0.Name = "_txtTillCoin_0"
    Me._txtTillCoin_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._txtTillCoin_0.Size = New System.Drawing.Size(28, 13)
    Me._txtTillCoin_0.TabIndex = 8
    Me._txtTillCoin_0.Text = "0"
    Me._txtTillCoin_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    '_lblTillNote_0
    '
    Me._lblTillNote_0.BackColor = System.Drawing.SystemColors.Control
    Me._lblTillNote_0.Cursor = System.Windows.Forms.Cursors.Default
    Me._lblTillNote_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lblTillNote_0.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblTillNote.SetIndex(Me._lblTillNote_0, CType(0, Short))
    Me._lblTillNote_0.Location = New System.Drawing.Point(105, 189)
    Me._lblTillNote_0.Name = "_lblTillNote_0"
    Me._lblTillNote_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lblTillNote_0.Size = New System.Drawing.Size(49, 13)
    Me._lblTillNote_0.TabIndex = 42
    Me._lblTillNote_0.Text = "0.00"
    Me._lblTillNote_0.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    '_lblTillCoin_0
    '
    Me._lblTillCoin_0.BackColor = System.Drawing.SystemColors.Control
    Me._lblTillCoin_0.Cursor = System.Windows.Forms.Cursors.Default
    Me._lblTillCoin_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lblTillCoin_0.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblTillCoin.SetIndex(Me._lblTillCoin_0, CType(0, Short))
    Me._lblTillCoin_0.Location = New System.Drawing.Point(105, 39)
    Me._lblTillCoin_0.Name = "_lblTillCoin_0"
    Me._lblTillCoin_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lblTillCoin_0.Size = New System.Drawing.Size(49, 13)
    Me._lblTillCoin_0.TabIndex = 41
    Me._lblTillCoin_0.Text = "0.00"
    Me._lblTillCoin_0.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    '_lblNoteName_0
    '
    Me._lblNoteName_0.BackColor = System.Drawing.Color.Transparent
    Me._lblNoteName_0.Cursor = System.Windows.Forms.Cursors.Default
    Me._lblNoteName_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lblNoteName_0.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblNoteName.SetIndex(Me._lblNoteName_0, CType(0, Short))
    Me._lblNoteName_0.Location = New System.Drawing.Point(0, 189)
    Me._lblNoteName_0.Name = "_lblNoteName_0"
    Me._lblNoteName_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lblNoteName_0.Size = New System.Drawing.Size(67, 13)
    Me._lblNoteName_0.TabIndex = 31
    Me._lblNoteName_0.Text = "Label1"
    Me._lblNoteName_0.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    '_lblDrawNote_0
    '
    Me._lblDrawNote_0.BackColor = System.Drawing.SystemColors.Control
    Me._lblDrawNote_0.Cursor = System.Windows.Forms.Cursors.Default
    Me._lblDrawNote_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lblDrawNote_0.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblDrawNote.SetIndex(Me._lblDrawNote_0, CType(0, Short))
    Me._lblDrawNote_0.Location = New System.Drawing.Point(216, 189)
    Me._lblDrawNote_0.Name = "_lblDrawNote_0"
    Me._lblDrawNote_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lblDrawNote_0.Size = New System.Drawing.Size(49, 13)
    Me._lblDrawNote_0.TabIndex = 30
    Me._lblDrawNote_0.Text = "0.00"
    Me._lblDrawNote_0.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    '_lblDrawNoNote_0
    '
    Me._lblDrawNoNote_0.BackColor = System.Drawing.SystemColors.Control
    Me._lblDrawNoNote_0.Cursor = System.Windows.Forms.Cursors.Default
    Me._lblDrawNoNote_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lblDrawNoNote_0.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblDrawNoNote.SetIndex(Me._lblDrawNoNote_0, CType(0, Short))
    Me._lblDrawNoNote_0.Location = New System.Drawing.Point(189, 189)
    Me._lblDrawNoNote_0.Name = "_lblDrawNoNote_0"
    Me._lblDrawNoNote_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lblDrawNoNote_0.Size = New System.Drawing.Size(25, 13)
    Me._lblDrawNoNote_0.TabIndex = 29
    Me._lblDrawNoNote_0.Text = "x100"
    Me._lblDrawNoNote_0.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    '_lblDrawNoCoin_0
    '
    Me._lblDrawNoCoin_0.BackColor = System.Drawing.SystemColors.Control
    Me._lblDrawNoCoin_0.Cursor = System.Windows.Forms.Cursors.Default
    Me._lblDrawNoCoin_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lblDrawNoCoin_0.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblDrawNoCoin.SetIndex(Me._lblDrawNoCoin_0, CType(0, Short))
    Me._lblDrawNoCoin_0.Location = New System.Drawing.Point(192, 39)
    Me._lblDrawNoCoin_0.Name = "_lblDrawNoCoin_0"
    Me._lblDrawNoCoin_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lblDrawNoCoin_0.Size = New System.Drawing.Size(25, 13)
    Me._lblDrawNoCoin_0.TabIndex = 28
    Me._lblDrawNoCoin_0.Text = "x100"
    Me._lblDrawNoCoin_0.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    '_lblDrawCoin_0
    '
    Me._lblDrawCoin_0.BackColor = System.Drawing.SystemColors.Control
    Me._lblDrawCoin_0.Cursor = System.Windows.Forms.Cursors.Default
    Me._lblDrawCoin_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lblDrawCoin_0.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblDrawCoin.SetIndex(Me._lblDrawCoin_0, CType(0, Short))
    Me._lblDrawCoin_0.Location = New System.Drawing.Point(219, 39)
    Me._lblDrawCoin_0.Name = "_lblDrawCoin_0"
    Me._lblDrawCoin_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lblDrawCoin_0.Size = New System.Drawing.Size(49, 13)
    Me._lblDrawCoin_0.TabIndex = 27
    Me._lblDrawCoin_0.Text = "0.00"
    Me._lblDrawCoin_0.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    '_lblCoinName_0
    '
    Me._lblCoinName_0.BackColor = System.Drawing.Color.Transparent
    Me._lblCoinName_0.Cursor = System.Windows.Forms.Cursors.Default
    Me._lblCoinName_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lblCoinName_0.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblCoinName.SetIndex(Me._lblCoinName_0, CType(0, Short))
    Me._lblCoinName_0.Location = New System.Drawing.Point(3, 39)
    Me._lblCoinName_0.Name = "_lblCoinName_0"
    Me._lblCoinName_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lblCoinName_0.Size = New System.Drawing.Size(67, 13)
    Me._lblCoinName_0.TabIndex = 26
    Me._lblCoinName_0.Text = "Label1"
    Me._lblCoinName_0.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'lblTill
    '
    Me.lblTill.BackColor = System.Drawing.Color.Blue
    Me.lblTill.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblTill.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblTill.ForeColor = System.Drawing.Color.White
    Me.lblTill.Location = New System.Drawing.Point(72, 24)
    Me.lblTill.Name = "lblTill"
    Me.lblTill.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblTill.Size = New System.Drawing.Size(83, 13)
    Me.lblTill.TabIndex = 25
    Me.lblTill.Text = "Till"
    Me.lblTill.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'lblDraw
    '
    Me.lblDraw.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.lblDraw.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblDraw.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblDraw.ForeColor = System.Drawing.Color.White
    Me.lblDraw.Location = New System.Drawing.Point(162, 24)
    Me.lblDraw.Name = "lblDraw"
    Me.lblDraw.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblDraw.Size = New System.Drawing.Size(107, 13)
    Me.lblDraw.TabIndex = 24
    Me.lblDraw.Text = "Draw"
    Me.lblDraw.TextAlign = System.Drawing.ContentAlignment.TopCenter
    '
    'lblNetCash
    '
    Me.lblNetCash.BackColor = System.Drawing.Color.Transparent
    Me.lblNetCash.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.lblNetCash.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblNetCash.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblNetCash.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lblNetCash.Location = New System.Drawing.Point(165, 285)
    Me.lblNetCash.Name = "lblNetCash"
    Me.lblNetCash.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblNetCash.Size = New System.Drawing.Size(121, 14)
    Me.lblNetCash.TabIndex = 23
    Me.lblNetCash.Text = "0.00"
    Me.lblNetCash.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'lblNetCashName
    '
    Me.lblNetCashName.BackColor = System.Drawing.Color.Transparent
    Me.lblNetCashName.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblNetCashName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblNetCashName.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lblNetCashName.Location = New System.Drawing.Point(-6, 288)
    Me.lblNetCashName.Name = "lblNetCashName"
    Me.lblNetCashName.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblNetCashName.Size = New System.Drawing.Size(73, 14)
    Me.lblNetCashName.TabIndex = 22
    Me.lblNetCashName.Text = "Net Cash"
    Me.lblNetCashName.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'lblFloat
    '
    Me.lblFloat.BackColor = System.Drawing.Color.Transparent
    Me.lblFloat.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblFloat.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblFloat.ForeColor = System.Drawing.Color.Red
    Me.lblFloat.Location = New System.Drawing.Point(165, 267)
    Me.lblFloat.Name = "lblFloat"
    Me.lblFloat.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblFloat.Size = New System.Drawing.Size(121, 14)
    Me.lblFloat.TabIndex = 21
    Me.lblFloat.Text = "0.00"
    Me.lblFloat.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'lblFloatName
    '
    Me.lblFloatName.BackColor = System.Drawing.Color.Transparent
    Me.lblFloatName.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblFloatName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblFloatName.ForeColor = System.Drawing.Color.Red
    Me.lblFloatName.Location = New System.Drawing.Point(-6, 270)
    Me.lblFloatName.Name = "lblFloatName"
    Me.lblFloatName.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblFloatName.Size = New System.Drawing.Size(73, 14)
    Me.lblFloatName.TabIndex = 20
    Me.lblFloatName.Text = "Less Float"
    Me.lblFloatName.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'lblGrossCashName
    '
    Me.lblGrossCashName.BackColor = System.Drawing.Color.Transparent
    Me.lblGrossCashName.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblGrossCashName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblGrossCashName.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lblGrossCashName.Location = New System.Drawing.Point(-6, 252)
    Me.lblGrossCashName.Name = "lblGrossCashName"
    Me.lblGrossCashName.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblGrossCashName.Size = New System.Drawing.Size(73, 14)
    Me.lblGrossCashName.TabIndex = 19
    Me.lblGrossCashName.Text = "Gross Cash"
    Me.lblGrossCashName.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'lblGrossCash
    '
    Me.lblGrossCash.BackColor = System.Drawing.Color.Transparent
    Me.lblGrossCash.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblGrossCash.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblGrossCash.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lblGrossCash.Location = New System.Drawing.Point(165, 249)
    Me.lblGrossCash.Name = "lblGrossCash"
    Me.lblGrossCash.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblGrossCash.Size = New System.Drawing.Size(121, 14)
    Me.lblGrossCash.TabIndex = 18
    Me.lblGrossCash.Text = "0.00"
    Me.lblGrossCash.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'lblDrawNotesTotal
    '
    Me.lblDrawNotesTotal.BackColor = System.Drawing.SystemColors.Control
    Me.lblDrawNotesTotal.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblDrawNotesTotal.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblDrawNotesTotal.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lblDrawNotesTotal.Location = New System.Drawing.Point(165, 228)
    Me.lblDrawNotesTotal.Name = "lblDrawNotesTotal"
    Me.lblDrawNotesTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblDrawNotesTotal.Size = New System.Drawing.Size(121, 14)
    Me.lblDrawNotesTotal.TabIndex = 17
    Me.lblDrawNotesTotal.Text = "0.00"
    Me.lblDrawNotesTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'lblTillNotesTotal
    '
    Me.lblTillNotesTotal.BackColor = System.Drawing.SystemColors.Control
    Me.lblTillNotesTotal.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblTillNotesTotal.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblTillNotesTotal.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lblTillNotesTotal.Location = New System.Drawing.Point(69, 228)
    Me.lblTillNotesTotal.Name = "lblTillNotesTotal"
    Me.lblTillNotesTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblTillNotesTotal.Size = New System.Drawing.Size(88, 14)
    Me.lblTillNotesTotal.TabIndex = 16
    Me.lblTillNotesTotal.Text = "0.00"
    Me.lblTillNotesTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'lblTextNotesTotal
    '
    Me.lblTextNotesTotal.BackColor = System.Drawing.Color.Transparent
    Me.lblTextNotesTotal.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblTextNotesTotal.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblTextNotesTotal.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lblTextNotesTotal.Location = New System.Drawing.Point(-6, 228)
    Me.lblTextNotesTotal.Name = "lblTextNotesTotal"
    Me.lblTextNotesTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblTextNotesTotal.Size = New System.Drawing.Size(73, 14)
    Me.lblTextNotesTotal.TabIndex = 15
    Me.lblTextNotesTotal.Text = "Notes Total"
    Me.lblTextNotesTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'lblTextCoinsTotal
    '
    Me.lblTextCoinsTotal.BackColor = System.Drawing.Color.Transparent
    Me.lblTextCoinsTotal.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblTextCoinsTotal.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblTextCoinsTotal.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lblTextCoinsTotal.Location = New System.Drawing.Point(-6, 210)
    Me.lblTextCoinsTotal.Name = "lblTextCoinsTotal"
    Me.lblTextCoinsTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblTextCoinsTotal.Size = New System.Drawing.Size(73, 14)
    Me.lblTextCoinsTotal.TabIndex = 14
    Me.lblTextCoinsTotal.Text = "Coins Total"
    Me.lblTextCoinsTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'lblTillCoinsTotal
    '
    Me.lblTillCoinsTotal.BackColor = System.Drawing.SystemColors.Control
    Me.lblTillCoinsTotal.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblTillCoinsTotal.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblTillCoinsTotal.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lblTillCoinsTotal.Location = New System.Drawing.Point(69, 210)
    Me.lblTillCoinsTotal.Name = "lblTillCoinsTotal"
    Me.lblTillCoinsTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblTillCoinsTotal.Size = New System.Drawing.Size(88, 14)
    Me.lblTillCoinsTotal.TabIndex = 13
    Me.lblTillCoinsTotal.Text = "0.00"
    Me.lblTillCoinsTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    'lblDrawCoinsTotal
    '
    Me.lblDrawCoinsTotal.BackColor = System.Drawing.SystemColors.Control
    Me.lblDrawCoinsTotal.Cursor = System.Windows.Forms.Cursors.Default
    Me.lblDrawCoinsTotal.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblDrawCoinsTotal.ForeColor = System.Drawing.SystemColors.WindowText
    Me.lblDrawCoinsTotal.Location = New System.Drawing.Point(165, 210)
    Me.lblDrawCoinsTotal.Name = "lblDrawCoinsTotal"
    Me.lblDrawCoinsTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblDrawCoinsTotal.Size = New System.Drawing.Size(121, 14)
    Me.lblDrawCoinsTotal.TabIndex = 12
    Me.lblDrawCoinsTotal.Text = "0.00"
    Me.lblDrawCoinsTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
    '
    '_lbl_0
    '
    Me._lbl_0.BackColor = System.Drawing.Color.Transparent
    Me._lbl_0.Cursor = System.Windows.Forms.Cursors.Default
    Me._lbl_0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me._lbl_0.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lbl.SetIndex(Me._lbl_0, CType(0, Short))
    Me._lbl_0.Location = New System.Drawing.Point(3, 0)
    Me._lbl_0.Name = "_lbl_0"
    Me._lbl_0.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me._lbl_0.Size = New System.Drawing.Size(205, 19)
    Me._lbl_0.TabIndex = 1
    Me._lbl_0.Text = "Cash"
    '
    'Picture2
    '
    Me.Picture2.BackColor = System.Drawing.SystemColors.Window
    Me.Picture2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.Picture2.Cursor = System.Windows.Forms.Cursors.Default
    Me.Picture2.Dock = System.Windows.Forms.DockStyle.Top
    Me.Picture2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Picture2.ForeColor = System.Drawing.SystemColors.WindowText
    Me.Picture2.Image = CType(resources.GetObject("Picture2.Image"), System.Drawing.Image)
    Me.Picture2.Location = New System.Drawing.Point(0, 0)
    Me.Picture2.Name = "Picture2"
    Me.Picture2.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Picture2.Size = New System.Drawing.Size(680, 38)
    Me.Picture2.TabIndex = 49
    '
    'frmCashup
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
    Me.BackColor = System.Drawing.SystemColors.Control
    Me.ClientSize = New System.Drawing.Size(680, 516)
    Me.ControlBox = False
    Me.Controls.Add(Me.cmdDeclation)
    Me.Controls.Add(Me.cmdCash)
    Me.Controls.Add(Me._cmdGrid_0)
    Me.Controls.Add(Me._cmdGrid_1)
    Me.Controls.Add(Me._cmdGrid_2)
    Me.Controls.Add(Me.cmdExit)
    Me.Controls.Add(Me._picContainer_2)
    Me.Controls.Add(Me._picContainer_1)
    Me.Controls.Add(Me._picContainer_0)
    Me.Controls.Add(Me.picCash)
    Me.Controls.Add(Me.Picture2)
    Me.Cursor = System.Windows.Forms.Cursors.Default
    Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Location = New System.Drawing.Point(10, 36)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmCashup"
    Me.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ShowIcon = False
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = " "
    Me._picContainer_2.ResumeLayout(False)
    CType(Me._gridEdit_2, System.ComponentModel.ISupportInitialize).EndInit()
    Me._picContainer_1.ResumeLayout(False)
    CType(Me._gridEdit_1, System.ComponentModel.ISupportInitialize).EndInit()
    Me._picContainer_0.ResumeLayout(False)
    CType(Me._gridEdit_0, System.ComponentModel.ISupportInitialize).EndInit()
    Me.picCash.ResumeLayout(False)
    CType(Me.Picture2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cmdGrid, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.gridEdit, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lbl, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblCoinName, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblDrawCoin, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblDrawNoCoin, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblDrawNoNote, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblDrawNote, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblGridTotal, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblNoteName, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblTillCoin, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblTillNote, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picContainer, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtDrawCoin, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtDrawNote, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtEdit, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtTillCoin, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtTillNote, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
End Class
