' A dialog for adding or editing a country: the name in data(1) is written to the country table by
' an INSERT or an UPDATE, chosen by frmCountry.mowd. After the write, rs is requeried and
' frmCountry.fill reloads the list, and then the form disposes itself. cmdClose and the toolbar's
' "Update" key run the same save steps, while cmdExit and "Cancel" dispose without saving. Text1
' takes only digits and mirrors its text into data(0), which supplies the cID for an edit.
Option Strict Off
Option Explicit On
Imports ADODB
Imports VB = Microsoft.VisualBasic
Friend Class frmCountryData
    Inherits System.Windows.Forms.Form
    Dim RoomCode As Short
	Private Sub gigamit_nana_choi()
		MsgBox("Country Already Exist! Please enter another Country Name", MsgBoxStyle.Critical)
	End Sub
	Private Sub Command2_Click()
		Me.Close()
	End Sub
	
    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Try
            RoomCode = 0
            ' Only a fully empty name is rejected, so a name made of spaces still passes.
            If data(1).Text = "" Then
                MsgBox("Please enter the Name...", MsgBoxStyle.Information)
                data(1).Focus()
                Return
            End If
            ' If mowd is neither "add" nor "edit", nothing is written, but the list is still
            ' refreshed and the form still closes.
            If frmCountry.mowd = "add" Then

                check_RStemp()
                rstemp.Open("select * from country", Cnn)
                ' Single quotes are doubled so they stay inside the SQL literal; for example, Cote
                ' d'Ivoire is sent as 'Cote d''Ivoire'.
                Cnn.Execute("INSERT INTO country (cName) VALUES ('" & Replace(data(1).Text, "'", "''") & "')")

            ElseIf frmCountry.mowd = "edit" Then

                ' Val reads the leading number of data(0).Text, so "12" gives cID = 12, and empty
                ' or non-numeric text gives 0.
                Cnn.Execute("update country set cName = '" & Replace(data(1).Text, "'", "''") & "' where cID = " & Val(data(0).Text))

            End If
            rs.Requery(1)
            frmCountry.fill()

            Me.Dispose()
            Exit Sub
        Catch ex As Exception
            ' Errors are logged and shown to the user, and the form stays open after a failed save.
            WriteLog("There occured some error while Loading data_frmCountryData_cmdClose_Click" & System.Environment.NewLine &
                                 ex.Message)
            MsgBox("The country could not be saved." & System.Environment.NewLine & ex.Message, MsgBoxStyle.Critical)
        End Try
	End Sub
	
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		Me.Dispose()
	End Sub
	
    Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged

		' Mirroring Text1 into data(0) keeps the id used by the edit query in step with what the
		' user typed.
		data(0).Text = Text1.Text
		
	End Sub
	
    Private Sub Text1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Codes 48–57 are the digits 0–9, and codes up to 8 let Backspace through; any other key
		' is swallowed by setting Handled.
		If (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii <= 8 Then
			
		Else
			KeyAscii = 0
		End If
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
		
	End Sub
	
    Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxMSComctlLib.IToolbarEvents_ButtonClickEvent)
        Try


            Select Case eventArgs.button.Key
                Case "Cancel"
                    Me.Dispose()
                Case "Update"
                    RoomCode = 0
                    If data(1).Text = "" Then
                        MsgBox("Please enter the Name...", MsgBoxStyle.Information)
                        data(1).Focus()
                        Return
                    End If
                    If frmCountry.mowd = "add" Then

                        check_RStemp()
                        rstemp.Open("select * from country", Cnn)
                        Cnn.Execute("INSERT INTO country (cName) VALUES ('" & Replace(data(1).Text, "'", "''") & "')")

                    ElseIf frmCountry.mowd = "edit" Then

                        Cnn.Execute("update country set cName = '" & Replace(data(1).Text, "'", "''") & "' where cID = " & Val(data(0).Text))

                    End If
                    rs.Requery(1)
                    frmCountry.fill()

                    Me.Dispose()
            End Select
        Catch ex As Exception
            ' Unlike cmdClose, a failure here is only logged, with no message shown, and the form
            ' stays open.
            WriteLog("There occured some error while Loading data_frmCountryData_Toolbar1_ButtonClick" & System.Environment.NewLine &
                     ex.Message)
        End Try
    End Sub
	
End Class
