' Declares the controls and per-instance state of a checkout form. The constructor builds the
' controls through InitializeComponent, and Dispose releases the component container before
' handing off to the base form. The remaining fields hold the stay length, computed amounts,
' split-payment totals and a VB6-style printer; each starts at its type default unless an
' initializer is given. Option Strict Off lets implicit narrowing conversions and late-bound calls
' compile in this file.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO.Ports
Imports System.Management
Partial Friend Class frmCheckout
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	Public Sub New()
		' InitializeComponent must run before any control field below is used, because until it
		' does every one of those fields is Nothing.
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' The component container is disposed only when Disposing is True, meaning an explicit
		' Dispose call rather than finalization; the base Dispose runs in both cases.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents lblNotes As System.Windows.Forms.TextBox
    Public WithEvents cmdSplitCheckOut As System.Windows.Forms.Button
	Public WithEvents Command2 As System.Windows.Forms.Button
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents cmdSummUpdate As System.Windows.Forms.Button
	Public WithEvents cmdSummCancel As System.Windows.Forms.Button
	Public WithEvents Label30 As System.Windows.Forms.Label
	Public WithEvents Label31 As System.Windows.Forms.Label
	Public WithEvents Label33 As System.Windows.Forms.Label
	Public WithEvents txtEndDate2 As System.Windows.Forms.Label
	Public WithEvents datelbl2 As System.Windows.Forms.Label
	Public WithEvents lblNights2 As System.Windows.Forms.Label
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	''' <summary>
	''' lstRate, lstDaily and lvtran are ActiveX ListView wrappers, so the underlying COM control
	''' must be registered on the machine for the form to load.
	''' </summary>
	Public WithEvents lstRate As AxMSComctlLib.AxListView
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents lblGuest As System.Windows.Forms.Label
	Public WithEvents Label36 As System.Windows.Forms.Label
	Public WithEvents Label38 As System.Windows.Forms.Label
	Public WithEvents lblRoomNo2 As System.Windows.Forms.Label
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents lblTotalAmount As System.Windows.Forms.Label
	Public WithEvents Label32 As System.Windows.Forms.Label
	Public WithEvents Label34 As System.Windows.Forms.Label
	Public WithEvents Label35 As System.Windows.Forms.Label
	Public WithEvents txtDep2 As System.Windows.Forms.Label
	Public WithEvents lblECharge As System.Windows.Forms.Label
	Public WithEvents lblTotal As System.Windows.Forms.Label
	Public WithEvents Frame6 As System.Windows.Forms.GroupBox
	Public WithEvents Label233 As System.Windows.Forms.Label
	Public WithEvents _frmTab_0 As System.Windows.Forms.GroupBox
	Public WithEvents lstDaily As AxMSComctlLib.AxListView
	Public WithEvents _frmTab_1 As System.Windows.Forms.GroupBox
	Public WithEvents frmSumm As System.Windows.Forms.GroupBox
	Public WithEvents Command2_OLD As System.Windows.Forms.Button
	Public WithEvents Command1_OLD As System.Windows.Forms.Button
	Public WithEvents cmbsearch As System.Windows.Forms.ComboBox
	Public WithEvents Combo1 As System.Windows.Forms.ComboBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents lvtran As AxMSComctlLib.AxListView
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	Public WithEvents lbldep As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents lblORNo As System.Windows.Forms.Label
	Public WithEvents TotalPayable As System.Windows.Forms.Label
	Public WithEvents CheckoutDate As System.Windows.Forms.Label
	Public WithEvents CheckinDate As System.Windows.Forms.Label
	Public WithEvents RoomNo As System.Windows.Forms.Label
	Public WithEvents GuestNo As System.Windows.Forms.Label
	Public WithEvents RTNo As System.Windows.Forms.Label
	Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
	Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
	Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
	''' <summary>
	''' frmTab is a VB6 compatibility control array that groups GroupBox controls by index.
	''' </summary>
	Public WithEvents frmTab As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
#End Region

    Dim lenght_of_stay As Integer            'Number of nights of stay
    Dim period_of_stay As Integer            'Number of days of stay

    Dim amount_payable As Decimal            'Computed total amount of stay
    Dim total_payable As Decimal
    ''' <summary>
    ''' In VB.NET an As clause applies to every name in its list, so c and o are both Integer. The
    ''' same rule makes ar, tp and Change all Integer.
    ''' </summary>
    Public c, o As Integer
    Dim ar, tp, Change As Integer
    Public dept As String
    Dim datenow As String
    Dim TransType As String
    ''' <summary>
    ''' By the same list rule, nad and Status are both String and start as Nothing.
    ''' </summary>
    Dim nad, Status As String
    Public strLOS As String
    Public strRATE As String
    Dim bolInv As Boolean


    Public splitCO As Boolean
    ''' <summary>
    ''' All six xg_ fields and all six ig_ fields are Decimal and start at zero.
    ''' </summary>
    Public xg_SplitCash, xg_SplitDebit, xg_SplitCheque, xg_SplitCredit, xg_SplitChange, xg_SplitAccount As Decimal
    Public ig_SplitCash, ig_SplitDebit, ig_SplitCheque, ig_SplitCredit, ig_SplitChange, ig_SplitAccount As Decimal
    ''' <summary>
    ''' The printer is created once per form instance as part of construction, before
    ''' InitializeComponent runs.
    ''' </summary>
    Dim Printer As New Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer

    ''' <summary>
    ''' Being public, isMenuCall and RoomTransNo can be set from outside the form; their
    ''' initializers match the type defaults False and 0.
    ''' </summary>
    Public isMenuCall As Boolean = False
    Public RoomTransNo As Long = 0


End Class
