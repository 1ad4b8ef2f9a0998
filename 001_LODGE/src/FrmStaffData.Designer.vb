<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmStaffData
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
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
	Friend WithEvents BtnAdd As System.Windows.Forms.Button
	Friend WithEvents BtnEdit As System.Windows.Forms.Button
	Friend WithEvents BtnClose As System.Windows.Forms.Button
	Friend WithEvents LV As System.Windows.Forms.ListView
	Friend WithEvents EmpID As System.Windows.Forms.ColumnHeader
	Friend WithEvents EmpName As System.Windows.Forms.ColumnHeader
	Friend WithEvents Address As System.Windows.Forms.ColumnHeader
	Friend WithEvents ContactNo As System.Windows.Forms.ColumnHeader
	Friend WithEvents Position As System.Windows.Forms.ColumnHeader
	Friend WithEvents UserName As System.Windows.Forms.ColumnHeader
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LV = New System.Windows.Forms.ListView()
        Me.EmpID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.EmpName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Address = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContactNo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Position = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.UserName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.BtnEdit = New System.Windows.Forms.Button()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LV
        '
        Me.LV.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.EmpID, Me.EmpName, Me.Address, Me.ContactNo, Me.Position, Me.UserName})
        Me.LV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LV.Location = New System.Drawing.Point(5, 56)
        Me.LV.MultiSelect = False
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(595, 330)
        Me.LV.TabIndex = 3
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'EmpID
        '
        Me.EmpID.Text = "ID"
        Me.EmpID.Width = 40
        '
        'EmpName
        '
        Me.EmpName.Text = "Name"
        Me.EmpName.Width = 130
        '
        'Address
        '
        Me.Address.Text = "Address"
        Me.Address.Width = 150
        '
        'ContactNo
        '
        Me.ContactNo.Text = "Contact No."
        Me.ContactNo.Width = 90
        '
        'Position
        '
        Me.Position.Text = "Position"
        Me.Position.Width = 90
        '
        'UserName
        '
        Me.UserName.Text = "User Name"
        Me.UserName.Width = 90
        '
        'BtnClose
        '
        Me.BtnClose.Location = New System.Drawing.Point(525, 8)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(75, 42)
        Me.BtnClose.TabIndex = 2
        Me.BtnClose.Tag = "Close"
        Me.BtnClose.Text = "Exit"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'BtnEdit
        '
        Me.BtnEdit.Location = New System.Drawing.Point(86, 8)
        Me.BtnEdit.Name = "BtnEdit"
        Me.BtnEdit.Size = New System.Drawing.Size(75, 42)
        Me.BtnEdit.TabIndex = 1
        Me.BtnEdit.Tag = "Edit"
        Me.BtnEdit.Text = "Edit"
        Me.BtnEdit.UseVisualStyleBackColor = True
        '
        'BtnAdd
        '
        Me.BtnAdd.Location = New System.Drawing.Point(5, 8)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(75, 42)
        Me.BtnAdd.TabIndex = 0
        Me.BtnAdd.Tag = "Add"
        Me.BtnAdd.Text = "Add"
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'FrmStaffData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(605, 392)
        Me.Controls.Add(Me.BtnAdd)
        Me.Controls.Add(Me.BtnEdit)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.LV)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmStaffData"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Employees"
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
