''' <summary>
''' Form for adding or editing one row of the [function] table, with the mode read from
''' frmOthers.berg. Both buttons share one handler. Update checks the description, then inserts it
''' under a probed number or rewrites it for the number in data(0). It then requeries rs, refreshes
''' frmOthers' list and closes.
''' </summary>
Friend Class FunctionData
    Inherits System.Windows.Forms.Form

    Private Sub FunctionData_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click, BtnUpdate.Click
        Try
            ' The clicked button's Tag, not its name, picks the branch.
            Select Case sender.Tag
                Case "Cancel"
                    Call Dispose()
                Case "Update"
                    Dim tot_rs As Int16
                    tot_rs = 0

                    If data(1).Text = "" Then
                        MsgBox("Please enter the function description...", MsgBoxStyle.Information)
                        data(1).Focus()
                        Exit Sub
                    End If

                    If frmOthers.berg = "add" Then

                        Call check_RStemp()

                        rstemp.Open("select * from [function]", Cnn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)

                        ' Probing stops at the first number with no row: an empty table keeps 0,
                        ' while numbers 1 and 2 taken means probes 1, 2, 3 give 3.
                        Do While rstemp.RecordCount > 0
                            Call check_RStemp()
                            tot_rs = tot_rs + 1

                            rstemp.Open("select * from [function] where function_no = " & tot_rs, Cnn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
                        Loop

                        ' Doubling apostrophes keeps the description inside its SQL string
                        ' literal.
                        Cnn.Execute("INSERT INTO [function] (function_no,description) VALUES (" & tot_rs & ", '" & Replace(data(1).Text, "'", "''") & "')")

                    ElseIf frmOthers.berg = "edit" Then

                        Cnn.Execute("update [function] set description = '" & Replace(data(1).Text, "'", "''") & "' where function_no = " & CLng(data(0).Text))
                    End If
                    rs.Requery(1)
                    frmOthers.fillFunction()

                    Call Dispose()
            End Select
        Catch ex As Exception
            ' Errors are only logged, and the form stays open.
            Call WriteLog("There occured some error while Loading data_frmFunctionData_Toolbar1_ButtonClick" & Environment.NewLine & ex.Message)
        End Try
    End Sub

End Class
