' Declares the controls of a cash-up form: exit, cash and declaration buttons, three numbered sets
' (0 to 2) of grid button, panel, flex grid, edit box, caption label and total label, plus a set
' of note and coin boxes and labels with net, float and gross figures. Indexed array fields let
' handlers reach the numbered controls by a shared index. The constructor builds the form, and
' Dispose releases the component container. Option Strict Off allows late binding and implicit
' narrowing throughout the class.
Option Strict Off
Option Explicit On

Partial Friend Class frmCashup
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' The base Form must be constructed before InitializeComponent creates and attaches child
    ''' controls to it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Managed components are released only on explicit disposal; on the finalizer path Disposing
    ''' is False and they are left alone.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            ' The container stays Nothing when the form holds no component that needed one, so it
            ' must be checked before use.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths, so the form's own resources are always released.
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdDeclation As System.Windows.Forms.Button
    Public WithEvents cmdCash As System.Windows.Forms.Button
    ''' <summary>
    ''' The underscore-suffixed controls are the numbered members matching the index used by the
    ''' array fields below.
    ''' </summary>
    Public WithEvents _cmdGrid_0 As System.Windows.Forms.Button
    Public WithEvents _cmdGrid_1 As System.Windows.Forms.Button
    Public WithEvents _cmdGrid_2 As System.Windows.Forms.Button
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents _txtEdit_2 As System.Windows.Forms.TextBox
    Public WithEvents _gridEdit_2 As AxMSFlexGridLib.AxMSFlexGrid
    Public WithEvents _lblGridTotal_2 As System.Windows.Forms.Label
    Public WithEvents _lbl_3 As System.Windows.Forms.Label
    Public WithEvents _picContainer_2 As System.Windows.Forms.Panel
    Public WithEvents _txtEdit_1 As System.Windows.Forms.TextBox
    Public WithEvents _gridEdit_1 As AxMSFlexGridLib.AxMSFlexGrid
    Public WithEvents _lblGridTotal_1 As System.Windows.Forms.Label
    Public WithEvents _lbl_2 As System.Windows.Forms.Label
    Public WithEvents _picContainer_1 As System.Windows.Forms.Panel
    Public WithEvents _txtEdit_0 As System.Windows.Forms.TextBox
    Public WithEvents _gridEdit_0 As AxMSFlexGridLib.AxMSFlexGrid
    Public WithEvents _lblGridTotal_0 As System.Windows.Forms.Label
    Public WithEvents _lbl_1 As System.Windows.Forms.Label
    Public WithEvents _picContainer_0 As System.Windows.Forms.Panel
    Public WithEvents _txtTillNote_0 As System.Windows.Forms.TextBox
    Public WithEvents _txtDrawNote_0 As System.Windows.Forms.TextBox
    Public WithEvents _txtDrawCoin_0 As System.Windows.Forms.TextBox
    Public WithEvents _txtTillCoin_0 As System.Windows.Forms.TextBox
    Public WithEvents _lblTillNote_0 As System.Windows.Forms.Label
    Public WithEvents _lblTillCoin_0 As System.Windows.Forms.Label
    Public WithEvents _lblNoteName_0 As System.Windows.Forms.Label
    Public WithEvents _lblDrawNote_0 As System.Windows.Forms.Label
    Public WithEvents _lblDrawNoNote_0 As System.Windows.Forms.Label
    Public WithEvents _lblDrawNoCoin_0 As System.Windows.Forms.Label
    Public WithEvents _lblDrawCoin_0 As System.Windows.Forms.Label
    Public WithEvents _lblCoinName_0 As System.Windows.Forms.Label
    Public WithEvents lblTill As System.Windows.Forms.Label
    Public WithEvents lblDraw As System.Windows.Forms.Label
    Public WithEvents lblNetCash As System.Windows.Forms.Label
    Public WithEvents lblNetCashName As System.Windows.Forms.Label
    Public WithEvents lblFloat As System.Windows.Forms.Label
    Public WithEvents lblFloatName As System.Windows.Forms.Label
    Public WithEvents lblGrossCashName As System.Windows.Forms.Label
    Public WithEvents lblGrossCash As System.Windows.Forms.Label
    Public WithEvents lblDrawNotesTotal As System.Windows.Forms.Label
    Public WithEvents lblTillNotesTotal As System.Windows.Forms.Label
    Public WithEvents lblTextNotesTotal As System.Windows.Forms.Label
    Public WithEvents lblTextCoinsTotal As System.Windows.Forms.Label
    Public WithEvents lblTillCoinsTotal As System.Windows.Forms.Label
    Public WithEvents lblDrawCoinsTotal As System.Windows.Forms.Label
    Public WithEvents _lbl_0 As System.Windows.Forms.Label
    Public WithEvents picCash As System.Windows.Forms.Panel
    Public WithEvents Picture2 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' These VB6 compatibility arrays map an index to a control, so one handler can serve every
    ''' numbered button, grid or label.
    ''' </summary>
    Public WithEvents cmdGrid As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    Public WithEvents gridEdit As AxMSFlexGridArray
    Public WithEvents lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
#End Region

    ''' <summary>
    ''' With no initializer this flag starts False.
    ''' </summary>
    Private loading As Boolean
    ''' <summary>
    ''' Created as the form is constructed, before the constructor body runs.
    ''' </summary>
    Public gDeclaration As New declaration
    ''' <summary>
    ''' Stays Nothing until a connection is assigned.
    ''' </summary>
    Private cn As ADODB.Connection
    ''' <summary>
    ''' Dim at class level makes this field Private.
    ''' </summary>
    Dim flag As Boolean = False

End Class
