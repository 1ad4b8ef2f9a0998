<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomerList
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
    Public WithEvents lvCustomer As System.Windows.Forms.ListView
    Public WithEvents colID As System.Windows.Forms.ColumnHeader
    Public WithEvents colName As System.Windows.Forms.ColumnHeader
    Public WithEvents colBalance As System.Windows.Forms.ColumnHeader
    Public WithEvents cmdSelect As System.Windows.Forms.Button
    Public WithEvents cmdExit As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lvCustomer = New System.Windows.Forms.ListView()
        Me.colID = New System.Windows.Forms.ColumnHeader()
        Me.colName = New System.Windows.Forms.ColumnHeader()
        Me.colBalance = New System.Windows.Forms.ColumnHeader()
        Me.cmdSelect = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.colID.Text = "Customer No."
        Me.colID.Width = 90
        Me.colName.Text = "Customer"
        Me.colName.Width = 230
        Me.colBalance.Text = "Current"
        Me.colBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colBalance.Width = 90
        Me.lvCustomer.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colID, Me.colName, Me.colBalance})
        Me.lvCustomer.FullRowSelect = True
        Me.lvCustomer.GridLines = True
        Me.lvCustomer.HideSelection = False
        Me.lvCustomer.MultiSelect = False
        Me.lvCustomer.Location = New System.Drawing.Point(8, 8)
        Me.lvCustomer.Name = "lvCustomer"
        Me.lvCustomer.Size = New System.Drawing.Size(430, 260)
        Me.lvCustomer.TabIndex = 0
        Me.lvCustomer.View = System.Windows.Forms.View.Details
        Me.cmdSelect.Location = New System.Drawing.Point(264, 276)
        Me.cmdSelect.Name = "cmdSelect"
        Me.cmdSelect.Size = New System.Drawing.Size(85, 27)
        Me.cmdSelect.TabIndex = 1
        Me.cmdSelect.Text = "&Select"
        Me.cmdExit.Location = New System.Drawing.Point(353, 276)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(85, 27)
        Me.cmdExit.TabIndex = 2
        Me.cmdExit.Text = "&Undo"
        Me.AcceptButton = Me.cmdSelect
        Me.CancelButton = Me.cmdExit
        Me.ClientSize = New System.Drawing.Size(446, 311)
        Me.Controls.Add(Me.lvCustomer)
        Me.Controls.Add(Me.cmdSelect)
        Me.Controls.Add(Me.cmdExit)
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCustomerList"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select Customer"
        Me.ResumeLayout(False)
    End Sub
#End Region
End Class
