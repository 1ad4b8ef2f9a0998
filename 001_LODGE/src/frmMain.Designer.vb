Partial Class frmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        DefaultCellColor = System.Drawing.Color.LightGray
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents cmdCalRef As System.Windows.Forms.Button
    Public WithEvents Combo3 As System.Windows.Forms.ComboBox
    Public WithEvents cmdSearch As System.Windows.Forms.Button
    Public WithEvents cmdBanquet As System.Windows.Forms.Button
    Public WithEvents cmdCustomCal As System.Windows.Forms.Button
    Public WithEvents fill As DataGridViewEx
    Public WithEvents tmrNAMain As System.Windows.Forms.Timer
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents Combo4 As System.Windows.Forms.ComboBox
    Public WithEvents chkDate As System.Windows.Forms.CheckBox
    Public WithEvents chkMonth As System.Windows.Forms.CheckBox
    Public WithEvents ComboYearSelection As System.Windows.Forms.ComboBox
    Public WithEvents ComboMonthSelection As System.Windows.Forms.ComboBox
    Public WithEvents ImageList1 As AxMSComctlLib.AxImageList
    Public WithEvents T1 As System.Windows.Forms.Timer
    Public WithEvents dtStartB As System.Windows.Forms.DateTimePicker
    Public WithEvents dtEndB As System.Windows.Forms.DateTimePicker
    Public WithEvents dtTodayB As System.Windows.Forms.DateTimePicker
    Public WithEvents dtEnd As System.Windows.Forms.DateTimePicker
    Public WithEvents dtStart As System.Windows.Forms.DateTimePicker
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents lblUserName As System.Windows.Forms.Label
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents lblPath As System.Windows.Forms.Label
    Public WithEvents lblCheckedIn As System.Windows.Forms.Label
    Public WithEvents lblReserved As System.Windows.Forms.Label
    Public WithEvents lblConfirmed As System.Windows.Forms.Label
    Public WithEvents lblS As System.Windows.Forms.Label
    Public WithEvents lblLoad As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents lblToday As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents mnuInC As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuResRoomC As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuGroupReservation As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewCal As System.Windows.Forms.ContextMenuStrip
    Public WithEvents mnuExtraC As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnutransferC As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuoutC As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEditCheckIn As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDepositC As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuGuestInfoC As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewCalC As System.Windows.Forms.ContextMenuStrip
    Public WithEvents mnuDeposit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuConfirmationRes As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuConfirmationCancel As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuConfirmationC As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEditReservation As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuGuestInfoR As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuReprint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuViewCalR As System.Windows.Forms.ContextMenuStrip
End Class
