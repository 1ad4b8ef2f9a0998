Partial Class frmSplitTenderDep
#Region "Windows Form Designer generated code "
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
    Public WithEvents cmdDeposit As System.Windows.Forms.Button
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents tmrForceFocus As System.Windows.Forms.Timer
    Public WithEvents txtAction As System.Windows.Forms.TextBox
    Public WithEvents picFinish As System.Windows.Forms.PictureBox
    Public WithEvents picExit As System.Windows.Forms.PictureBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lblDebit As System.Windows.Forms.Label
    Public WithEvents lblCredit As System.Windows.Forms.Label
    Public WithEvents lblChange As System.Windows.Forms.Label
    Public WithEvents imgChange As System.Windows.Forms.PictureBox
    Public WithEvents lblCheque As System.Windows.Forms.Label
    Public WithEvents lblCash As System.Windows.Forms.Label
    Public WithEvents lblDue As System.Windows.Forms.Label
    Public WithEvents imgDue As System.Windows.Forms.PictureBox
    Public WithEvents imgCredit As System.Windows.Forms.PictureBox
    Public WithEvents imgDebit As System.Windows.Forms.PictureBox
    Public WithEvents imgCheque As System.Windows.Forms.PictureBox
    Public WithEvents imgCash As System.Windows.Forms.PictureBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSplitTenderDep))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdDeposit = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.tmrForceFocus = New System.Windows.Forms.Timer(Me.components)
        Me.txtAction = New System.Windows.Forms.TextBox
        Me.picFinish = New System.Windows.Forms.PictureBox
        Me.picExit = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblDebit = New System.Windows.Forms.Label
        Me.lblCredit = New System.Windows.Forms.Label
        Me.lblChange = New System.Windows.Forms.Label
        Me.imgChange = New System.Windows.Forms.PictureBox
        Me.lblCheque = New System.Windows.Forms.Label
        Me.lblCash = New System.Windows.Forms.Label
        Me.lblDue = New System.Windows.Forms.Label
        Me.imgDue = New System.Windows.Forms.PictureBox
        Me.imgCredit = New System.Windows.Forms.PictureBox
        Me.imgDebit = New System.Windows.Forms.PictureBox
        Me.imgCheque = New System.Windows.Forms.PictureBox
        Me.imgCash = New System.Windows.Forms.PictureBox
        CType(Me.picFinish, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgChange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCredit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDebit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCheque, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCash, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdDeposit
        '
        Me.cmdDeposit.BackColor = System.Drawing.Color.White
        Me.cmdDeposit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDeposit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeposit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDeposit.Location = New System.Drawing.Point(320, 256)
        Me.cmdDeposit.Name = "cmdDeposit"
        Me.cmdDeposit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDeposit.Size = New System.Drawing.Size(81, 57)
        Me.cmdDeposit.TabIndex = 14
        Me.cmdDeposit.Text = "&Exit"
        Me.cmdDeposit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdDeposit.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.White
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(224, 256)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(81, 57)
        Me.cmdExit.TabIndex = 13
        Me.cmdExit.Text = "&Undo"
        Me.cmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'tmrForceFocus
        '
        Me.tmrForceFocus.Enabled = True
        Me.tmrForceFocus.Interval = 1000
        '
        'txtAction
        '
        Me.txtAction.AcceptsReturn = True
        Me.txtAction.BackColor = System.Drawing.SystemColors.Window
        Me.txtAction.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAction.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAction.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.txtAction.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAction.Location = New System.Drawing.Point(252, 540)
        Me.txtAction.MaxLength = 0
        Me.txtAction.Name = "txtAction"
        Me.txtAction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAction.Size = New System.Drawing.Size(137, 26)
        Me.txtAction.TabIndex = 8
        '
        'picFinish
        '
        Me.picFinish.BackColor = System.Drawing.SystemColors.Window
        Me.picFinish.Cursor = System.Windows.Forms.Cursors.Default
        Me.picFinish.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.picFinish.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picFinish.Location = New System.Drawing.Point(336, -40)
        Me.picFinish.Name = "picFinish"
        Me.picFinish.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picFinish.Size = New System.Drawing.Size(105, 45)
        Me.picFinish.TabIndex = 5
        Me.picFinish.TabStop = False
        Me.picFinish.Visible = False
        '
        'picExit
        '
        Me.picExit.BackColor = System.Drawing.SystemColors.Window
        Me.picExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.picExit.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.picExit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picExit.Location = New System.Drawing.Point(224, -40)
        Me.picExit.Name = "picExit"
        Me.picExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picExit.Size = New System.Drawing.Size(105, 45)
        Me.picExit.TabIndex = 0
        Me.picExit.TabStop = False
        Me.picExit.Visible = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Blue
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(226, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(102, 22)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = " Total"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Red
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(226, 90)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(102, 22)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = " Received"
        '
        'lblDebit
        '
        Me.lblDebit.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblDebit.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDebit.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDebit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDebit.Location = New System.Drawing.Point(20, 274)
        Me.lblDebit.Name = "lblDebit"
        Me.lblDebit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDebit.Size = New System.Drawing.Size(174, 29)
        Me.lblDebit.TabIndex = 7
        Me.lblDebit.Text = "0.00"
        Me.lblDebit.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCredit
        '
        Me.lblCredit.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblCredit.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCredit.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblCredit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCredit.Location = New System.Drawing.Point(20, 196)
        Me.lblCredit.Name = "lblCredit"
        Me.lblCredit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCredit.Size = New System.Drawing.Size(174, 29)
        Me.lblCredit.TabIndex = 6
        Me.lblCredit.Text = "0.00"
        Me.lblCredit.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblChange
        '
        Me.lblChange.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblChange.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblChange.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblChange.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChange.Location = New System.Drawing.Point(224, 116)
        Me.lblChange.Name = "lblChange"
        Me.lblChange.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblChange.Size = New System.Drawing.Size(174, 29)
        Me.lblChange.TabIndex = 4
        Me.lblChange.Text = "0.00"
        Me.lblChange.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'imgChange
        '
        Me.imgChange.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgChange.Image = CType(resources.GetObject("imgChange.Image"), System.Drawing.Image)
        Me.imgChange.Location = New System.Drawing.Point(216, 82)
        Me.imgChange.Name = "imgChange"
        Me.imgChange.Size = New System.Drawing.Size(192, 72)
        Me.imgChange.TabIndex = 16
        Me.imgChange.TabStop = False
        '
        'lblCheque
        '
        Me.lblCheque.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblCheque.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCheque.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblCheque.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCheque.Location = New System.Drawing.Point(18, 120)
        Me.lblCheque.Name = "lblCheque"
        Me.lblCheque.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCheque.Size = New System.Drawing.Size(174, 29)
        Me.lblCheque.TabIndex = 3
        Me.lblCheque.Text = "0.00"
        Me.lblCheque.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCash
        '
        Me.lblCash.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblCash.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCash.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblCash.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCash.Location = New System.Drawing.Point(20, 42)
        Me.lblCash.Name = "lblCash"
        Me.lblCash.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCash.Size = New System.Drawing.Size(174, 29)
        Me.lblCash.TabIndex = 2
        Me.lblCash.Text = "0.00"
        Me.lblCash.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDue
        '
        Me.lblDue.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblDue.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDue.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.lblDue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDue.Location = New System.Drawing.Point(227, 46)
        Me.lblDue.Name = "lblDue"
        Me.lblDue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDue.Size = New System.Drawing.Size(174, 29)
        Me.lblDue.TabIndex = 1
        Me.lblDue.Text = "0.00"
        Me.lblDue.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'imgDue
        '
        Me.imgDue.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDue.Image = CType(resources.GetObject("imgDue.Image"), System.Drawing.Image)
        Me.imgDue.Location = New System.Drawing.Point(218, 12)
        Me.imgDue.Name = "imgDue"
        Me.imgDue.Size = New System.Drawing.Size(192, 72)
        Me.imgDue.TabIndex = 17
        Me.imgDue.TabStop = False
        '
        'imgCredit
        '
        Me.imgCredit.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgCredit.Image = CType(resources.GetObject("imgCredit.Image"), System.Drawing.Image)
        Me.imgCredit.Location = New System.Drawing.Point(10, 164)
        Me.imgCredit.Name = "imgCredit"
        Me.imgCredit.Size = New System.Drawing.Size(192, 72)
        Me.imgCredit.TabIndex = 18
        Me.imgCredit.TabStop = False
        '
        'imgDebit
        '
        Me.imgDebit.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDebit.Image = CType(resources.GetObject("imgDebit.Image"), System.Drawing.Image)
        Me.imgDebit.Location = New System.Drawing.Point(10, 240)
        Me.imgDebit.Name = "imgDebit"
        Me.imgDebit.Size = New System.Drawing.Size(192, 72)
        Me.imgDebit.TabIndex = 19
        Me.imgDebit.TabStop = False
        '
        'imgCheque
        '
        Me.imgCheque.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgCheque.Image = CType(resources.GetObject("imgCheque.Image"), System.Drawing.Image)
        Me.imgCheque.Location = New System.Drawing.Point(8, 88)
        Me.imgCheque.Name = "imgCheque"
        Me.imgCheque.Size = New System.Drawing.Size(192, 72)
        Me.imgCheque.TabIndex = 20
        Me.imgCheque.TabStop = False
        '
        'imgCash
        '
        Me.imgCash.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgCash.Image = CType(resources.GetObject("imgCash.Image"), System.Drawing.Image)
        Me.imgCash.Location = New System.Drawing.Point(10, 10)
        Me.imgCash.Name = "imgCash"
        Me.imgCash.Size = New System.Drawing.Size(192, 72)
        Me.imgCash.TabIndex = 21
        Me.imgCash.TabStop = False
        '
        'frmSplitTenderDep
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(440, 330)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdDeposit)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.txtAction)
        Me.Controls.Add(Me.picFinish)
        Me.Controls.Add(Me.picExit)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblDebit)
        Me.Controls.Add(Me.lblCredit)
        Me.Controls.Add(Me.lblChange)
        Me.Controls.Add(Me.imgChange)
        Me.Controls.Add(Me.lblCheque)
        Me.Controls.Add(Me.lblCash)
        Me.Controls.Add(Me.lblDue)
        Me.Controls.Add(Me.imgDue)
        Me.Controls.Add(Me.imgCredit)
        Me.Controls.Add(Me.imgDebit)
        Me.Controls.Add(Me.imgCheque)
        Me.Controls.Add(Me.imgCash)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "frmSplitTenderDep"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Deposit Amount Tendering"
        CType(Me.picFinish, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picExit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgChange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCredit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDebit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCheque, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCash, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
