' Holds the controls for a reports window: date pickers, text boxes, combo boxes and buttons
' grouped in frames and tab pages for daily, monthly, VAT and other report ranges. The constructor
' may record the instance as a shared default before building the controls, and Dispose releases
' the component container.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class frmReports
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdOSD As System.Windows.Forms.Button
	Public WithEvents DTPicker13 As System.Windows.Forms.DateTimePicker
	Public WithEvents Frame34 As System.Windows.Forms.GroupBox
	Public WithEvents DTPicker12 As System.Windows.Forms.DateTimePicker
	Public WithEvents Frame33 As System.Windows.Forms.GroupBox
	Public WithEvents Text10 As System.Windows.Forms.TextBox
	Public WithEvents Command17 As System.Windows.Forms.Button
	Public WithEvents Frame31 As System.Windows.Forms.GroupBox
	Public WithEvents Command16 As System.Windows.Forms.Button
	Public WithEvents Combo4 As System.Windows.Forms.ComboBox
	Public WithEvents Text9 As System.Windows.Forms.TextBox
	Public WithEvents Frame30 As System.Windows.Forms.GroupBox
	Public WithEvents Command15 As System.Windows.Forms.Button
	Public WithEvents cmdVATReport As System.Windows.Forms.Button
	Public WithEvents dtVATS As System.Windows.Forms.DateTimePicker
	Public WithEvents Frame32 As System.Windows.Forms.GroupBox
	Public WithEvents dtVATE As System.Windows.Forms.DateTimePicker
	Public WithEvents Frame35 As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab5_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents cmdTraReport As System.Windows.Forms.Button
	Public WithEvents dtTraRepS As System.Windows.Forms.DateTimePicker
	Public WithEvents Frame37 As System.Windows.Forms.GroupBox
	Public WithEvents dtTraRepE As System.Windows.Forms.DateTimePicker
	Public WithEvents Frame36 As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab5_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents SSTab5 As System.Windows.Forms.TabControl
	Public WithEvents Frame29 As System.Windows.Forms.GroupBox
	Public WithEvents cmdDaily As System.Windows.Forms.Button
	Public WithEvents dtDaily As System.Windows.Forms.DateTimePicker
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents txtyear As System.Windows.Forms.TextBox
	Public WithEvents cbomonth As System.Windows.Forms.ComboBox
	Public WithEvents cmdMonthly As System.Windows.Forms.Button
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	''' <summary>
	''' Shared default instance of this form, kept for VB6-style access to the form by its class
	''' name.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmReports
	''' <summary>
	''' While True, the next instance constructed is adopted as the default instance.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
	Public int1 As Short
	Public Sub New()
		MyBase.New()
		' The default is set at most once; later instances leave an existing default unchanged.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' Assembly.EntryPoint is Nothing when there is no entry point, so the comparison
				' can throw; the empty Catch leaves the default unset instead of failing
				' construction.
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
		' Components are released only on an explicit Dispose, not when called from the finalizer
		' with Disposing False.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base form is disposed in every case, whatever the value of Disposing.
		MyBase.Dispose(Disposing)
	End Sub
#End Region 
End Class
