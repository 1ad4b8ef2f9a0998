Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Data.OleDb
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Security.Cryptography
Partial Friend Class frmGroupReservation
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmbsearch As System.Windows.Forms.ComboBox
	Public WithEvents txtsearch As System.Windows.Forms.TextBox
	Public WithEvents cmdback As System.Windows.Forms.Button
	Public WithEvents chkE As System.Windows.Forms.CheckBox
	Public WithEvents cmdSearch As System.Windows.Forms.Button
	''' <summary>
	''' Ax wrappers host COM controls, which must be registered on the machine. Without that
	''' registration the form cannot be created.
	''' </summary>
	Public WithEvents l As AxMSComctlLib.AxListView
	Public WithEvents Label24 As System.Windows.Forms.Label
	Public WithEvents Label25 As System.Windows.Forms.Label
	Public WithEvents Label29 As System.Windows.Forms.Label
	Public WithEvents framSearchGuest As System.Windows.Forms.GroupBox
	Public WithEvents Combo3 As System.Windows.Forms.ComboBox
	Public WithEvents txtFaxNo As System.Windows.Forms.TextBox
	Public WithEvents txtCellNo As System.Windows.Forms.TextBox
	Public WithEvents txtEmail As System.Windows.Forms.TextBox
	Public WithEvents txtCompany As System.Windows.Forms.TextBox
	Public WithEvents txtTelNo As System.Windows.Forms.TextBox
	Public WithEvents txtNationality As System.Windows.Forms.TextBox
	Public WithEvents txtAge As System.Windows.Forms.TextBox
	Public WithEvents Option1 As System.Windows.Forms.RadioButton
	Public WithEvents txtAddress As System.Windows.Forms.TextBox
	Public WithEvents txtMI As System.Windows.Forms.TextBox
	Public WithEvents txtFN As System.Windows.Forms.TextBox
	Public WithEvents txtLN As System.Windows.Forms.TextBox
	Public WithEvents Command4 As System.Windows.Forms.Button
	Public WithEvents Combo2 As System.Windows.Forms.ComboBox
	Public WithEvents txtSex As System.Windows.Forms.TextBox
	Public WithEvents Option2 As System.Windows.Forms.RadioButton
	Public WithEvents cmbNational As System.Windows.Forms.ComboBox
	Public WithEvents cmbSex As System.Windows.Forms.ComboBox
	Public WithEvents cmdGBack As System.Windows.Forms.Button
	Public WithEvents cmdGSave As System.Windows.Forms.Button
	Public WithEvents txtTaxNo As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label28 As System.Windows.Forms.Label
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label27 As System.Windows.Forms.Label
	Public WithEvents Label26 As System.Windows.Forms.Label

	''' <summary>
	''' Shared across every instance, so there is one default form per application domain and not
	''' one per window.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmGroupReservation
	Private Shared m_InitializingDefInstance As Boolean

	Public Sub New()
		MyBase.New()
		' Only the first qualifying instance becomes the default. Later instances never replace
		' it, so closing one copy does not re-point the shared reference.
		If m_vb6FormDefInstance Is Nothing Then
			' The flag marks an instance being built on purpose to serve as the default, so it is
			' adopted without the startup-form check below.
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					' EntryPoint is Nothing when no executable entry point exists, such as under
					' the designer, and reading DeclaringType then throws. The empty Catch leaves
					' the default instance unset instead of failing construction.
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
		If Disposing Then
			' components stays Nothing when the designer added no container-owned components, and
			' calling Dispose on it would then throw.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' Runs whether or not Disposing is set, so the base form always releases its window handle
		' and child controls.
		MyBase.Dispose(Disposing)
	End Sub
#End Region

	''' <summary>
	''' These fields are typed Object, so with Option Strict Off every member call on them is bound
	''' at run time. A misspelled member fails only when that line executes.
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
	Public X As Object
	''' <summary>
	''' Short holds -32768 to 32767. Adding 1 to 32767 raises an OverflowException instead of
	''' wrapping round.
	''' </summary>
	Public z As Short
	Public T As Short
	Public G As Short
	Public o As Short
	Dim OldCode As Integer
	''' <summary>
	''' Decimal keeps base-10 fractions exact. For example, 0.1 + 0.2 gives 0.3, whereas Double
	''' gives 0.30000000000000004.
	''' </summary>
	Public amount As Decimal
	Public TotalAmount As Decimal
	Dim Status As String
	Dim TransType As String
	Dim Guest As String
	Dim Confirm As String
	Dim datenow As String
	Public GInv As Boolean
	Dim blnAdd As Boolean
	Dim CallInt As Integer

End Class
