' Declares the configuration form's controls, including printer, serial-port and till-text
' settings, and manages its default instance. The constructor registers the first qualifying
' instance in a shared field before building the controls. Dispose releases the designer's
' component container before handing off to the base form.
Option Strict Off
Option Explicit On

Imports System.IO.Ports
Partial Friend Class frmConfigure
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        ' Only the first qualifying instance becomes the default; later instances find the shared
        ' field set and leave it alone.
        If m_vb6FormDefInstance Is Nothing Then
            ' When the shared initializing flag is set, the instance being built is taken as the
            ' default with no entry-point check.
            If m_InitializingDefInstance Then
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
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True for an explicit Dispose call, so managed components are released only
        ' then, not during finalization.
        If Disposing Then
            ' components stays Nothing when the designer adds no container-owned items such as the
            ' tooltip, so the check avoids a null call.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base form is disposed on both paths so its window handle and child controls are
        ' released.
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents chkSounds As System.Windows.Forms.CheckBox
    Public WithEvents chkGST As System.Windows.Forms.CheckBox
    Public WithEvents chkA4Items As System.Windows.Forms.CheckBox
    Public WithEvents chkSearchVID As System.Windows.Forms.CheckBox
    Public WithEvents chkSaveTra As System.Windows.Forms.CheckBox
    Public WithEvents chkAutoTen As System.Windows.Forms.CheckBox
    Public WithEvents chkScale As System.Windows.Forms.CheckBox
    Public WithEvents chkPOSPrinterLogo As System.Windows.Forms.CheckBox
    Public WithEvents cmbCommPort As System.Windows.Forms.ComboBox
    Public WithEvents cmbDataBits As System.Windows.Forms.ComboBox
    Public WithEvents cmbStopBits As System.Windows.Forms.ComboBox
    Public WithEvents cmbParity As System.Windows.Forms.ComboBox
    Public WithEvents cmbBaudRate As System.Windows.Forms.ComboBox
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents parameters_Default As System.Windows.Forms.Button
    Public WithEvents cmdEdit As System.Windows.Forms.Button
    Public WithEvents chkBackup As System.Windows.Forms.CheckBox
    Public WithEvents chkPOSPrinterGraphics As System.Windows.Forms.CheckBox
    Public WithEvents _chkPrinter_8 As System.Windows.Forms.CheckBox
    Public WithEvents chkPrinterCut As System.Windows.Forms.CheckBox
    Public WithEvents _chkPrinter_7 As System.Windows.Forms.CheckBox
    Public WithEvents _chkPrinter_6 As System.Windows.Forms.CheckBox
    Public WithEvents _chkPrinter_5 As System.Windows.Forms.CheckBox
    Public WithEvents _chkPrinter_4 As System.Windows.Forms.CheckBox
    Public WithEvents _chkPrinter_3 As System.Windows.Forms.CheckBox
    Public WithEvents _chkPrinter_2 As System.Windows.Forms.CheckBox
    Public WithEvents _chkPrinter_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chkPrinter_0 As System.Windows.Forms.CheckBox
    Public WithEvents cmdUndo As System.Windows.Forms.Button
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents txtTillRight As System.Windows.Forms.TextBox
    Public WithEvents txtTillLeft As System.Windows.Forms.TextBox
    Public WithEvents txtTillSize As System.Windows.Forms.TextBox
    Public WithEvents txtTillFont As System.Windows.Forms.TextBox
    Public WithEvents cmbA4Printer As System.Windows.Forms.ComboBox
    Public WithEvents cmbReceiptPrinter As System.Windows.Forms.ComboBox
    Public WithEvents cmbDisplayPort As System.Windows.Forms.ComboBox
    Public WithEvents cmbTillType As System.Windows.Forms.ComboBox
    Public WithEvents txtTillChar As System.Windows.Forms.TextBox
    Public WithEvents cmdLocate As System.Windows.Forms.Button
    Public WithEvents txtServer As System.Windows.Forms.TextBox
#End Region
    ''' <summary>
    ''' Shared, so a single default instance exists per type across all callers, set only from the
    ''' constructor logic above.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmConfigure
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Dim at class level makes this field Private, and as a Short it holds values from -32768 to
    ''' 32767.
    ''' </summary>
    Dim gTillPort As Short
End Class
