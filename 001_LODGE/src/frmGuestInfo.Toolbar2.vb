Partial Friend Class frmGuestInfo
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Dispatches on the clicked button's Key. "EditP" opens the archive view for the current
    ''' record. "Edit" and "EditInv" let the user pick a guest, store that guest's id on the current
    ''' record, then call depA with the same record number and type.
    ''' </summary>
    Private Sub Toolbar2_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxMSComctlLib.IToolbarEvents_ButtonClickEvent)
        On Error GoTo DisplayError
        Select Case eventArgs.button.Key
            Case "EditP"
                ' IIf maps a localTypeR of "R" to 0 and any other type, such as "C", to 1.
                frmViewArchive.CustomLoad(IIf(localTypeR = "R", 0, 1), localroomRes)
            Case "Edit"
                Dim X As Integer
                Dim strlname As String
                Dim strfname As String
                Dim strsex As String
                ' Only strlname is checked after getGuest, so an empty last name leaves the record
                ' untouched.
                frmGuestData.getGuest(X, strlname, strfname, strsex)
                If strlname <> "" Then ''''check muna kung may pinili sa guest information
                    ' "C" updates room_transaction by room_trans_no and "R" updates
                    ' room_reservation by room_res_no. Any other type updates nothing but still
                    ' reaches depA.
                    If localTypeR = "C" Then
                        Cnn.Execute("UPDATE room_transaction SET guest_id = " & X & " where room_transaction.room_trans_no = " & localroomRes & ";")
                    ElseIf localTypeR = "R" Then
                        Cnn.Execute("UPDATE room_reservation SET guest_id = " & X & " where room_reservation.room_res_no = " & localroomRes & ";")
                    End If
                    depA(localroomRes, localTypeR)
                End If
            Case "EditInv"
                Dim X As Integer
                Dim strlname As String
                Dim strfname As String
                Dim strsex As String
                frmGuestData.getGuest(X, strlname, strfname, strsex)
                If strlname <> "" Then ''''check muna kung may pinili sa guest information
                    If localTypeR = "C" Then
                        ' Same flow as "Edit", but it writes inv_guest_id, a column separate from
                        ' guest_id.
                        Cnn.Execute("UPDATE room_transaction SET inv_guest_id = " & X & " where room_transaction.room_trans_no = " & localroomRes & ";")
                    ElseIf localTypeR = "R" Then
                        Cnn.Execute("UPDATE room_reservation SET inv_guest_id = " & X & " where room_reservation.room_res_no = " & localroomRes & ";")
                    End If
                    depA(localroomRes, localTypeR)
                End If

        End Select

        Exit Sub
' Any runtime error resumes at the statement after the failing one, so depA can still run after a
' failed update.
DisplayError:
        Resume Next
    End Sub

End Class
