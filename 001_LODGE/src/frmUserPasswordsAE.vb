Option Strict Off
Option Explicit On
''' <summary>
''' Form for adding or editing one row of User_login: name, password, supervisor and night-audit
''' flags and the disabled flag. It works through the shared recordsets rs and rstemp on the
''' connection Cnn. The caller sets blnAdd and UserID before the form loads.
''' </summary>
Friend Class frmUserPasswordsAE
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' True while the form is adding a user that has not been written yet. SaveUser sets it to
	''' False after a save, so the permission buttons use it to tell whether the save went through.
	''' </summary>
	Public blnAdd As Boolean
	''' <summary>
	''' Holds the id from GetUserID, which is written into user_ID of a newly appended row.
	''' </summary>
	Dim e As Integer
    ''' <summary>
    ''' Id of the user being edited. Queries convert it with CInt. After an insert in SaveUser it is
    ''' replaced by the table's highest user_ID.
    ''' </summary>
    Public UserID As Short

    Private Sub chkSupervisor_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkSupervisor.CheckStateChanged
        ' Under Option Strict Off any nonzero CheckState counts as true, so an indeterminate state
        ' also shows the supervisor password field.
        If chkSupervisor.CheckState Then
            txtSupervisorPassword.Visible = True
            lblUserSupervisor.Visible = True
        Else
            txtSupervisorPassword.Visible = False
            lblUserSupervisor.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Saves the form to the database without closing it, so a permission dialog can open on a
    ''' stored user. If Valid refuses the input, it exits early and blnAdd keeps its value. Errors
    ''' are shown and logged but not rethrown.
    ''' </summary>
    Private Sub SaveUser()
        Dim rsCheck As New ADODB.Recordset
        Try
            check_RS()
            If Valid() Then
                ' In edit mode this selects the existing row, so the field writes below change it.
                ' In add mode AddNew appends a new row instead.
                rs.Open("SELECT * FROM User_Login WHere user_ID = " & CInt(UserID) & " AND User_Hidden = 0", Cnn)
                If blnAdd Then
                    rs.AddNew()
                    ' GetUserID closes and reopens rstemp, so whatever rstemp held before is lost
                    ' here.
                    GetUserID()
                    rs.Fields("user_ID").Value = e
                End If
                rs.Fields("User_Name").Value = txtUserName.Text
                rs.Fields("FirstName").Value = txtFirstName.Text
                rs.Fields("LastName").Value = txtLastName.Text
                rs.Fields("User_Password").Value = txtPassword.Text
                ' The CheckState is stored as its number: 0 unchecked, 1 checked.
                rs.Fields("Supervisor").Value = chkSupervisor.CheckState
                rs.Fields("Supervisor_Password").Value = txtSupervisorPassword.Text
                rs.Fields("user_night_audit").Value = chkRunNightAudit.CheckState
                rs.Fields("disabled").Value = Check1.CheckState
                rs.Update()
            Else
                Exit Sub
            End If
            If blnAdd Then
                check_RS()
                ' Reads the highest user_ID back as the new UserID. For a row written with max+1
                ' this is the id just inserted, for example 6 after the ids 1, 2 and 5.
                rs.Open("SELECT MAX(user_ID) as MaxUserID FROM User_login", Cnn)
                UserID = rs.Fields("MaxUserID").Value
            End If
            ' Because the flag is cleared, a second permission click updates this row instead of
            ' appending another user.
            blnAdd = False
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmUserPasswordsAE->SaveUser()!.. " & vbNewLine & ex.Message)
        End Try
    End Sub
    
    ''' <summary>
    ''' Each permission button saves the user first. A new user that was not saved (refused or
    ''' failed) has no id yet, so no permissions open.
    ''' </summary>
    Private Sub cmdCheckedIn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCheckedIn.Click
        SaveUser()
        If blnAdd Then Exit Sub
        With frmPermissions
            ' Each permission button differs only in the BitType number it hands to
            ' frmPermissions; the value is 6 here. loadItem receives the id saved just before.
            .BitType = 6
            .loadItem(UserID)
            .ShowDialog()
        End With
    End Sub
    Private Sub cmdConfirmedReservations_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdConfirmedReservations.Click
        SaveUser()
        If blnAdd Then Exit Sub
        With frmPermissions
            .BitType = 7
            .loadItem(UserID)
            .ShowDialog()
        End With
    End Sub
	
	Private Sub cmdMaintenancePermissions_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMaintenancePermissions.Click
		
        SaveUser()
        If blnAdd Then Exit Sub
        With frmPermissions
            .BitType = 2
            .loadItem(UserID)
            .ShowDialog()
        End With
    End Sub
    Private Sub cmdReportingPermissions_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReportingPermissions.Click
        SaveUser()
        If blnAdd Then Exit Sub
        With frmPermissions
            .BitType = 5
            .loadItem(UserID)
            .ShowDialog()
        End With
    End Sub
    Private Sub cmdReservationPermissions_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReservationPermissions.Click
        SaveUser()
        If blnAdd Then Exit Sub
        With frmPermissions
            .BitType = 3
            .loadItem(UserID)
            .ShowDialog()
        End With
    End Sub
    Private Sub cmdRoomPermissions_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRoomPermissions.Click
        SaveUser()
        If blnAdd Then Exit Sub
        With frmPermissions
            .BitType = 4
            .loadItem(UserID)
            .ShowDialog()
        End With
    End Sub

    ''' <summary>
    ''' Saves like SaveUser, and also does three more things. It refreshes the signed-in user's
    ''' cached flags, it keeps the last enabled user from being disabled, and it reloads the list on
    ''' frmUserPasswords. Then it disposes this form. It does not read back UserID after an insert.
    ''' </summary>
    Private Sub cmdSaveUser_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSaveUser.Click
        Try
            check_RS()
            If Valid() Then
                ' The recordset opens with CursorType 2 (adOpenDynamic) and LockType -1
                ' (adLockUnspecified).
                rs.Open("SELECT * FROM User_login WHere user_ID = " & CInt(UserID) & " And user_Hidden = 0", Cnn, 2, -1)
                If blnAdd Then
                    rs.AddNew()
                    GetUserID()
                    rs.Fields("user_ID").Value = e
                End If
                rs.Fields("User_Name").Value = txtUserName.Text
                rs.Fields("FirstName").Value = txtFirstName.Text
                rs.Fields("LastName").Value = txtLastName.Text
                rs.Fields("User_Password").Value = txtPassword.Text
                rs.Fields("Supervisor").Value = chkSupervisor.CheckState
                rs.Fields("Supervisor_Password").Value = txtSupervisorPassword.Text
                rs.Fields("user_night_audit").Value = chkRunNightAudit.CheckState
                ' When the edited row is the signed-in user (Module1.UserID), the global
                ' supervisor and night-audit flags are updated at once, so the session does not
                ' wait for a new login.
                If UserID = Module1.UserID Then blnuserSupervisor = IIf(chkSupervisor.CheckState = System.Windows.Forms.CheckState.Checked, True, False)
                If UserID = Module1.UserID Then blnUser_Night_Audit = IIf(chkRunNightAudit.CheckState = System.Windows.Forms.CheckState.Checked, True, False)
                check_RStemp()
                ' Loads the enabled users to count them. That count decides whether the disabled
                ' box may be applied.
                rstemp.Open("SELECT * FROM User_login Where Disabled = 0 ", Cnn)
                ' With exactly one enabled user and an edit, a stored disabled value of false
                ' matches neither branch below. So ticking Check1 for that user leaves disabled at
                ' 0, and the last enabled login stays usable. A disabled row can still be
                ' re-enabled through the ElseIf.
                If rstemp.RecordCount = 1 And Not blnAdd Then
                    If rs.Fields("disabled").Value And Check1.CheckState Then
                        Me.Close()
                    ElseIf rs.Fields("disabled").Value And Not Check1.CheckState Then
                        rs.Fields("disabled").Value = Check1.CheckState
                    End If
                Else
                    rs.Fields("disabled").Value = Check1.CheckState
                End If
                rs.Update()
                ' The list form is refreshed before this form is disposed, so the edit shows as
                ' soon as the dialog goes away.
                Call frmUserPasswords.LoadList()
                Me.Dispose()
            End If
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmUserPasswordsAE->cmdSaveUser_Click()!.. " & vbNewLine & ex.Message)
        End Try
    End Sub

	''' <summary>
	''' Checks the fields in a fixed order. The first failure shows a message, usually moves focus
	''' to that field, and returns False. Only input that passes every check returns True.
	''' </summary>
	Private Function Valid() As Boolean
		Valid = False
		If (txtUserName.Text = "") Then
			
			MsgBox("Please enter the user name", MsgBoxStyle.Information)
			txtUserName.Focus()
        ElseIf (txtFirstName.Text = "") Then
            MsgBox("Please enter the first name", MsgBoxStyle.Information)
            txtFirstName.Focus()
		ElseIf (LCase(txtUserName.Text) = "4pay") Then 
			MsgBox("Username chosen is in use", MsgBoxStyle.Information)
		ElseIf (txtPassword.Text = "") Then 
			MsgBox("Please enter the Password", MsgBoxStyle.Information)
			txtPassword.Focus()
		ElseIf (chkSupervisor.CheckState) And (txtSupervisorPassword.Text = "") Then 
			MsgBox("Please enter the Supervisor Password", MsgBoxStyle.Information)
			txtSupervisorPassword.Focus()
		ElseIf (txtPassword.Text <> txtconfirmPassword.Text) Then 
			MsgBox("Your passwords do not match.", MsgBoxStyle.Information)
			txtconfirmPassword.Focus()
		Else
			Valid = True
		End If
		
	End Function
	
	''' <summary>
	''' Closes without saving. A permission button may already have saved the user through SaveUser,
	''' and that row stays.
	''' </summary>
	Private Sub cmdUndo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUndo.Click
		Me.Dispose()
	End Sub
	
	Private Sub cmdUpdatePermissions_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdatePermissions.Click
		
        SaveUser()
        If blnAdd Then Exit Sub
        With frmPermissions
            .BitType = 1
            .loadItem(UserID)
            .ShowDialog()
        End With
    End Sub
    
	''' <summary>
	''' LoadCombo runs first. In add mode the controls are left blank. Otherwise rstemp is opened on
	''' UserID before DisplayForEdit reads it, so the order matters.
	''' </summary>
	Private Sub frmUserPasswordsAE_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        LoadCombo()
        If blnAdd = True Then
            Exit Sub
        Else
            check_RStemp()
            rstemp.Open("SELECT * FROM User_login WHERE User_ID = " & CInt(UserID), Cnn)
            DisplayForEdit()
        End If
	End Sub
	
	''' <summary>
	''' Copies the current row of rstemp into the controls, so rstemp must already be open on one
	''' user. First name, last name and supervisor password turn NULL into an empty string; user
	''' name and password are assigned directly.
	''' </summary>
	Public Sub DisplayForEdit()
        Try
            With rstemp
                txtUserName.Text = .Fields("User_Name").Value
                txtFirstName.Text = IIf(IsDBNull(.Fields("FirstName").Value), "", .Fields("FirstName").Value)
                txtLastName.Text = IIf(IsDBNull(.Fields("LastName").Value), "", .Fields("LastName").Value)
                ' IIf turns the stored Boolean into CheckState 1 or 0.
                Check1.CheckState = IIf(.Fields("disabled").Value = True, 1, 0)
                txtPassword.Text = .Fields("User_Password").Value
                ' The confirm box gets the stored password as well, so Valid passes when the
                ' password is left unchanged.
                txtconfirmPassword.Text = .Fields("User_Password").Value
                chkSupervisor.CheckState = IIf(.Fields("Supervisor").Value = True, 1, 0)
                chkRunNightAudit.CheckState = IIf(.Fields("user_night_audit").Value = True, 1, 0)
                ' The supervisor password is loaded and shown only when the Supervisor flag is
                ' set. Otherwise the field stays hidden and empty.
                If chkSupervisor.CheckState Then
                    lblUserSupervisor.Visible = True
                    txtSupervisorPassword.Visible = True
                    txtSupervisorPassword.Text = IIf(IsDBNull(.Fields("Supervisor_Password").Value), "", .Fields("Supervisor_Password").Value)
                End If
            End With
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmUserPasswordsAE->DisplayForEdit()!.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    Public Sub LoadCombo()
        Dim rs As New ADODB.Recordset
    End Sub
	Private Sub frmUserPasswordsAE_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
					
    End Sub

    ''' <summary>
    ''' Computes the next id as MAX(user_id)+1 into e, for example 6 when the largest id is 5. It
    ''' falls back to 1 when the query returns no row. On an error e keeps its previous value.
    ''' </summary>
    Private Sub GetUserID()
        Try
            If rstemp.State = ADODB.ObjectStateEnum.adStateOpen Then rstemp.Close()
            rstemp.Open("SELECT max(user_id) + 1 as Count FROM user_login", Cnn)
            If rstemp.RecordCount <> 0 Then e = rstemp.Fields("Count").Value Else e = 1
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmUserPasswordsAE->GetUserID()!.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Sub UnConfirmedReservations_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UnConfirmedReservations.Click
        SaveUser()
        If blnAdd Then Exit Sub
        With frmPermissions
            ' Same pattern as the other permission buttons, using BitType 8.
            .BitType = 8
            .loadItem(UserID)
            .ShowDialog()
        End With
    End Sub
End Class
