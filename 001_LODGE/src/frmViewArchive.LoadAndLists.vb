' Shows room reservation and room transaction records in a modal dialog. CustomLoad stores a tab
' index and an ID in form-level fields, then opens the form, so the Load handler can read them.
' Load runs the reservation query and then the transaction query, calling check_RS before each
' one, and sets both date pickers to today. The click handlers for l and ll re-query their table
' from the start. They copy the matching row's guest, room, stay date and head counts into the
' labels and inputs.
Option Strict Off
Option Explicit On
Partial Friend Class frmViewArchive
	Inherits System.Windows.Forms.Form
	
    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click, Command2.Click
        Me.Close()
    End Sub
	
    ''' <summary>
    ''' Both values must be stored before ShowDialog, because Load reads LOCALiType and LOCALlResID
    ''' while the dialog opens.
    ''' </summary>
    Public Sub CustomLoad(ByRef iType As Short, ByRef lResID As Integer)
		
		
		LOCALiType = iType
		LOCALlResID = lResID
        Me.ShowDialog()
		
	End Sub
	
	
	Private Sub frmViewArchive_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		' For example, iType 1 with lResID 5 selects the second tab, while lResID 0 leaves the
		' current tab selected.
		If LOCALlResID <> 0 Then
			SSTab1.SelectedIndex = LOCALiType
		End If
		
		
		check_RS()
		rs.Open("select * from room_reservation order by room_res_no asc", Cnn)
		filll()
		
		check_RS()
		rs.Open("select * from room_transaction order by room_trans_no asc", Cnn)
		fillt()
		
		DTPicker1.Value = Today
		DTPicker2.Value = Today
		
	End Sub
	
    Private Sub l_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles l.ClickEvent
        ' Any run-time error, such as no selected item, jumps to L0 and leaves the controls that
        ' are not yet filled unchanged.
        On Error GoTo L0
        ronald = "guapo"
        check_RS()
        rs.Open("select * from room_transaction order by room_trans_no asc", Cnn)
        While rs.EOF = False
            If l.SelectedItem.Text = rs.Fields("room_trans_no").Value Then
                Label1.Text = rs.Fields("guest_id").Value
                lblGuestCode.Text = rs.Fields("guest_id").Value
                Label2.Text = rs.Fields("room_no").Value
                lblRoomNo.Text = rs.Fields("room_no").Value
                DTPicker1.Value = rs.Fields("lenght_of_stay").Value
                datelbl.Text = rs.Fields("lenght_of_stay").Value
                datelbl.Tag = rs.Fields("room_trans_date").Value
                strno = rs.Fields("room_trans_no").Value
                txtAdults.Text = rs.Fields("room_adults").Value
                txtChilds.Text = rs.Fields("room_childs").Value
                ' MoveLast followed by MoveNext puts the cursor past the end, so EOF ends the loop
                ' after the first match.
                rs.MoveLast()
                rs.MoveNext()
            Else
                rs.MoveNext()
            End If
        End While
L0:
	End Sub
	
    Private Sub ll_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ll.ClickEvent
        On Error GoTo L0
        ronaldo = "guapo"
        check_RS()
        rs.Open("select * from room_reservation order by room_res_no asc", Cnn)
        While rs.EOF = False
            ' Rows whose seventh column is CHECKED-IN are skipped, so they never fill the form
            ' even when room_res_no matches.
            If rs.Fields(6).Value <> "CHECKED-IN" Then
                If ll.SelectedItem.Text = rs.Fields("room_res_no").Value Then
                    Label4.Text = rs.Fields("guest_id").Value
                    lblGuestCode.Text = rs.Fields("guest_id").Value
                    Label3.Text = rs.Fields("room_no").Value
                    lblRoomNo.Text = rs.Fields("room_no").Value
                    DTPicker2.Value = rs.Fields("lenght_of_stay").Value
                    datelbl.Text = rs.Fields("lenght_of_stay").Value
                    strnoo = rs.Fields("room_res_no").Value
                    txtAdults.Text = rs.Fields("room_adults").Value
                    txtChilds.Text = rs.Fields("room_childs").Value
                    rs.MoveLast()
                    rs.MoveNext()
                Else
                    rs.MoveNext()
                End If
            Else
                rs.MoveNext()
            End If
        End While
L0:
	End Sub
	
	Private Sub Text1_GotFocus()
		DTPicker1.Visible = True
	End Sub
End Class
