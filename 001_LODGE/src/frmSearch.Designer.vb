<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearch
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.cmdFind = New System.Windows.Forms.Button()
        Me.grdResults = New System.Windows.Forms.DataGridView()
        Me.colType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGuest = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRoom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFrom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdCheckIn = New System.Windows.Forms.Button()
        Me.cmdDeposit = New System.Windows.Forms.Button()
        Me.cmdConfirm = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdEdit = New System.Windows.Forms.Button()
        Me.cmdRePrint = New System.Windows.Forms.Button()
        Me.cmdCheckOut = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        CType(Me.grdResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Guest name, room or booking number:"
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(220, 12)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(300, 20)
        Me.txtSearch.TabIndex = 1
        '
        'cmdFind
        '
        Me.cmdFind.Location = New System.Drawing.Point(530, 10)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.Size = New System.Drawing.Size(90, 24)
        Me.cmdFind.TabIndex = 2
        Me.cmdFind.Text = "&Search"
        '
        'grdResults
        '
        Me.grdResults.AllowUserToAddRows = False
        Me.grdResults.AllowUserToDeleteRows = False
        Me.grdResults.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colType, Me.colNo, Me.colGuest, Me.colRoom, Me.colFrom, Me.colTo, Me.colStatus})
        Me.grdResults.Location = New System.Drawing.Point(12, 42)
        Me.grdResults.MultiSelect = False
        Me.grdResults.Name = "grdResults"
        Me.grdResults.ReadOnly = True
        Me.grdResults.RowHeadersVisible = False
        Me.grdResults.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdResults.Size = New System.Drawing.Size(760, 330)
        Me.grdResults.TabIndex = 3
        '
        'colType
        '
        Me.colType.HeaderText = "Booking"
        Me.colType.Name = "colType"
        Me.colType.Width = 90
        '
        'colNo
        '
        Me.colNo.HeaderText = "No"
        Me.colNo.Name = "colNo"
        Me.colNo.Width = 60
        '
        'colGuest
        '
        Me.colGuest.HeaderText = "Guest"
        Me.colGuest.Name = "colGuest"
        Me.colGuest.Width = 200
        '
        'colRoom
        '
        Me.colRoom.HeaderText = "Room"
        Me.colRoom.Name = "colRoom"
        Me.colRoom.Width = 70
        '
        'colFrom
        '
        Me.colFrom.HeaderText = "From"
        Me.colFrom.Name = "colFrom"
        Me.colFrom.Width = 100
        '
        'colTo
        '
        Me.colTo.HeaderText = "To"
        Me.colTo.Name = "colTo"
        Me.colTo.Width = 100
        '
        'colStatus
        '
        Me.colStatus.HeaderText = "Status"
        Me.colStatus.Name = "colStatus"
        Me.colStatus.Width = 120
        '
        'cmdCheckIn
        '
        Me.cmdCheckIn.Location = New System.Drawing.Point(12, 382)
        Me.cmdCheckIn.Name = "cmdCheckIn"
        Me.cmdCheckIn.Size = New System.Drawing.Size(85, 28)
        Me.cmdCheckIn.TabIndex = 4
        Me.cmdCheckIn.Text = "Check &In"
        '
        'cmdDeposit
        '
        Me.cmdDeposit.Location = New System.Drawing.Point(103, 382)
        Me.cmdDeposit.Name = "cmdDeposit"
        Me.cmdDeposit.Size = New System.Drawing.Size(85, 28)
        Me.cmdDeposit.TabIndex = 5
        Me.cmdDeposit.Text = "&Deposit"
        '
        'cmdConfirm
        '
        Me.cmdConfirm.Location = New System.Drawing.Point(194, 382)
        Me.cmdConfirm.Name = "cmdConfirm"
        Me.cmdConfirm.Size = New System.Drawing.Size(85, 28)
        Me.cmdConfirm.TabIndex = 6
        Me.cmdConfirm.Text = "C&onfirm"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(285, 382)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(85, 28)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "Ca&ncel"
        '
        'cmdEdit
        '
        Me.cmdEdit.Location = New System.Drawing.Point(376, 382)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(85, 28)
        Me.cmdEdit.TabIndex = 8
        Me.cmdEdit.Text = "&Edit"
        '
        'cmdRePrint
        '
        Me.cmdRePrint.Location = New System.Drawing.Point(467, 382)
        Me.cmdRePrint.Name = "cmdRePrint"
        Me.cmdRePrint.Size = New System.Drawing.Size(85, 28)
        Me.cmdRePrint.TabIndex = 9
        Me.cmdRePrint.Text = "&Re-Print"
        '
        'cmdCheckOut
        '
        Me.cmdCheckOut.Location = New System.Drawing.Point(558, 382)
        Me.cmdCheckOut.Name = "cmdCheckOut"
        Me.cmdCheckOut.Size = New System.Drawing.Size(85, 28)
        Me.cmdCheckOut.TabIndex = 10
        Me.cmdCheckOut.Text = "Check O&ut"
        '
        'cmdClose
        '
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.Location = New System.Drawing.Point(687, 382)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(85, 28)
        Me.cmdClose.TabIndex = 11
        Me.cmdClose.Text = "E&xit"
        '
        'frmSearch
        '
        Me.AcceptButton = Me.cmdFind
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(784, 422)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdCheckOut)
        Me.Controls.Add(Me.cmdRePrint)
        Me.Controls.Add(Me.cmdEdit)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdConfirm)
        Me.Controls.Add(Me.cmdDeposit)
        Me.Controls.Add(Me.cmdCheckIn)
        Me.Controls.Add(Me.grdResults)
        Me.Controls.Add(Me.cmdFind)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSearch"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Search Reservations and Guests"
        CType(Me.grdResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents cmdFind As System.Windows.Forms.Button
    Friend WithEvents grdResults As System.Windows.Forms.DataGridView
    Friend WithEvents colType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGuest As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRoom As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFrom As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdCheckIn As System.Windows.Forms.Button
    Friend WithEvents cmdDeposit As System.Windows.Forms.Button
    Friend WithEvents cmdConfirm As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdEdit As System.Windows.Forms.Button
    Friend WithEvents cmdRePrint As System.Windows.Forms.Button
    Friend WithEvents cmdCheckOut As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
