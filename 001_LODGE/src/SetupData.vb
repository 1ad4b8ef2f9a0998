' Dialog form that saves one setup description. The Update button either inserts a new setup row
' or rewrites the description of the row numbered in data(0), depending on frmOthers.ron, then
' requeries rs, refreshes frmOthers and closes. The Cancel button only disposes the form. Any
' exception is logged and shown, and the form stays open.
Imports VB = Microsoft.VisualBasic
Imports ADODB.Recordset
Imports System.data.sqlclient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Friend Class SetupData
    Inherits System.Windows.Forms.Form
    Private Sub BtnExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnUpdate.Click, BtnExit.Click
        Try

            ' Both buttons share this handler and are told apart only by Tag; a Tag other than
            ' "Cancel" or "Update" does nothing.
            Select Case eventSender.Tag
                Case "Cancel" 'Close
                    Dispose()


                Case "Update"
                    Dim coun As Short
                    coun = 0
                    ' Only an empty description is rejected; text made only of spaces is accepted.
                    If data(1).Text = "" Then
                        MsgBox("Please enter the setup description...", MsgBoxStyle.Information)
                        data(1).Focus()
                        Exit Sub
                    End If
                    ' When ron is neither "add" nor "edit", no SQL runs, but rs is still requeried
                    ' and the form still closes.
                    If frmOthers.ron = "add" Then
                        check_RStemp()
                        rstemp.Open("select * from setup", Cnn)
                        ' Finds the lowest free setup_no starting at 1. For example, rows 1, 2 and
                        ' 4 give 3. An empty table never enters the loop and is given 1.
                        Do While rstemp.RecordCount > 0
                            check_RStemp()
                            coun = coun + 1
                            rstemp.Open("select * from setup where setup_no = " & coun, Cnn)
                        Loop
                        If coun = 0 Then coun = 1
                        ' Doubling single quotes keeps apostrophes inside the SQL literal, so
                        ' O'Neil is sent as O''Neil.
                        Cnn.Execute("INSERT INTO setup (setup_no,description) VALUES (" & coun & ", '" & data(1).Text.Replace("'", "''") & "')")
                    ElseIf frmOthers.ron = "edit" Then
                        ' Val returns 0 for non-numeric text, so a non-numeric data(0) matches no
                        ' row and nothing is updated.
                        Cnn.Execute("update setup set description = '" & data(1).Text.Replace("'", "''") & "' where setup_no = " & Val(data(0).Text))
                    End If
                    rs.Requery(1)
                    frmOthers.fillSetup()
                    Dispose()
            End Select
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_SetupData_Toolbar1_ButtonClick" & _
                  Environment.NewLine & ex.Message)
            MsgBox("The setup could not be saved." & Environment.NewLine & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

End Class
