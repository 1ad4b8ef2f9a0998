<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmDeclare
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
	Public WithEvents lblHeading As System.Windows.Forms.Label
	Friend WithEvents gridTotals As System.Windows.Forms.DataGridView
	Public WithEvents cmdDeclare As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblHeading = New System.Windows.Forms.Label
        Me.gridTotals = New System.Windows.Forms.DataGridView
        Me.cmdDeclare = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        CType(Me.gridTotals, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblHeading
        '
        Me.lblHeading.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.Location = New System.Drawing.Point(8, 8)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(472, 20)
        Me.lblHeading.TabIndex = 0
        '
        'gridTotals
        '
        Me.gridTotals.AllowUserToAddRows = False
        Me.gridTotals.AllowUserToDeleteRows = False
        Me.gridTotals.AllowUserToResizeRows = False
        Me.gridTotals.BackgroundColor = System.Drawing.Color.White
        Me.gridTotals.ColumnCount = 5
        Me.gridTotals.Columns(0).HeaderText = ""
        Me.gridTotals.Columns(1).HeaderText = "Count"
        Me.gridTotals.Columns(2).HeaderText = "Till"
        Me.gridTotals.Columns(3).HeaderText = "Server"
        Me.gridTotals.Columns(4).HeaderText = "Outage"
        Me.gridTotals.Location = New System.Drawing.Point(8, 32)
        Me.gridTotals.MultiSelect = False
        Me.gridTotals.Name = "gridTotals"
        Me.gridTotals.ReadOnly = True
        Me.gridTotals.RowHeadersVisible = False
        Me.gridTotals.Size = New System.Drawing.Size(472, 150)
        Me.gridTotals.TabIndex = 1
        Me.gridTotals.TabStop = False
        '
        'cmdDeclare
        '
        Me.cmdDeclare.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeclare.Location = New System.Drawing.Point(280, 192)
        Me.cmdDeclare.Name = "cmdDeclare"
        Me.cmdDeclare.Size = New System.Drawing.Size(97, 40)
        Me.cmdDeclare.TabIndex = 2
        Me.cmdDeclare.Text = "&Declare"
        Me.cmdDeclare.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(383, 192)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(97, 40)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmDeclare
        '
        Me.AcceptButton = Me.cmdDeclare
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(488, 240)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblHeading)
        Me.Controls.Add(Me.gridTotals)
        Me.Controls.Add(Me.cmdDeclare)
        Me.Controls.Add(Me.cmdCancel)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmDeclare"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cashup Declaration"
        CType(Me.gridTotals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
