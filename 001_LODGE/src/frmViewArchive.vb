' Partial Windows Forms class holding the designer's control fields for a form with a two-page tab
' control and the form's shared default-instance logic. Each page carries a date picker, an
' ActiveX list view, labels, group boxes and buttons. Two text boxes and three labels sit outside
' the pages. The constructor registers a default instance before building the controls, and
' Dispose releases the component container before the base form cleans up. The last few fields are
' private working state for the form's other code.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmViewArchive
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	''' <summary>
	''' Holds at most one default instance. The constructor fills it only while it is still Nothing,
	''' so later instances never replace the first.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmViewArchive
	''' <summary>
	''' While True, the constructor takes the next new instance as the default without checking the
	''' entry point.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' EntryPoint is Nothing for an assembly with no entry point. The empty Catch
				' swallows that failure so the form still builds, just without a default instance.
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
		' Disposing is False on the finalizer path, where the managed components must not be
		' touched.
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
	Public WithEvents txtChilds As System.Windows.Forms.TextBox
	Public WithEvents txtAdults As System.Windows.Forms.TextBox
	Public WithEvents ll As AxMSComctlLib.AxListView
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents DTPicker2 As System.Windows.Forms.DateTimePicker
	Public WithEvents Frame6 As System.Windows.Forms.GroupBox
	Public WithEvents Command3 As System.Windows.Forms.Button
	Public WithEvents Command2 As System.Windows.Forms.Button
	Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents l As AxMSComctlLib.AxListView
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents DTPicker1 As System.Windows.Forms.DateTimePicker
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents Command1 As System.Windows.Forms.Button
	Public WithEvents Command4 As System.Windows.Forms.Button
	Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents SSTab1 As System.Windows.Forms.TabControl
	Public WithEvents lblGuestCode As System.Windows.Forms.Label
	Public WithEvents lblRoomNo As System.Windows.Forms.Label
	Public WithEvents datelbl As System.Windows.Forms.Label
#End Region
	''' <summary>
	''' In VB.NET the trailing As String types all four names, not only the last.
	''' </summary>
	Dim strno, strnoo, ronald, ronaldo As String
	''' <summary>
	''' Class-level Dim is Private, so these fields are visible only within this form class.
	''' </summary>
	Dim LOCALiType As Short
	Dim LOCALlResID As Integer
End Class
