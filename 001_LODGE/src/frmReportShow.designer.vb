<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportShow
#Region "Windows Form Designer generated code "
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
	Public WithEvents tmrZoom As System.Windows.Forms.Timer
	Public WithEvents cmdPrint As System.Windows.Forms.Button
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Friend WithEvents CrViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
	Public WithEvents btnEmail As System.Windows.Forms.Button
	Public WithEvents BtnWUP As System.Windows.Forms.Button
	Public WithEvents picButtons As System.Windows.Forms.Panel
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tmrZoom = New System.Windows.Forms.Timer(Me.components)
        Me.picButtons = New System.Windows.Forms.Panel()
        Me.BtnWUP = New System.Windows.Forms.Button()
        Me.btnEmail = New System.Windows.Forms.Button()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.CrViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.picButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'picButtons
        '
        Me.picButtons.BackColor = System.Drawing.Color.Blue
        Me.picButtons.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picButtons.Controls.Add(Me.BtnWUP)
        Me.picButtons.Controls.Add(Me.btnEmail)
        Me.picButtons.Controls.Add(Me.cmdPrint)
        Me.picButtons.Controls.Add(Me.cmdClose)
        Me.picButtons.Cursor = System.Windows.Forms.Cursors.Default
        Me.picButtons.Dock = System.Windows.Forms.DockStyle.Top
        Me.picButtons.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picButtons.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picButtons.Location = New System.Drawing.Point(0, 0)
        Me.picButtons.Name = "picButtons"
        Me.picButtons.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.picButtons.Size = New System.Drawing.Size(655, 38)
        Me.picButtons.TabIndex = 1
        '
        'BtnWUP
        '
        Me.BtnWUP.BackColor = System.Drawing.SystemColors.Control
        Me.BtnWUP.Cursor = System.Windows.Forms.Cursors.Default
        Me.BtnWUP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnWUP.Location = New System.Drawing.Point(451, 3)
        Me.BtnWUP.Name = "BtnWUP"
        Me.BtnWUP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BtnWUP.Size = New System.Drawing.Size(73, 28)
        Me.BtnWUP.TabIndex = 7
        Me.BtnWUP.Text = "WUP"
        Me.BtnWUP.UseVisualStyleBackColor = False
        Me.BtnWUP.Visible = False
        '
        'btnEmail
        '
        Me.btnEmail.BackColor = System.Drawing.SystemColors.Control
        Me.btnEmail.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnEmail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnEmail.Location = New System.Drawing.Point(372, 3)
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnEmail.Size = New System.Drawing.Size(73, 28)
        Me.btnEmail.TabIndex = 6
        Me.btnEmail.Text = "Email"
        Me.btnEmail.UseVisualStyleBackColor = False
        Me.btnEmail.Visible = False
        '
        'cmdPrint
        '
        Me.cmdPrint.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPrint.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrint.Location = New System.Drawing.Point(291, 3)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrint.Size = New System.Drawing.Size(73, 28)
        Me.cmdPrint.TabIndex = 3
        Me.cmdPrint.Text = "&Print"
        Me.cmdPrint.UseVisualStyleBackColor = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(576, 3)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(73, 29)
        Me.cmdClose.TabIndex = 2
        Me.cmdClose.TabStop = False
        Me.cmdClose.Text = "E&xit"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'CrViewer1
        '
        Me.CrViewer1.ActiveViewIndex = -1
        Me.CrViewer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CrViewer1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CrViewer1.DisplayStatusBar = False
        Me.CrViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CrViewer1.Location = New System.Drawing.Point(0, 38)
        Me.CrViewer1.Name = "CrViewer1"
        Me.CrViewer1.ShowCloseButton = False
        Me.CrViewer1.ShowCopyButton = False
        Me.CrViewer1.ShowExportButton = False
        Me.CrViewer1.ShowGotoPageButton = False
        Me.CrViewer1.ShowGroupTreeButton = False
        Me.CrViewer1.ShowLogo = False
        Me.CrViewer1.ShowParameterPanelButton = False
        Me.CrViewer1.ShowRefreshButton = False
        Me.CrViewer1.ShowTextSearchButton = False
        Me.CrViewer1.Size = New System.Drawing.Size(655, 466)
        Me.CrViewer1.TabIndex = 2
        Me.CrViewer1.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        '
        'frmReportShow
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(655, 504)
        Me.ControlBox = False
        Me.Controls.Add(Me.CrViewer1)
        Me.Controls.Add(Me.picButtons)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "frmReportShow"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "4LODGE"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.picButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
