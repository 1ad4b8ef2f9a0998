Option Strict Off
Option Explicit On
''' <summary>
''' Collects an employee's details in the data controls, validates them and writes them to the
''' user_employee table with parameterised ADO commands. Whether a save inserts or updates is read
''' from FrmStaffData's ZenteBex value, "add" or "edit". After saving, the shared rs recordset is
''' requeried and FrmStaffData.fill is called so that form shows the change. A default instance is
''' kept in a shared field and rebuilt whenever it is missing or disposed.
''' </summary>
Friend Class frmEmpData
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Set to 1 on each save, then raised until no user_employee row has that employee_id.
	''' </summary>
	Private e As Short

	''' <summary>
	''' The form becomes the default instance when DefInstance is building it, or when its type
	''' declares the program's entry point. Reflection errors are ignored.
	''' </summary>
	Public Sub New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		InitializeComponent()
	End Sub

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmEmpData
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmEmpData
		Get
			' Rebuilding a disposed instance lets a closed form be shown again.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmEmpData()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmEmpData)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 
	
    Private Sub BtnUpdate_Click(ByVal sender As Object, ByVal e1 As System.EventArgs) Handles BtnExit.Click, BtnUpdate.Click
        Dim IDOki As Object = FrmStaffData
        ' The button's Tag chooses the action. Any other tag does nothing.
        Select Case sender.Tag

            Case "Cancel"
                Me.Close()

            Case "Save"
                Me.e = 1
                ' The contact number is optional, but if one is given it must be numeric.
                If Not data.Item(3).Text = "" Then
                    If Not IsNumeric(data.Item(3).Text) Then
                        MsgBox("The contact number you entered is invalid!")
                        Exit Sub
                    End If
                End If

                ' Checks run in order and the first empty field stops the save. Only the name
                ' field gets focus.
                If data.Item(1).Text = "" Then
                    MsgBox("Please enter your name...")
                    data.Item(1).Focus()
                    Exit Sub
                ElseIf data.Item(2).Text = "" Then
                    MsgBox("Please enter your address...")
                    Exit Sub
                ElseIf data.Item(4).Text = "" Then
                    MsgBox("Please enter your position...")
                    Exit Sub
                ElseIf data.Item(5).Text = "" Then
                    MsgBox("Please enter your user name...")
                    Exit Sub
                ElseIf data.Item(6).Text = "" Then
                    MsgBox("Please enter your password...")
                    Exit Sub
                End If

                If IDOki.ZenteBex = "add" Then
                    check_RStemp()
                    rstemp.Open("select * from user_employee", Cnn)
                    ' Worked example: with ids 1, 2 and 3 present, the lookups for 2 and 3 find
                    ' rows and the lookup for 4 finds none, so e ends at 4.
                    While rstemp.RecordCount > 0
                        check_RStemp()
                        e = e + 1
                        rstemp.Open("select * from user_employee where employee_id = " & CInt(e), Cnn)
                    End While
                    ExecuteEmployeeSql("insert into user_employee values (?,?,?,?,?,?,?)", CInt(e), data.Item(1).Text, data.Item(2).Text, data.Item(3).Text, data.Item(4).Text, data.Item(5).Text, data.Item(6).Text)
                ElseIf IDOki.ZenteBex = "edit" Then
                    ' The employee_id comes last, from data.Item(0), to match the position of the
                    ' final placeholder.
                    ExecuteEmployeeSql("update user_employee set name = ?, address = ?, contact_no = ?, position = ?, user_name = ?, password = ? where employee_id = ?", data.Item(1).Text, data.Item(2).Text, data.Item(3).Text, data.Item(4).Text, data.Item(5).Text, data.Item(6).Text, data.Item(0).Text)

                End If
                
                rs.Requery(1)
                IDOki.fill()

                Me.Close()
        End Select
    End Sub

    Private Sub ExecuteEmployeeSql(ByVal sql As String, ByVal ParamArray values() As Object)
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Cnn
        cmd.CommandText = sql
        For Each value As Object In values
            If TypeOf value Is String Then
                ' Parameters bind to the ? placeholders in call order. The size is at least 1, so
                ' empty strings still get a valid length. Non-string values are sent as integers.
                cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, CStr(value).Length), value))
            Else
                cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , value))
            End If
        Next
        cmd.Execute()
    End Sub

End Class
