Partial Class frmSplitTenderBanq
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try 
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Public WithEvents cmdCheckout As System.Windows.Forms.Button
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdAccount As System.Windows.Forms.Button
	Public WithEvents tmrForceFocus As System.Windows.Forms.Timer
	Public WithEvents txtAction As System.Windows.Forms.TextBox
	Public WithEvents picFinish As System.Windows.Forms.PictureBox
	Public WithEvents picExit As System.Windows.Forms.PictureBox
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
	<System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSplitTenderBanq))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdCheckout = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdAccount = New System.Windows.Forms.Button()
        Me.tmrForceFocus = New System.Windows.Forms.Timer(Me.components)
        Me.txtAction = New System.Windows.Forms.TextBox()
        Me.picFinish = New System.Windows.Forms.PictureBox()
        Me.picExit = New System.Windows.Forms.PictureBox()
        Me.lblDebit = New System.Windows.Forms.Label()
        Me.lblCredit = New System.Windows.Forms.Label()
        Me.lblChange = New System.Windows.Forms.Label()
        Me.imgChange = New System.Windows.Forms.PictureBox()
        Me.lblCheque = New System.Windows.Forms.Label()
        Me.lblCash = New System.Windows.Forms.Label()
        Me.lblDue = New System.Windows.Forms.Label()
        Me.imgDue = New System.Windows.Forms.PictureBox()
        Me.imgCredit = New System.Windows.Forms.PictureBox()
        Me.imgDebit = New System.Windows.Forms.PictureBox()
        Me.imgCheque = New System.Windows.Forms.PictureBox()
        Me.imgCash = New System.Windows.Forms.PictureBox()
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
        'cmdCheckout
        '
        Me.cmdCheckout.BackColor = System.Drawing.Color.White
        Me.cmdCheckout.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCheckout.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCheckout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCheckout.Location = New System.Drawing.Point(320, 256)
        Me.cmdCheckout.Name = "cmdCheckout"
        Me.cmdCheckout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCheckout.Size = New System.Drawing.Size(81, 57)
        Me.cmdCheckout.TabIndex = 13
        Me.cmdCheckout.Text = "&Exit"
        Me.cmdCheckout.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdCheckout.UseVisualStyleBackColor = False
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
        Me.cmdExit.TabIndex = 12
        Me.cmdExit.Text = "&Undo"
        Me.cmdExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdAccount
        '
        Me.cmdAccount.BackColor = System.Drawing.Color.White
        Me.cmdAccount.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAccount.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAccount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAccount.Location = New System.Drawing.Point(320, 184)
        Me.cmdAccount.Name = "cmdAccount"
        Me.cmdAccount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAccount.Size = New System.Drawing.Size(81, 57)
        Me.cmdAccount.TabIndex = 11
        Me.cmdAccount.Text = "&Account"
        Me.cmdAccount.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdAccount.UseVisualStyleBackColor = False
        Me.cmdAccount.Visible = False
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
        Me.imgChange.TabIndex = 15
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
        Me.imgDue.TabIndex = 16
        Me.imgDue.TabStop = False
        '
        'imgCredit
        '
        Me.imgCredit.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgCredit.Image = CType(resources.GetObject("imgCredit.Image"), System.Drawing.Image)
        Me.imgCredit.Location = New System.Drawing.Point(10, 164)
        Me.imgCredit.Name = "imgCredit"
        Me.imgCredit.Size = New System.Drawing.Size(192, 72)
        Me.imgCredit.TabIndex = 17
        Me.imgCredit.TabStop = False
        '
        'imgDebit
        '
        Me.imgDebit.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgDebit.Image = CType(resources.GetObject("imgDebit.Image"), System.Drawing.Image)
        Me.imgDebit.Location = New System.Drawing.Point(10, 240)
        Me.imgDebit.Name = "imgDebit"
        Me.imgDebit.Size = New System.Drawing.Size(192, 72)
        Me.imgDebit.TabIndex = 18
        Me.imgDebit.TabStop = False
        '
        'imgCheque
        '
        Me.imgCheque.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgCheque.Image = CType(resources.GetObject("imgCheque.Image"), System.Drawing.Image)
        Me.imgCheque.Location = New System.Drawing.Point(10, 86)
        Me.imgCheque.Name = "imgCheque"
        Me.imgCheque.Size = New System.Drawing.Size(192, 72)
        Me.imgCheque.TabIndex = 19
        Me.imgCheque.TabStop = False
        '
        'imgCash
        '
        Me.imgCash.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgCash.Image = CType(resources.GetObject("imgCash.Image"), System.Drawing.Image)
        Me.imgCash.Location = New System.Drawing.Point(10, 10)
        Me.imgCash.Name = "imgCash"
        Me.imgCash.Size = New System.Drawing.Size(192, 72)
        Me.imgCash.TabIndex = 20
        Me.imgCash.TabStop = False
        '
        'frmSplitTenderBanq
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(432, 322)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdCheckout)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdAccount)
        Me.Controls.Add(Me.txtAction)
        Me.Controls.Add(Me.picFinish)
        Me.Controls.Add(Me.picExit)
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
        Me.Name = "frmSplitTenderBanq"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Amount Tendering"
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
