' Shows the banquet table in the list view and hands rows to frmFuncRoomData for adding or
' editing. The shared recordset rs is opened on load and walked by fill. Double-click and the Edit
' button copy the selected row into that form and set mowd to "edit", while Add sets mowd to
' "add". Delete removes a row, then requeries rs and refills the list.
Option Strict Off
Option Explicit On
Friend Class frmFuncRoom
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Set to "add" or "edit" just before frmFuncRoomData is shown.
	''' </summary>
	Public mowd As String
	Private Sub frmFuncRoom_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        check_RS()
        ' The rows are ordered by banquet_no, and fill reads rs from wherever its cursor stands.
        rs.Open("select * from banquet order by banquet_no asc", Cnn, -1, -1)

        fill()
	End Sub
	 Public Sub fill()
		Dim col As Short

        Try
            lv.ListItems.Clear()
            ' The loop reads from the current row to EOF and never moves back to the first row, so
            ' rs must be freshly opened or requeried before each call.
            Do While rs.EOF = False
                lst = lv.ListItems.Add(, , rs.Fields(0))
                For col = 1 To 2
                    lst.SubItems(col) = CStr(rs.Fields(col).Value)
                Next
                rs.MoveNext()
            Loop
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmfuncRoom_fill" & vbNewLine & ex.Message)
        End Try
	End Sub
	
	Private Sub lv_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lv.DblClick
		
		Dim col As Short
		
        Try

            mowd = "edit"
            frmFuncRoomData.data(0).Text = lv.SelectedItem.Text
            ' In edit mode the banquet number is the row's key, so it is locked.
            frmFuncRoomData.data(0).ReadOnly = True

            For col = 1 To 2
                frmFuncRoomData.data(col).Text = lv.SelectedItem.SubItems(col)
            Next
            frmFuncRoomData.ShowDialog(frmMain)
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmfuncRoom_lv_DblClick" & vbNewLine & ex.Message)
        End Try
		
	End Sub
	
	Private Sub BtnAdd_Click _
        (ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles BtnEdit.Click, BtnAdd.Click, Btndelete.Click, BtnClose.Click

        Dim rslt As MsgBoxResult

        Try
            ' One handler serves all four buttons, and the button's Tag picks the action.
            Dim item As Object = sender.Tag

            If item = "Add" Then
                mowd = "add"

                frmFuncRoomData.ShowDialog(frmMain)
            ElseIf item = "Edit" Then
                lv_DblClick(lv, New System.EventArgs)

            ElseIf item = "Trash" Then
                If lv.SelectedItem Is Nothing Then
                    MsgBox("Please select a banquet to delete.")
                    Exit Sub
                End If
                rslt = MsgBox("Are you sure do you want to delete banquet " & lv.SelectedItem.SubItems(1), MsgBoxStyle.YesNo)

                If rslt = MsgBoxResult.Yes Then
                    Dim cmd As New ADODB.Command
                    cmd.ActiveConnection = Cnn
                    cmd.CommandText = "delete from banquet where banquet_no = ?"
                    ' The list item text holds field 0, so a row showing "12" deletes banquet_no
                    ' 12.0.
                    cmd.Parameters.Append(cmd.CreateParameter("banquet_no", ADODB.DataTypeEnum.adDouble, ADODB.ParameterDirectionEnum.adParamInput, , CDbl(lv.SelectedItem.Text)))
                    Try
                        cmd.Execute()
                    Catch delEx As Exception
                        MsgBox("The banquet could not be deleted." & vbNewLine & delEx.Message)
                        ' Rethrowing skips the refresh, and the outer handler logs the error.
                        Throw
                    End Try
                    ' Requery resets the cursor so that fill lists only the remaining rows.
                    rs.Requery(1)
                    fill()
                End If

            ElseIf item = "Close" Then
                Me.Dispose()

            End If
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmfuncRoom_Toolbar1_ButtonClick" & vbNewLine & ex.Message)
        End Try
    End Sub
End Class
