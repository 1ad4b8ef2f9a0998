<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmpData
#Region "Windows Form Designer generated code "
	Private components As System.ComponentModel.IContainer
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmpData))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._data_6 = New System.Windows.Forms.TextBox
        Me._data_5 = New System.Windows.Forms.TextBox
        Me._data_4 = New System.Windows.Forms.TextBox
        Me._data_3 = New System.Windows.Forms.TextBox
        Me._data_2 = New System.Windows.Forms.TextBox
        Me._data_1 = New System.Windows.Forms.TextBox
        Me._data_0 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me._Label4_0 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Shape1 = New System.Windows.Forms.Label
        Me.Label4 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.data = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.BtnExit = New System.Windows.Forms.Button
        Me.BtnUpdate = New System.Windows.Forms.Button
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.data, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_data_6
        '
        Me._data_6.AcceptsReturn = True
        Me._data_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._data_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._data_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._data_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._data_6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.data.SetIndex(Me._data_6, CType(6, Short))
        Me._data_6.Location = New System.Drawing.Point(112, 200)
        Me._data_6.MaxLength = 0
        Me._data_6.Name = "_data_6"
        Me._data_6.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me._data_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._data_6.Size = New System.Drawing.Size(281, 20)
        Me._data_6.TabIndex = 12
        Me._data_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_data_5
        '
        Me._data_5.AcceptsReturn = True
        Me._data_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._data_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._data_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._data_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._data_5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.data.SetIndex(Me._data_5, CType(5, Short))
        Me._data_5.Location = New System.Drawing.Point(112, 168)
        Me._data_5.MaxLength = 0
        Me._data_5.Name = "_data_5"
        Me._data_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._data_5.Size = New System.Drawing.Size(281, 20)
        Me._data_5.TabIndex = 9
        Me._data_5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_data_4
        '
        Me._data_4.AcceptsReturn = True
        Me._data_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._data_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._data_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._data_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.data.SetIndex(Me._data_4, CType(4, Short))
        Me._data_4.Location = New System.Drawing.Point(112, 136)
        Me._data_4.MaxLength = 0
        Me._data_4.Name = "_data_4"
        Me._data_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._data_4.Size = New System.Drawing.Size(281, 20)
        Me._data_4.TabIndex = 8
        Me._data_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_data_3
        '
        Me._data_3.AcceptsReturn = True
        Me._data_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._data_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._data_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._data_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.data.SetIndex(Me._data_3, CType(3, Short))
        Me._data_3.Location = New System.Drawing.Point(112, 104)
        Me._data_3.MaxLength = 0
        Me._data_3.Name = "_data_3"
        Me._data_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._data_3.Size = New System.Drawing.Size(281, 20)
        Me._data_3.TabIndex = 6
        Me._data_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_data_2
        '
        Me._data_2.AcceptsReturn = True
        Me._data_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._data_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._data_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._data_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.data.SetIndex(Me._data_2, CType(2, Short))
        Me._data_2.Location = New System.Drawing.Point(112, 72)
        Me._data_2.MaxLength = 0
        Me._data_2.Name = "_data_2"
        Me._data_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._data_2.Size = New System.Drawing.Size(281, 20)
        Me._data_2.TabIndex = 5
        Me._data_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_data_1
        '
        Me._data_1.AcceptsReturn = True
        Me._data_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._data_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._data_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._data_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.data.SetIndex(Me._data_1, CType(1, Short))
        Me._data_1.Location = New System.Drawing.Point(112, 40)
        Me._data_1.MaxLength = 0
        Me._data_1.Name = "_data_1"
        Me._data_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._data_1.Size = New System.Drawing.Size(281, 20)
        Me._data_1.TabIndex = 4
        Me._data_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_data_0
        '
        Me._data_0.AcceptsReturn = True
        Me._data_0.BackColor = System.Drawing.SystemColors.Window
        Me._data_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._data_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._data_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.data.SetIndex(Me._data_0, CType(0, Short))
        Me._data_0.Location = New System.Drawing.Point(24, 352)
        Me._data_0.MaxLength = 0
        Me._data_0.Name = "_data_0"
        Me._data_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._data_0.Size = New System.Drawing.Size(97, 20)
        Me._data_0.TabIndex = 3
        Me._data_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(32, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(97, 17)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Position"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(32, 200)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(97, 17)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Password"
        '
        '_Label4_0
        '
        Me._Label4_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label4_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label4_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.SetIndex(Me._Label4_0, CType(0, Short))
        Me._Label4_0.Location = New System.Drawing.Point(32, 168)
        Me._Label4_0.Name = "_Label4_0"
        Me._Label4_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_0.Size = New System.Drawing.Size(97, 17)
        Me._Label4_0.TabIndex = 10
        Me._Label4_0.Text = "User Name"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(32, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(97, 17)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Address"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(32, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(97, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Contact No."
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(32, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(97, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name"
        '
        'Shape1
        '
        Me.Shape1.BackColor = System.Drawing.SystemColors.Control
        Me.Shape1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape1.Location = New System.Drawing.Point(16, 16)
        Me.Shape1.Name = "Shape1"
        Me.Shape1.Size = New System.Drawing.Size(401, 313)
        Me.Shape1.TabIndex = 14
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.White
        Me.BtnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnExit.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExit.Location = New System.Drawing.Point(301, 259)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(93, 40)
        Me.BtnExit.TabIndex = 16
        Me.BtnExit.Tag = "Cancel"
        Me.BtnExit.Text = "Exit"
        Me.BtnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'BtnUpdate
        '
        Me.BtnUpdate.BackColor = System.Drawing.Color.White
        Me.BtnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnUpdate.Font = New System.Drawing.Font("Century Gothic", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUpdate.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.BtnUpdate.Location = New System.Drawing.Point(204, 259)
        Me.BtnUpdate.Name = "BtnUpdate"
        Me.BtnUpdate.Size = New System.Drawing.Size(93, 40)
        Me.BtnUpdate.TabIndex = 15
        Me.BtnUpdate.Tag = "Save"
        Me.BtnUpdate.Text = "Update"
        Me.BtnUpdate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BtnUpdate.UseVisualStyleBackColor = False
        '
        'frmEmpData
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(432, 345)
        Me.Controls.Add(Me.BtnExit)
        Me.Controls.Add(Me.BtnUpdate)
        Me.Controls.Add(Me._data_6)
        Me.Controls.Add(Me._data_5)
        Me.Controls.Add(Me._data_4)
        Me.Controls.Add(Me._data_3)
        Me.Controls.Add(Me._data_2)
        Me.Controls.Add(Me._data_1)
        Me.Controls.Add(Me._data_0)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me._Label4_0)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Shape1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Century Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEmpData"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Update Employee"
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.data, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public ToolTip1 As System.Windows.Forms.ToolTip
#End Region 
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
    Public WithEvents _data_6 As System.Windows.Forms.TextBox
    Public WithEvents _data_5 As System.Windows.Forms.TextBox
    Public WithEvents _data_4 As System.Windows.Forms.TextBox
    Public WithEvents _data_3 As System.Windows.Forms.TextBox
    Public WithEvents _data_2 As System.Windows.Forms.TextBox
    Public WithEvents _data_1 As System.Windows.Forms.TextBox
    Public WithEvents _data_0 As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents _Label4_0 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Shape1 As System.Windows.Forms.Label
    Public WithEvents Label4 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Friend WithEvents BtnExit As System.Windows.Forms.Button
    Friend WithEvents BtnUpdate As System.Windows.Forms.Button
    Public WithEvents data As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
End Class
