' Collects a banquet location and pax count, checks that both are filled, and writes them to the
' banquet table through the shared connection Cnn. In add mode it picks a free banquet_no by
' probing numbers one at a time. In edit mode it updates the row whose number is in data(0). After
' saving it requeries rs, calls frmFuncRoom.fill so the parent list shows the change, and disposes
' itself. The close button and the toolbar Update key run the same save steps.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Friend Class frmFuncRoomData
    Inherits System.Windows.Forms.Form

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Try
            ' Short overflows past 32767, which raises an exception that is logged and reported.
            Dim counter As Short

            counter = 0
            ' Both fields must be non-empty. The first empty one gets focus, and the save stops
            ' before any database work.
            If data(1).Text = "" Then
                MsgBox("Please enter the banquet location...", MsgBoxStyle.Information)
                data(1).Focus()
                Exit Sub
            End If
            If data(2).Text = "" Then
                MsgBox("Please enter the banquet pax...", MsgBoxStyle.Information)
                data(2).Focus()
                Exit Sub
            End If
            If frmFuncRoom.mowd = "add" Then
                check_RStemp()

                rstemp.Open("select * from banquet", Cnn)

                ' If the table is empty, the loop never runs and counter stays 0. Otherwise it
                ' probes 1, 2, 3 and stops at the first number with no row. With rows 1, 2 and 4,
                ' it finds 1 and 2 taken and inserts 3.
                Do While rstemp.RecordCount > 0
                    check_RStemp()

                    counter = counter + 1

                    rstemp.Open("select * from banquet where banquet_no = " & counter, Cnn)
                Loop

                ' Single quotes are doubled so apostrophes in the text stay inside the SQL
                ' literals. Pax is written as a quoted string.
                Cnn.Execute("INSERT INTO banquet (banquet_no,location,pax) VALUES (" & counter & ", '" & Replace(data(1).Text, "'", "''") & "', '" & Replace(data(2).Text, "'", "''") & "')")
            Else
                ' Any mode other than add or edit writes nothing, but the form still refreshes and
                ' closes.
                If frmFuncRoom.mowd = "edit" Then
                    Cnn.Execute("update banquet set location = '" & Replace(data(1).Text, "'", "''") & "', pax = '" & Replace(data(2).Text, "'", "''") & "' where banquet_no = " & data(0).Text)
                End If
            End If

            ' The refresh must come after the write so the parent form's list includes the saved
            ' row.
            rs.Requery(1)
            frmFuncRoom.fill()
            Me.Dispose()
        Catch ex As Exception
            ' Failures are logged and reported, and the dialog stays open without refreshing.
            WriteLog("There occured some error while Loading data_frmfuncRoomData_cmdClose_Click" + System.Environment.NewLine + ex.Message)
            MsgBox("The record could not be saved." + System.Environment.NewLine + ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Closes the dialog without saving anything.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Dispose()
    End Sub
    Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxMSComctlLib.IToolbarEvents_ButtonClickEvent)
        Try

        Dim counter As Short

        ' Cancel only closes. Update repeats the close button's checks, numbering and save steps.
        Select Case eventArgs.button.Key
            Case "Cancel"
                Me.Dispose()
            Case "Update"
                counter = 0
                If data(1).Text = "" Then
                    MsgBox("Please enter the banquet location...", MsgBoxStyle.Information)
                    data(1).Focus()
                    Exit Sub
                End If
                If data(2).Text = "" Then
                    MsgBox("Please enter the banquet pax...", MsgBoxStyle.Information)
                    data(2).Focus()
                    Exit Sub
                End If
                If frmFuncRoom.mowd = "add" Then
                    check_RStemp()

                    rstemp.Open("select * from banquet", Cnn)

                    Do While rstemp.RecordCount > 0
                        check_RStemp()

                        counter = counter + 1

                        rstemp.Open("select * from banquet where banquet_no = " & counter, Cnn)
                    Loop

                    Cnn.Execute("INSERT INTO banquet (banquet_no,location,pax) VALUES (" & counter & ", '" & Replace(data(1).Text, "'", "''") & "', '" & Replace(data(2).Text, "'", "''") & "')")
                Else
                    If frmFuncRoom.mowd = "edit" Then
                        Cnn.Execute("update banquet set location = '" & Replace(data(1).Text, "'", "''") & "', pax = '" & Replace(data(2).Text, "'", "''") & "' where banquet_no = " & data(0).Text)
                    End If
                End If

                rs.Requery(1)
                frmFuncRoom.fill()
                Me.Dispose()
    End Select
        Catch ex As Exception
            ' Unlike the close button, a failure here is only logged and no message is shown.
            WriteLog("There occured some error while Loading data_frmfuncRoomData_Toolbar1_ButtonClick" + System.Environment.NewLine + ex.Message)
        End Try
    End Sub
End Class
