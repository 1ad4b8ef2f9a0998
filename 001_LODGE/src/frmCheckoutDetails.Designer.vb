Partial Class frmCheckoutDetails
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents GvSearchResult As System.Windows.Forms.DataGridView
    Public WithEvents cmdCheckout As System.Windows.Forms.Button
    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.GvSearchResult = New System.Windows.Forms.DataGridView()
        Me.cmdCheckout = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Frame3.SuspendLayout()
        CType(Me.GvSearchResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.GvSearchResult)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(6, 0)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(549, 273)
        Me.Frame3.TabIndex = 0
        Me.Frame3.TabStop = False
        '
        'GvSearchResult
        '
        Me.GvSearchResult.AllowUserToAddRows = False
        Me.GvSearchResult.AllowUserToDeleteRows = False
        Me.GvSearchResult.AllowUserToOrderColumns = True
        Me.GvSearchResult.AllowUserToResizeRows = False
        Me.GvSearchResult.Location = New System.Drawing.Point(8, 19)
        Me.GvSearchResult.MultiSelect = False
        Me.GvSearchResult.Name = "GvSearchResult"
        Me.GvSearchResult.ReadOnly = True
        Me.GvSearchResult.RowHeadersVisible = False
        Me.GvSearchResult.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GvSearchResult.Size = New System.Drawing.Size(534, 248)
        Me.GvSearchResult.TabIndex = 9
        '
        'cmdCheckout
        '
        Me.cmdCheckout.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCheckout.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCheckout.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCheckout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCheckout.Location = New System.Drawing.Point(346, 286)
        Me.cmdCheckout.Name = "cmdCheckout"
        Me.cmdCheckout.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCheckout.Size = New System.Drawing.Size(153, 58)
        Me.cmdCheckout.TabIndex = 14
        Me.cmdCheckout.Text = "Checkout"
        Me.cmdCheckout.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(52, 286)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(153, 58)
        Me.Button1.TabIndex = 15
        Me.Button1.Text = "Undo"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'frmCheckoutDetails
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(564, 358)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cmdCheckout)
        Me.Controls.Add(Me.Frame3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(3, 29)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCheckoutDetails"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Checked Out"
        Me.Frame3.ResumeLayout(False)
        CType(Me.GvSearchResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
