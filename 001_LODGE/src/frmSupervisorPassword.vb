' Keeps one shared default instance of this form: the DefInstance getter builds a new one whenever
' none exists or the last was disposed, and the constructor claims the default slot when that
' getter or the program's start-up is creating it.
Option Strict Off
Option Explicit On

Partial Friend Class frmSupervisorPassword
	Inherits System.Windows.Forms.Form
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' Any failure reading the entry point is swallowed, leaving no default set.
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
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmSupervisorPassword
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmSupervisorPassword
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				' Raising this flag makes the constructor store itself as the default.
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmSupervisorPassword()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal value As frmSupervisorPassword)
			m_vb6FormDefInstance = value
		End Set
	End Property
#End Region
End Class
