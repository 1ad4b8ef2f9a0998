<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmulate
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
    Public WithEvents picOuter As System.Windows.Forms.PictureBox
    Public WithEvents picDraw As System.Windows.Forms.PictureBox
    Public WithEvents VScroll1 As System.Windows.Forms.VScrollBar
    Public WithEvents cmdExit As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.picOuter = New System.Windows.Forms.PictureBox()
        Me.picDraw = New System.Windows.Forms.PictureBox()
        Me.VScroll1 = New System.Windows.Forms.VScrollBar()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.picOuter.SuspendLayout()
        Me.SuspendLayout()
        Me.picDraw.BackColor = System.Drawing.Color.White
        Me.picDraw.Location = New System.Drawing.Point(0, 0)
        Me.picDraw.Name = "picDraw"
        Me.picDraw.Size = New System.Drawing.Size(260, 400)
        Me.picOuter.BackColor = System.Drawing.Color.White
        Me.picOuter.Controls.Add(Me.picDraw)
        Me.picOuter.Location = New System.Drawing.Point(8, 8)
        Me.picOuter.Name = "picOuter"
        Me.picOuter.Size = New System.Drawing.Size(260, 400)
        Me.picOuter.Visible = False
        Me.VScroll1.Location = New System.Drawing.Point(268, 8)
        Me.VScroll1.Name = "VScroll1"
        Me.VScroll1.Size = New System.Drawing.Size(17, 400)
        Me.VScroll1.Visible = False
        Me.cmdExit.Location = New System.Drawing.Point(200, 416)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(85, 27)
        Me.cmdExit.TabIndex = 0
        Me.cmdExit.Text = "E&xit"
        Me.cmdExit.Visible = False
        Me.ClientSize = New System.Drawing.Size(293, 451)
        Me.Controls.Add(Me.picOuter)
        Me.Controls.Add(Me.VScroll1)
        Me.Controls.Add(Me.cmdExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEmulate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Slip Preview"
        Me.picOuter.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub
#End Region
End Class
