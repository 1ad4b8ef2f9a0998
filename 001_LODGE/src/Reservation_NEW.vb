' Declares the fields of a reservation form: Windows Forms and ActiveX controls, a block of
' loosely typed working variables, and amounts, flags and strings kept as form state. The
' constructor runs InitializeComponent after the base Form constructor. Dispose releases the
' components container before handing off to the base class.
Option Strict Off
Option Explicit On

Partial Friend Class Reservation_NEW
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' The month views are ActiveX wrappers. Because they are declared WithEvents, any handler
    ''' bound to them with a Handles clause is detached and reattached whenever one of these fields
    ''' is reassigned.
    ''' </summary>
    Public WithEvents MonthView1 As AxMSComCtl2.AxMonthView
    Public WithEvents MonthView2 As AxMSComCtl2.AxMonthView
    Public WithEvents DTPicker1 As System.Windows.Forms.DateTimePicker
    Public WithEvents DTPicker2 As System.Windows.Forms.DateTimePicker
    Public WithEvents lblGuestInvoiceToName As System.Windows.Forms.TextBox
    Public WithEvents lblGuestName As System.Windows.Forms.TextBox
    Public WithEvents lblGuestBalance As System.Windows.Forms.TextBox
    Public WithEvents lblTotalBalanceDue As System.Windows.Forms.TextBox
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents cmdRateSelect As System.Windows.Forms.Button
    Public WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents cmdRes As System.Windows.Forms.Button
    Public WithEvents cmdGuestCode As System.Windows.Forms.Button
    Public WithEvents cmdDeposit As System.Windows.Forms.Button
    Public WithEvents txtNote As System.Windows.Forms.TextBox
    Public WithEvents cmdOut As System.Windows.Forms.Button
    Public WithEvents txtDep As System.Windows.Forms.TextBox
    Public WithEvents txtEndDate As System.Windows.Forms.TextBox
    Public WithEvents lvroom As AxMSComctlLib.AxListView
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label37 As System.Windows.Forms.Label

    ''' <summary>
    ''' All thirteen names share the trailing As Object. With Option Strict Off, member calls and
    ''' arithmetic on them are bound late, so type mismatches surface only at run time.
    ''' </summary>
    Public beat, f, d, b, way, seed, sw1, eks, a, c, e, Gg, x As Object
    ''' <summary>
    ''' z, G and o are Short, limited to -32768 through 32767. VB checks integer overflow, so
    ''' arithmetic past that range throws OverflowException instead of wrapping.
    ''' </summary>
    Public z, G, o As Short, T As Integer
    ''' <summary>
    ''' Dim at class level makes this field Private to the form.
    ''' </summary>
    Dim OldCode As Integer
    Public amount As Decimal
    Public TotalAmount As Decimal
    Private Status, TransType, Guest, Confirm As String
    Private datenow As String
    Public GInv As Boolean
    Private blnAdd As Boolean
    Private SavedExec As Boolean

    ''' <summary>
    ''' The base Form constructor must run first so the form exists before InitializeComponent runs
    ''' against it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' When Disposing is False the call comes from finalization, so managed components are left
        ' alone. The Nothing check guards a container that was never created.
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whatever the flag, so the form's own resources are released.
        MyBase.Dispose(Disposing)
    End Sub

End Class
