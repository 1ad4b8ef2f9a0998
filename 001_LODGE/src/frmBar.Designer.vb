<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBar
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
    Public WithEvents lv As AxMSComctlLib.AxListView
    Public WithEvents l As AxMSComctlLib.AxListView
    Public WithEvents lvtran As AxMSComctlLib.AxListView
    Public WithEvents cboGuestType As System.Windows.Forms.ComboBox
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBar))
        Me.lv = New AxMSComctlLib.AxListView()
        Me.l = New AxMSComctlLib.AxListView()
        Me.lvtran = New AxMSComctlLib.AxListView()
        Me.cboGuestType = New System.Windows.Forms.ComboBox()
        Me.Command1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        CType(Me.lv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lvtran, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 17)
        Me.Label1.Text = "Transaction No."
        Me.Label5.Location = New System.Drawing.Point(100, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 17)
        Me.cboGuestType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGuestType.Items.AddRange(New Object() {"Guest", "Walk-In Guest"})
        Me.cboGuestType.Location = New System.Drawing.Point(8, 32)
        Me.cboGuestType.Name = "cboGuestType"
        Me.cboGuestType.Size = New System.Drawing.Size(150, 21)
        Me.cboGuestType.TabIndex = 0
        Me.l.OcxState = CType(resources.GetObject("l.OcxState"), System.Windows.Forms.AxHost.State)
        Me.l.Location = New System.Drawing.Point(8, 60)
        Me.l.Name = "l"
        Me.l.Size = New System.Drawing.Size(330, 150)
        Me.l.TabIndex = 1
        Me.Label2.Location = New System.Drawing.Point(348, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(300, 17)
        Me.Label2.Text = "Double-click an item to add it to the order"
        Me.lv.OcxState = CType(resources.GetObject("lv.OcxState"), System.Windows.Forms.AxHost.State)
        Me.lv.Location = New System.Drawing.Point(348, 60)
        Me.lv.Name = "lv"
        Me.lv.Size = New System.Drawing.Size(330, 150)
        Me.lv.TabIndex = 2
        Me.Label3.Location = New System.Drawing.Point(8, 220)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(200, 17)
        Me.Label3.Text = "Order"
        Me.lvtran.OcxState = CType(resources.GetObject("lvtran.OcxState"), System.Windows.Forms.AxHost.State)
        Me.lvtran.Location = New System.Drawing.Point(8, 240)
        Me.lvtran.Name = "lvtran"
        Me.lvtran.Size = New System.Drawing.Size(670, 140)
        Me.lvtran.TabIndex = 3
        Me.Label4.Location = New System.Drawing.Point(448, 390)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 17)
        Me.Label4.Text = "Total Amount"
        Me.Label8.Location = New System.Drawing.Point(552, 390)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(126, 17)
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Command1.Location = New System.Drawing.Point(568, 414)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(110, 27)
        Me.Command1.TabIndex = 4
        Me.Command1.Text = "<< Cancel <<"
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(688, 450)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cboGuestType)
        Me.Controls.Add(Me.l)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lv)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lvtran)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Command1)
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBar"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bar Transaction"
        CType(Me.lv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.l, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lvtran, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub
#End Region
End Class
