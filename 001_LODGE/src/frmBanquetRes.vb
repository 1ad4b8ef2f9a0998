' Declares the controls and per-instance state of a Windows Forms dialog: text boxes, combo boxes,
' buttons, labels and two group boxes, plus public fields other code can read or set and private
' fields for times, price, quantity and status. The constructor may register the instance as the
' class's shared default instance, then builds the controls; Dispose releases them. A block of
' constants gives each clock hour a number on a 1–24 scale.
Option Strict Off
Option Explicit On
Partial Friend Class frmBanquetRes
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdGuest As System.Windows.Forms.Button
    Public WithEvents txtClient As System.Windows.Forms.TextBox
    Public WithEvents txtAddress As System.Windows.Forms.TextBox
    Public WithEvents txtContactNo As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents lblMealPrice As System.Windows.Forms.TextBox
    Public WithEvents cmdMealDes As System.Windows.Forms.Button
    Public WithEvents cmdEng As System.Windows.Forms.Button
    Public WithEvents cmdLoc As System.Windows.Forms.Button
    Public WithEvents txtQuantity As System.Windows.Forms.TextBox
    Public WithEvents cboLoc As System.Windows.Forms.ComboBox
    Public WithEvents cboEng As System.Windows.Forms.ComboBox
    Public WithEvents cboMealType As System.Windows.Forms.ComboBox
    Public WithEvents cboMealDes As System.Windows.Forms.ComboBox
    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents lblMealPrice0 As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents lblAmount As System.Windows.Forms.Label
    Public WithEvents lblCap As System.Windows.Forms.Label
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents txtDep As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Shared default instance of the form, kept across all instances; only the constructor shown
    ''' here assigns it, and only while it is still Nothing.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmBanquetRes
    ''' <summary>
    ''' Read by the constructor: when True, the next instance built becomes the default instance no
    ''' matter which form started the program.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
#End Region

    Public showOnly As Boolean = False
    Public ResId As Integer = 0
    Public brn As Integer
    Public amount As Decimal
    Public TotalAmount As Decimal
    Private TimeStart As Date
    Private TimeEnd As Date
    Private MealPrice As Decimal
    Private MealQTY As Decimal
    Dim tempDeposit As String
    Dim Status As String
    ''' <summary>
    ''' Hour constants run 1 to 24 in clock order, so afternoon hours add 12 (intONEpm = 13,
    ''' intSIXpm = 18) and midnight is 24 rather than 0, placing it after intELEVENpm = 23.
    ''' </summary>
    Private Const intONEam As Decimal = 1
    Private Const intTWOam As Decimal = 2
    Private Const intTHREEam As Decimal = 3
    Private Const intFOURam As Decimal = 4
    Private Const intFIVEam As Decimal = 5
    Private Const intSIXam As Decimal = 6
    Private Const intSEVENam As Decimal = 7
    Private Const intEIGHTam As Decimal = 8
    Private Const intNINEam As Decimal = 9
    Private Const intTENam As Decimal = 10
    Private Const intELEVENam As Decimal = 11
    Private Const intTWELVEpm As Decimal = 12
    Private Const intONEpm As Decimal = 13
    Private Const intTWOpm As Decimal = 14
    Private Const intTHREEpm As Decimal = 15
    Private Const intFOURpm As Decimal = 16
    Private Const intFIVEpm As Decimal = 17
    Private Const intSIXpm As Decimal = 18
    Private Const intSEVENpm As Decimal = 19
    Private Const intEIGHTpm As Decimal = 20
    Private Const intNINEpm As Decimal = 21
    Private Const intTENpm As Decimal = 22
    Private Const intELEVENpm As Decimal = 23
    Private Const intTWELVEam As Decimal = 24

    ''' <summary>
    ''' Only the first qualifying instance becomes the default; later instances leave
    ''' m_vb6FormDefInstance untouched because of the Is Nothing check.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' EntryPoint is Nothing when the executing assembly has no entry method, so
                ' dereferencing it can throw; the empty Catch lets construction go on without
                ' setting a default instance.
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        ' Applies when this form's type declares the program's entry point, i.e.
                        ' it is the start-up form.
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
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True on an explicit Dispose call, when the managed components container may
        ' be released; on the finalizer path it is False and only the base cleanup runs.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' Runs in both cases so the base Form always releases its own resources.
        MyBase.Dispose(Disposing)
    End Sub

End Class
