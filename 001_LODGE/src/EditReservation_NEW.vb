' Declares the reservation-editing form's controls and the per-form state that the rest of the
' partial class works on. The constructor can register the instance as a shared default instance
' before building the controls. Dispose releases the designer's component container and then the
' base form. Reservation values are kept as strings, with separate numeric and Object fields
' alongside them.
Imports VB = Microsoft.VisualBasic
Partial Friend Class EditReservation_NEW
	Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Both month calendars are hosted ActiveX controls rather than native Windows Forms controls,
    ''' unlike the two DateTimePicker fields below.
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
    ''' <summary>
    ''' The room list is also a hosted ActiveX list view.
    ''' </summary>
    Public WithEvents lvroom As AxMSComctlLib.AxListView
    ''' <summary>
    ''' Line1 is declared as a Label.
    ''' </summary>
    Public WithEvents Line1 As System.Windows.Forms.Label
    Public WithEvents LblRes As System.Windows.Forms.Label
    Public WithEvents Label42 As System.Windows.Forms.Label
    Public WithEvents labelTotal As System.Windows.Forms.Label
    Public WithEvents lblGuestInvoiceToName1 As System.Windows.Forms.Label
    Public WithEvents lblGuestName1 As System.Windows.Forms.Label

    ''' <summary>
    ''' Shared across all instances: the default instance is set at most once, because the
    ''' constructor only assigns it while it is still Nothing.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As EditReservation_NEW
    Private Shared m_InitializingDefInstance As Boolean
	
	Public beat As Object
	''' <summary>
	''' Each name in this list is typed Object.
	''' </summary>
	Public f, d, b, way, seed, sw1, eks As Object
	Public a, c, e, Gg, x As Object
	''' <summary>
	''' z, G and o are all Short because the single As clause covers them; only T is Integer.
	''' </summary>
	Public z, G, o As Short, T As Integer
	Public amount, TotalAmount As Decimal
    Dim Status As String
    Dim TransType As String
    Dim Guest As String
    Dim Confirm As String
    Dim datenow As String
    Public GInv As Boolean

    ''' <summary>
    ''' Reservation fields hold dates, night counts, guest counts, the deposit and the rate as
    ''' strings, so any arithmetic or date logic must convert them first.
    ''' </summary>
    Private blnAdd As Boolean
    Private SavedExec As Boolean
    Private strReservationNo As String
    Private StrGuestID As String
    Private strRoomNo As String
    Private strGuestName As String
    Private strDateReserved As String
    Private strCheckInDate As String
    Private strCheckOutDate As String
    Private strNoOfNights As String
    Private strRoomNoCat As String
    Private strAdults As String
    Private strChildren As String
    Private strDeposit As String
    Private strRoomRate As String
    Private strNotes As String
    Private strGuestInvTo As String
    Private strGuestInvName As String
    Private strStatus As String
    Public blnMenuCall As Boolean = False
    Public RoomResNo As Integer = 0

    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                ' While the shared initializing flag is set, the instance under construction
                ' becomes the default regardless of the entry point.
                m_vb6FormDefInstance = Me
            Else
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Components are disposed only on explicit disposal and only if the container was created;
        ' base disposal still runs in every case.
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub
End Class
