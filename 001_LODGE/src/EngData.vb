Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Friend Class EngData
	Inherits System.Windows.Forms.Form

#Region "Upgrade Support "
	''' <summary>
	''' Holds the shared default form. DefInstance recreates it whenever it is missing or has been
	''' disposed.
	''' </summary>
	Private Shared m_vb6FormDefInstance As EngData
	Private Shared m_InitializingDefInstance As Boolean
	Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			' The flag is True only while DefInstance is constructing the form, so this new
			' instance becomes the default one.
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
	Public Shared Property DefInstance() As EngData
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New EngData()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As EngData)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
	
	''' <summary>
	''' Handles both buttons and tells them apart by Tag: "Cancel" closes the form, and "Update"
	''' saves and then closes.
	''' </summary>
	Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnExit.Click, BtnUpdate.Click
		Try
			Select Case sender.Tag
				Case "Cancel"
					Me.Dispose()
					
				Case "Update"
					
					Dim enno As Short
					Dim cmd As ADODB.Command
					
					enno = 0
	                If data(1).Text = "" Then
	                    MsgBox("Please enter the engineering description...", MsgBoxStyle.Information, "4LODGE")
	                    data(1).Focus()
	                    Exit Sub
	                End If

	                ' frmOthers.nad decides whether a new row is inserted or an existing one is
	                ' updated. Any other value saves nothing, but the refresh and close below
	                ' still run.
	                If frmOthers.nad = "add" Then

	                    check_RStemp()
	                    rstemp.Open("select * from engineering", Cnn)
	                    ' Looks for the first unused eng_no, starting from 1. For existing numbers
	                    ' 1, 2 and 4, the loop stops at 3. If the table is empty, enno stays 0.
	                    Do While rstemp.RecordCount > 0
	                        check_RStemp()
	                        enno = enno + 1
	                        rstemp.Open("select * from engineering where eng_no = " & enno, Cnn)
	                    Loop
	                    cmd = New ADODB.Command
	                    cmd.ActiveConnection = Cnn
	                    cmd.CommandText = "INSERT INTO engineering (eng_no,description) VALUES (" & enno & ", ?)"
	                    ' The parameter size is Len of the description, which the empty check
	                    ' above keeps nonzero.
	                    cmd.Parameters.Append(cmd.CreateParameter("description", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Len(data(1).Text), data(1).Text))
	                    cmd.Execute()
	                ElseIf (frmOthers.nad = "edit") Then

	                    cmd = New ADODB.Command
	                    cmd.ActiveConnection = Cnn
	                    cmd.CommandText = "update engineering set description = ? where eng_no = " & Val(data(0).Text)
	                    cmd.Parameters.Append(cmd.CreateParameter("description", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, Len(data(1).Text), data(1).Text))
	                    cmd.Execute()
	                End If

	                ' The form requeries rs and then refreshes the list in frmOthers, so the saved
	                ' row appears before this form is disposed.
	                rs.Requery(1)
	                frmOthers.fillEng()
					Me.Dispose()
					
			End Select
		Catch ex As Exception
			Call WriteLog("There occured some error while Loading data_EngData_Toolbar1_ButtonClick" & Environment.NewLine & ex.Message)
			MsgBox("The engineering data could not be saved." & Environment.NewLine & ex.Message, MsgBoxStyle.Critical, "4LODGE")
		End Try
		
	End Sub
End Class
