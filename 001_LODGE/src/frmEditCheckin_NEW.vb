' Declares the controls and per-instance state of a Windows Forms window, builds its controls in
' the constructor and releases its component container on disposal.
Imports System.Data.SqlClient
Imports System.Web
Imports System.Net.Mail


Partial Friend Class frmEditCheckin_NEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for non-control components; it is released in Dispose only when it was created.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' ActiveX wrapper controls; WithEvents lets handler methods bind to their events through
    ''' Handles clauses.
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
    Public WithEvents lblTransNo As System.Windows.Forms.Label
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

    Public x As Object
    Public beat As Object, f As Object, d As Object, b As Object
    Public way As Object, seed As Object, sw1 As Object, eks As Object
    Public a As Object, c As Object, e As Object, Gg As Object
    Public z As Short, T As Integer, G As Short, o As Short
    ''' <summary>
    ''' In VB.NET the As clause applies to every name in the list, so both amount and TotalAmount
    ''' are Decimal, not just the last one.
    ''' </summary>
    Public amount, TotalAmount As Decimal
    ''' <summary>
    ''' Dim at class level makes these Private, and all five names are String because they share one
    ''' As clause.
    ''' </summary>
    Dim Status, TransType, Guest, Confirm, datenow As String
    Public GInv As Boolean
    ''' <summary>
    ''' Class-level strings that start as Nothing until assigned.
    ''' </summary>
    Dim strReservationNo As String, StrGuestID As String, strRoomNo As String, strGuestName As String
    Dim strDateReserved As String, strCheckInDate As String, strCheckOutDate As String, strNoOfNights As String
    Dim strRoomNoCat As String, strAdults As String, strChildren As String, strDeposit As String
    Dim strRoomRate As String, strNotes As String, strGuestInvTo As String, strGuestInvName As String
    Dim strStatus As String, blnAdd As Boolean
    ''' <summary>
    ''' Starts False for each new instance, so a caller must set it explicitly to mark the other
    ''' case.
    ''' </summary>
    Public blnMenuCall As Boolean = False
    ''' <summary>
    ''' Zero by default.
    ''' </summary>
    Public RoomTransNo As Integer = 0

    ''' <summary>
    ''' InitializeComponent must run first, because every control field above stays Nothing until it
    ''' creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' AndAlso skips the release when Disposing is False or no container was ever created, so
        ' Nothing is never dereferenced.
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call always runs, whatever the branch above did, so the form's own resources
        ' are still released.
        MyBase.Dispose(Disposing)
    End Sub

End Class
