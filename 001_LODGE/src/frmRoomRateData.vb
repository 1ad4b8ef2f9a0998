' Declares the controls and per-instance state of a Windows Forms dialog, mostly buttons paired
' with text boxes, weekday check boxes and two option buttons. The constructor builds the
' controls. Dispose releases the component container before handing off to the base form. The
' private Set fields are shared by all methods of the class.
Imports System.ComponentModel
Partial Friend Class frmRoomRateData
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' ToolTip1 lacks WithEvents, so no Handles clause can bind to its events.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets handlers bind through Handles clauses, and assigning a new control to one of
    ''' these fields moves those handlers to it.
    ''' </summary>
    Public WithEvents cmdApplyAll As System.Windows.Forms.Button
    Public WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents optPackage As System.Windows.Forms.RadioButton
    Public WithEvents optMonthly As System.Windows.Forms.RadioButton
    Public WithEvents cmdWDXCh As System.Windows.Forms.Button
    Public WithEvents txtWDXCh As System.Windows.Forms.TextBox
    Public WithEvents cmdWDXAd As System.Windows.Forms.Button
    Public WithEvents txtWDXAd As System.Windows.Forms.TextBox
    Public WithEvents cmdWEXCh As System.Windows.Forms.Button
    Public WithEvents txtWEXCh As System.Windows.Forms.TextBox
    Public WithEvents cmdWEXAd As System.Windows.Forms.Button
    Public WithEvents txtWEXAd As System.Windows.Forms.TextBox
    Public WithEvents cmdWD4Ad As System.Windows.Forms.Button
    Public WithEvents txtWD4Ad As System.Windows.Forms.TextBox
    Public WithEvents cmdWD3Ad As System.Windows.Forms.Button
    Public WithEvents txtWD3Ad As System.Windows.Forms.TextBox
    Public WithEvents cmdWD2Ad As System.Windows.Forms.Button
    Public WithEvents txtWD2Ad As System.Windows.Forms.TextBox
    Public WithEvents cmdWD1Ad As System.Windows.Forms.Button
    Public WithEvents txtWD1Ad As System.Windows.Forms.TextBox
    Public WithEvents cmdWE4Ad As System.Windows.Forms.Button
    Public WithEvents txtWE4Ad As System.Windows.Forms.TextBox
    Public WithEvents cmdWE3Ad As System.Windows.Forms.Button
    Public WithEvents txtWE3Ad As System.Windows.Forms.TextBox
    Public WithEvents cmdWE2Ad As System.Windows.Forms.Button
    Public WithEvents txtWE2Ad As System.Windows.Forms.TextBox
    Public WithEvents cmdWE1Ad As System.Windows.Forms.Button
    Public WithEvents txtWE1Ad As System.Windows.Forms.TextBox
    Public WithEvents txtNoChild As System.Windows.Forms.TextBox
    Public WithEvents chkSat As System.Windows.Forms.CheckBox
    Public WithEvents chkFri As System.Windows.Forms.CheckBox
    Public WithEvents chkThu As System.Windows.Forms.CheckBox
    Public WithEvents chkWed As System.Windows.Forms.CheckBox
    Public WithEvents chkTue As System.Windows.Forms.CheckBox
    Public WithEvents chkMon As System.Windows.Forms.CheckBox
    Public WithEvents chkSun As System.Windows.Forms.CheckBox
    Public WithEvents Text3 As System.Windows.Forms.TextBox
    Public WithEvents _data_99 As System.Windows.Forms.TextBox

    Private RoomCode As Short
    ''' <summary>
    ''' Typed Object, so member access through arrR and sNo resolves only at run time.
    ''' </summary>
    Private arrR As Object
    Public rNo As Integer
    Private sNo As Object
    Private iHKType As Short
    Private iRType As Integer
    Private fLoading As Boolean
    Public CallInt As Integer
    Public blnAdd As Boolean
    Public strRoomType As String
    Public RoomRateID As Integer
    Public RoomTypeID As Integer

    Private strFrom As String
    Private strTo As String
    ''' <summary>
    ''' A class-level Dim is Private, so these flags are visible only inside this form.
    ''' </summary>
    Dim setTaxable As Boolean
    Dim SetasDefault As Boolean
    Dim SetDisabled As Boolean
    Dim SetHighRateOnSigningSheet As Boolean
    Dim SetAddTourismLevyPercentage As Boolean
    Dim SetDailyCharge As Boolean
    Dim SetWeeklyCharge As Boolean
    Dim SetMonthlyCharge As Boolean
    Dim SetPackageCharge As Boolean

    ''' <summary>
    ''' Decimal stores amounts such as 0.10 exactly, where Double would round them.
    ''' </summary>
    Dim SetSingleAdult As Decimal
    Dim SetSecAdult As Decimal
    Dim SetThirdAdult As Decimal
    Dim SetFourthAdult As Decimal
    Dim SetWkndSingleAdult As Decimal
    Dim SetWkndSecAdult As Decimal
    Dim SetWkndThirdAdult As Decimal
    Dim SetWkndFourthAdult As Decimal
    Dim setExtraAdult As Decimal
    Dim SetExtraChild As Decimal
    Dim SetWkndExtraAdult As Decimal
    Dim SetWkndExtraChild As Decimal
    ''' <summary>
    ''' Starts False on every new instance and is separate from the private fLoading field.
    ''' </summary>
    Public Loading As Boolean = False

    ''' <summary>
    ''' Every WithEvents control field stays Nothing until InitializeComponent assigns it, so no
    ''' control may be touched before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is False on the finalizer path, where managed objects must not be touched.
        ' components is Nothing when no container was created.
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths, so the form and its child controls are released even when components
        ' is Nothing.
        MyBase.Dispose(Disposing)
    End Sub

End Class
