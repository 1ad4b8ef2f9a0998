' Lists user logins in a ListView and sends add, edit, delete and permission actions to other
' forms. LoadList reads user_login through the shared rs2 recordset and adds one row per user with
' ID, login name, first and last name and a Yes/No supervisor column. New, double-click and the
' toolbar's New or Edit button set frmUserPasswordsAE's blnAdd, and UserID when editing, before
' showing it.
Option Strict Off
Option Explicit On
Friend Class frmUserPasswords
	Inherits System.Windows.Forms.Form
	
    Dim rst As New ADODB.Recordset
    ''' <summary>
    ''' Set True only in Load; until then chkActiveOnly changes do not reload the list.
    ''' </summary>
    Dim loading As Boolean = False
    Private Sub chkActiveOnly_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkActiveOnly.CheckStateChanged
        If loading = False Then Exit Sub
        LoadList()
    End Sub

    Private Sub cmdNew_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNew.Click
        With frmUserPasswordsAE
            .blnAdd = True
            .ShowDialog()
        End With
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Me.Dispose()
    End Sub

    Private Sub frmUserPasswords_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        loading = True
        LoadList()
    End Sub

    Public Sub LoadList()
        Try
            Dim Qry As String
            ' A checked box adds Disabled = 0; both queries leave out User_ID 1 and sort by user
            ' name.
            If chkActiveOnly.CheckState Then
                Qry = "SELECT User_ID,user_name,FirstName,LastName,Supervisor FROM user_login " & _
                "WHERE Disabled  = 0 AND User_ID <> 1 Order By User_Name"
            Else
                Qry = "SELECT User_ID,user_name,FirstName,LastName,Supervisor FROM user_login" & _
                " where User_ID <> 1  Order By User_Name"
            End If

            ' check_RS2 runs before every Open of rs2, which is shared state held outside this
            ' form.
            check_RS2()
            rs2.Open(Qry, Cnn)
            Dim itmX As ListViewItem
            ' The list is cleared only after Open succeeds, so a failed query leaves the previous
            ' rows in place.
            lvwUserPasswords.Items.Clear()
            If rs2.RecordCount <> 0 Then
                While rs2.EOF = False
                    itmX = New ListViewItem(rs2("User_ID").Value.ToString(), 0)
                    itmX.SubItems.Add(rs2("User_Name").Value)
                    ' Null names become empty text, so a user with no FirstName shows "" in that
                    ' column.
                    itmX.SubItems.Add(IIf(IsDBNull(rs2("FirstName").Value) = True, "", rs2("FirstName").Value))
                    itmX.SubItems.Add(IIf(IsDBNull(rs2("LastName").Value) = True, "", rs2("LastName").Value))
                    ' A Supervisor value of True shows "Yes"; any other value shows "No".
                    itmX.SubItems.Add(IIf(rs2("Supervisor").Value = True, "Yes", "No"))
                    lvwUserPasswords.Items.Add(itmX)
                    rs2.MoveNext()
                End While
            End If
        Catch ex As Exception
            MsgBox("There occured an error!.. " + ex.Message)
            WriteLog("There occured an error in frmUserPasswords->LoadList()!.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Sub lvwUserPasswords_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvwUserPasswords.DoubleClick
        With frmUserPasswordsAE
            If lvwUserPasswords.Items.Count > 0 Then
                .blnAdd = False
                ' The first column holds the User_ID text, so Val turns "12" into 12 for the edit
                ' form.
                .UserID = Val(lvwUserPasswords.SelectedItems(0).Text)
                .ShowDialog(Me)
            Else
                Exit Sub
            End If
        End With
    End Sub

    Private Sub tbNotes_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxMSComctlLib.IToolbarEvents_ButtonClickEvent)
        With frmUserPasswordsAE
            ' New and Edit fall through to the ShowDialog at the end; Refresh, Delete, Permissions
            ' and any other key return early.
            If eventArgs.button.Key = "New" Then
                .blnAdd = True
            ElseIf eventArgs.button.Key = "Edit" Then
                If lvwUserPasswords.Items.Count > 0 Then
                    .blnAdd = False
                    .UserID = Val(lvwUserPasswords.SelectedItems(0).Text)
                Else
                    Exit Sub
                End If
            ElseIf eventArgs.button.Key = "Refresh" Then
                LoadList()
                Exit Sub
            ElseIf eventArgs.button.Key = "Delete" Then
                If lvwUserPasswords.Items.Count = 0 Then Exit Sub
                If lvwUserPasswords.SelectedItems.Count = 0 Then Exit Sub
                If MsgBox("Are you sure you want to delete this user", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' Deletes by UserID from UserPasswords through cnnDB, then reloads the list
                    ' from user_login.
                    cnnDB.Execute("DELETE FROM UserPasswords Where UserID = " & Val(lvwUserPasswords.SelectedItems(0).Text))
                    LoadList()
                End If
                Exit Sub
            ElseIf eventArgs.button.Key = "Permissions" Then
                ' Hides this form while frmPermissions is shown modally.
                Me.Hide()
                frmPermissions.ShowDialog()
                Exit Sub
            Else
                Exit Sub
            End If
            .ShowDialog()
        End With
    End Sub
End Class
