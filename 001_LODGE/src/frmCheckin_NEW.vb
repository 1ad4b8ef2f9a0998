' Declares the state and control fields of a partial Windows Forms class whose layout is built by
' InitializeComponent, which the constructor calls before any control is usable. The form combines
' two hosted ActiveX controls, a month view and a list view, with standard buttons, text boxes,
' labels and a date picker. With Option Strict Off, the many Object-typed fields are late-bound,
' so member calls on them are resolved only at run time.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class frmCheckin_NEW
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Object fields like this one accept any value, and a wrong member name or type surfaces as a
	''' run-time exception rather than a compile error.
	''' </summary>
	Public beat As Object
	Public f As Object
	Public d As Object
	Public b As Object
	Public way As Object
	Public seed As Object
	Public sw1 As Object
	Public eks As Object
	Public a As Object
	Public c As Object
	Public e As Object
	Public Gg As Object
	Public x As Object
	Public z As Short
	Public T As Integer
	Public OldCode As Integer
	Public G As Short
	Public o As Short
	''' <summary>
	''' Decimal keeps money values free of binary floating-point rounding.
	''' </summary>
	Public amount As Decimal
	Public TotalAmount As Decimal
	''' <summary>
	''' Dim at class level means Private, so these fields are reachable only inside this form,
	''' unlike the Public ones above.
	''' </summary>
	Dim Status As String
	Dim TransType As String
	Dim Guest As String
	Dim Confirm As String
	Dim datenow As String
	Public GInv As Boolean
	Dim blnAdd As Boolean

#Region "Windows Form Designer generated code "
	Public Sub New()
		' The base Form must exist before InitializeComponent creates the controls and attaches
		' them to it.
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is False when called from the finalizer, so the component container is
		' released only on an explicit Dispose.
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
	''' <summary>
	''' AxHost wrapper that needs its COM control registered on the machine before the form can
	''' load.
	''' </summary>
	Public WithEvents MonthView2 As AxMSComCtl2.AxMonthView
	Public WithEvents DTPicker1 As System.Windows.Forms.DateTimePicker
	Public WithEvents lblGuestInvoiceToName As System.Windows.Forms.TextBox
	Public WithEvents lblGuestName As System.Windows.Forms.TextBox
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents cmdRateSelect As System.Windows.Forms.Button
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Public WithEvents cmdExit As System.Windows.Forms.Button
	Public WithEvents cmdGuestCode As System.Windows.Forms.Button
	Public WithEvents cmdDeposit As System.Windows.Forms.Button
	Public WithEvents txtNote As System.Windows.Forms.TextBox
	Public WithEvents cmdOut As System.Windows.Forms.Button
	Public WithEvents txtDep As System.Windows.Forms.TextBox
	Public WithEvents txtEndDate As System.Windows.Forms.TextBox
	Public WithEvents lvroom As AxMSComctlLib.AxListView
	Public WithEvents lblGuestInvoiceToName1 As System.Windows.Forms.Label
	Public WithEvents lblGuestName1 As System.Windows.Forms.Label
	Public WithEvents Label230 As System.Windows.Forms.Label
	Public WithEvents lblRoomNoCat As System.Windows.Forms.Label
	Public WithEvents Label39 As System.Windows.Forms.Label
	Public WithEvents Label37 As System.Windows.Forms.Label
	Public WithEvents lblGuestCodeInv As System.Windows.Forms.Label
	Public WithEvents lblDate As System.Windows.Forms.Label
	Public WithEvents lblRoomRate As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents lblNights As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label28 As System.Windows.Forms.Label
	Public WithEvents Label20 As System.Windows.Forms.Label
	Public WithEvents lblRoomNo As System.Windows.Forms.Label
	Public WithEvents lblGuestCode As System.Windows.Forms.Label
	Public WithEvents Label21 As System.Windows.Forms.Label
	Public WithEvents lblTransCode As System.Windows.Forms.Label
	Public WithEvents datelbl As System.Windows.Forms.Label
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents Label16 As System.Windows.Forms.Label

#End Region
End Class
