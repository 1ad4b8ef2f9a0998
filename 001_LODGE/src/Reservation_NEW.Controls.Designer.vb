Partial Class Reservation_NEW
    Inherits System.Windows.Forms.Form

    Public WithEvents Label233 As System.Windows.Forms.Label
    Public WithEvents _frmTab_0 As System.Windows.Forms.GroupBox
    Public WithEvents lstDaily As AxMSComctlLib.AxListView
    Public WithEvents _frmTab_1 As System.Windows.Forms.GroupBox
    Public WithEvents frmSumm As System.Windows.Forms.GroupBox
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents cmdSearch As System.Windows.Forms.Button
    Public WithEvents Command2 As System.Windows.Forms.Button
    Public WithEvents txtsearch As System.Windows.Forms.TextBox
    Public WithEvents l As AxMSComctlLib.AxListView
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents Shape1 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents txtAdults As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtChilds As System.Windows.Forms.NumericUpDown
    Public WithEvents frmTab As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
End Class
