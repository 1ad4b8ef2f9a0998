' Declares a Windows Forms form holding guest contact text boxes, a cmdGuestCode button and a
' framReservation group box with date, deposit, adult and child count and edit buttons. Its
' designer region keeps one shared default instance, chosen when the form is constructed. The
' remaining private fields hold per-instance state that starts at its default values.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmGuestInfo
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	''' <summary>
	''' Shared default instance: the constructor sets it at most once, as long as it is still
	''' Nothing.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmGuestInfo
	''' <summary>
	''' When True, the next instance constructed becomes the default whatever the entry point is; no
	''' code here sets it.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		' Once a default exists, later instances skip this block and never replace it.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' EntryPoint is Nothing when the assembly has no entry method, so reading
				' DeclaringType throws; the empty Catch swallows that and leaves no default
				' instance.
				Try
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is True only on an explicit Dispose call, so the finalizer path leaves the
		' components container alone.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base call runs on both paths, so the form's own resources are released even when
		' Disposing is False.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdEditReservation As System.Windows.Forms.Button
	Public WithEvents cmdEditGuest As System.Windows.Forms.Button
	Public WithEvents txtNote As System.Windows.Forms.TextBox
	Public WithEvents txtDep As System.Windows.Forms.TextBox
	Public WithEvents cmdDeposit As System.Windows.Forms.Button
	Public WithEvents txtChilds As System.Windows.Forms.TextBox
	Public WithEvents txtAdults As System.Windows.Forms.TextBox
	Public WithEvents cmdDateTo As System.Windows.Forms.Button
	Public WithEvents cmdDateFrom As System.Windows.Forms.Button
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents cmdDoneEditingReservation As System.Windows.Forms.Button
	Public WithEvents udAdults As System.Windows.Forms.Label
	Public WithEvents upChilds As System.Windows.Forms.Label
	Public WithEvents Label49 As System.Windows.Forms.Label
	Public WithEvents Label47 As System.Windows.Forms.Label
	Public WithEvents Label48 As System.Windows.Forms.Label
	Public WithEvents Label45 As System.Windows.Forms.Label
	Public WithEvents Label46 As System.Windows.Forms.Label
	Public WithEvents lblReservedNights As System.Windows.Forms.Label
	Public WithEvents Label44 As System.Windows.Forms.Label
	Public WithEvents Label43 As System.Windows.Forms.Label
	Public WithEvents Label42 As System.Windows.Forms.Label
	Public WithEvents Label41 As System.Windows.Forms.Label
	Public WithEvents Label40 As System.Windows.Forms.Label
	Public WithEvents Label39 As System.Windows.Forms.Label
	Public WithEvents framReservation As System.Windows.Forms.GroupBox
	Public WithEvents lblGuestFax As System.Windows.Forms.TextBox
	Public WithEvents lblGuestCell As System.Windows.Forms.TextBox
	Public WithEvents lblGuestAddress As System.Windows.Forms.TextBox
	Public WithEvents lblGuestEmail As System.Windows.Forms.TextBox
	Public WithEvents lblGuestTelephone As System.Windows.Forms.TextBox
	Public WithEvents lblGuestLastName As System.Windows.Forms.TextBox
	Public WithEvents cmdGuestCode As System.Windows.Forms.Button
	Public WithEvents lblGuestFirstName As System.Windows.Forms.TextBox
	Public WithEvents cmdDoneEditingGuest As System.Windows.Forms.Button
	Public WithEvents Label31 As System.Windows.Forms.Label
	Public WithEvents Label29 As System.Windows.Forms.Label
	Public WithEvents Label27 As System.Windows.Forms.Label
	Public WithEvents Label25 As System.Windows.Forms.Label
#End Region

	''' <summary>
	''' Starts False for each new instance.
	''' </summary>
	Dim editB As Boolean
	''' <summary>
	''' Declared As Object, so any value may be stored here and member access on it binds late,
	''' which Option Strict Off permits.
	''' </summary>
	Dim GuestID As Object
	Dim rRes As Object
	Dim rNo As Object
	''' <summary>
	''' Starts as Nothing, not an empty string, until something assigns it.
	''' </summary>
	Dim localTypeR As String
	''' <summary>
	''' The stay or reservation number shown: an Integer, as room_trans_no and room_res_no are.
	''' </summary>
	Dim localroomRes As Integer

End Class
