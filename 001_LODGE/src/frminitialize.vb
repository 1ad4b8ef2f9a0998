Option Strict Off
Option Explicit On
Imports ADODB
Public Class frminitialize
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub txtPassword_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim varPass As String
        ' Key code 13 is Enter; the typed text is checked only then.
        If KeyAscii = 13 Then
            ' The expected password is rebuilt from today's date on every Enter press, so it
            ' changes from day to day.
            varPass = Date.Today.ToString("dd") & "##" & Date.Today.ToString("MM")
            If Trim(txtPassword.Text.Trim) = varPass Then
                ' A match only enables cmdBegin and shows the progress controls; nothing is
                ' cleared yet.
                cmdBegin.Enabled = True
                Panel1.Visible = True
                Label3.Visible = True
                lblDisplay.Visible = True
            Else
                MsgBox("Incorrect password was entered!!!", MsgBoxStyle.Exclamation, "4POS Initialize")
                txtPassword.Text = String.Empty
                txtPassword.Focus()
                ' On a mismatch the box is emptied and refocused, and Exit Sub skips the key
                ' write-back below.
                Exit Sub
            End If
        End If
        ' The same character is written back, so the keystroke passes through; Handled is set only
        ' for a zero key code.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    Private Sub cmdBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBegin.Click
        Try
            Dim tbnames As Object
            Dim i As Integer
            Dim temp As String
            Dim drop As String
            Dim msg As String
            ' The wipe runs only when openConnection returns True. The frmMain refresh after End
            ' If still runs when it returns False, but declining the prompt exits before it.
            If openConnection Then
                msg = "Warning, Running this utility will wipe out all the data on this database."
                msg = msg + vbNewLine
                msg = msg + "Utility will wipe Reservation, Checkout, Deposits, etc."
                msg = msg + vbNewLine + "Are you sure you want to continue?"

                ' DefaultButton2 makes No the default, so pressing Enter at the prompt cancels.
                If MsgBox(msg, MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "4POS Initialize") = MsgBoxResult.Yes Then
                    Dim tablename As String
                    ' Splitting on "," keeps the space that follows some commas in the names.
                    ' "night_audit" has none, so the exact comparison below matches it.
                    tablename = "archive,charges,declaration,deposit,deposit_temp,night_audit,payment,payout,room_reservation, room_reservation_night_audit, room_reservation_night_Audit_temp, room_reservation_rate, room_reservation_rate_builder, room_reservation_rate_builder_temp, room_reservation_rate_builder_Tran, room_reservation_rate_builder_tran_temp, room_reservation_rate_builder_Tran1, room_reservation_rate_temp, room_reservation_rate_Tran, room_reservation_rate_tran_temp, room_reservation_temp,room_transaction, room_transaction_details, room_transaction_night_audit, room_transaction_night_audit_temp, room_transaction_rate, room_transaction_rate_builder, room_transaction_rate_builder_temp, room_transaction_rate_builder_tran, room_transaction_rate_builder_tran_temp, room_transaction_rate_temp, room_transaction_rate_tran, room_transaction_rate_tran_temp, room_transaction_temp, room_transfer"
                    tbnames = Split(tablename, ",")
                Else
                    Exit Sub
                End If
                Windows.Forms.Cursor.Current = Cursors.WaitCursor
                Application.DoEvents()
                ' Each table name is shown in lblDisplay, and DoEvents lets the label repaint
                ' between the long truncates.
                For i = 0 To UBound(tbnames)
                    lblDisplay.Text = tbnames(i)
                    Application.DoEvents()
                    ' night_audit is the only table reseeded: after truncation it gets one row
                    ' holding today's date.
                    If tbnames(i) = "night_audit" Then
                        Select Case tbnames(i)
                            Case "night_audit"
                                Cnn.Execute("truncate table " & tbnames(i))
                                Cnn.Execute("INSERT INTO night_audit (night_audit_Date) VALUES ('" & Today & "')")
                        End Select

                    Else
                        Cnn.Execute("truncate table " & tbnames(i))
                    End If

                Next i
                Cnn.Execute("UPDATE company SET company.Company_DeclarationID = 1 ;")
                lblDisplay.Text = "Complete..."
                Windows.Forms.Cursor.Current = Cursors.Default
                Try
                    ' The per-user report database, Lodgereport plus UserID, is forced to
                    ' single-user with open work rolled back, so other connections cannot block
                    ' the drop. Any failure is swallowed, so the wipe still ends as complete.
                    drop = "ALTER DATABASE  Lodgereport" & UserID & " SET SINGLE_USER  WITH ROLLBACK IMMEDIATE"
                    Cnn.Execute(drop)
                    ' The drop runs only if sysdatabases lists that name.
                    temp = "IF EXISTS(select name from master.dbo.sysdatabases where name = 'Lodgereport" & UserID & "') DROP DATABASE Lodgereport" & UserID & ""
                    Cnn.Execute(temp)
                Catch ex As Exception
                End Try
            End If
            ' frmMain's day-end range and calendar are refreshed, with fill hidden during fillCal,
            ' then ResetNightAuditID is called.
            frmMain.setDayEndRange()
            frmMain.fill.Visible = False
            frmMain.fillCal()
            frmMain.fill.Visible = True
            ResetNightAuditID()
        Catch ex As Exception
            ' Any other exception ends the run with a message box; tables already truncated stay
            ' truncated.
            MsgBox("An error occured while Database Initialization " & ex.Message)
        End Try
    End Sub
End Class
