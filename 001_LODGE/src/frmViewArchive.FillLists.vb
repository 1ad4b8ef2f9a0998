Option Strict Off
Option Explicit On
Partial Friend Class frmViewArchive
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Lists the reservations not yet checked in in ll: number, room, guest, arrival and departure.
    ''' </summary>
    Sub filll()
        Try
            check_RS()
            rs.Open("select * from room_reservation order by room_res_no asc", Cnn)
            ll.ListItems.Clear()
            Do While Not rs.EOF
                If rs.Fields("status").Value & "" <> "CHECKED-IN" Then
                    lst = ll.ListItems.Add(, , rs.Fields("room_res_no").Value)
                    lst.SubItems(1) = rs.Fields("room_no").Value & ""
                    lst.SubItems(2) = rs.Fields("guest_id").Value & ""
                    lst.SubItems(3) = rs.Fields("date_reserved").Value & ""
                    lst.SubItems(4) = rs.Fields("lenght_of_stay").Value & ""
                    lst.SubItems(5) = rs.Fields("status").Value & ""
                End If
                rs.MoveNext()
            Loop
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmViewArchive_filll" & vbNewLine & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Lists the stays in l: number, room, guest, check-in and check-out.
    ''' </summary>
    Sub fillt()
        Try
            check_RS()
            rs.Open("select * from room_transaction order by room_trans_no asc", Cnn)
            l.ListItems.Clear()
            Do While Not rs.EOF
                lst = l.ListItems.Add(, , rs.Fields("room_trans_no").Value)
                lst.SubItems(1) = rs.Fields("room_no").Value & ""
                lst.SubItems(2) = rs.Fields("guest_id").Value & ""
                lst.SubItems(3) = rs.Fields("room_trans_date").Value & ""
                lst.SubItems(4) = rs.Fields("lenght_of_stay").Value & ""
                rs.MoveNext()
            Loop
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmViewArchive_fillt" & vbNewLine & ex.Message)
        End Try
    End Sub
End Class
