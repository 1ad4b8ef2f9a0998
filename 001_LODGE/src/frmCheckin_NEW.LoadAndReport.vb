Partial Friend Class frmCheckin_NEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens a walk-in check-in for the room and date of the selected calendar cell (today when no
    ''' date column is selected), set up as the "add another reservation" branch of cmdSummUpdate
    ''' sets up the next booking, with a new stay row and the default rate of the room's type
    ''' (CreateRD), whose number the Undo button deletes.
    ''' </summary>
    Private Sub frmCheckin_NEW_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            ClearSplitTender()
            Frame1.Visible = False
            TabControl1.Visible = False
            TransType = "Room Transaction"
            TotalAmount = 0
            Status = "OCCUPIED"
            lblDate.Text = Today
            If nCol = 0 Then
                datelbl.Text = Today
            Else
                datelbl.Text = Date.FromOADate(frmMain.fill.GetColumnDate(nCol))
            End If
            txtEndDate.Text = ""
            lblRoomNo.Text = arrTag(nRow, 1)
            lblGuestCode.Text = ""
            lblGuestCodeInv.Text = ""
            lblGC.Text = ""
            txtDep.Text = "0.00"
            lblRoomRate.Text = "UNKNOWN"

            fill()
            check_RS()
            rs.Open("select * from transaction_type", Cnn)
            While Not rs.EOF
                If TransType = rs.Fields("Description").Value Then
                    Label18.Text = rs.Fields("trans_code").Value
                End If
                rs.MoveNext()
            End While
            FillNationalities(cmbNational)

            blnAdd = True
            Call CreateRD()
            ShowRoomRate(lblRoomNo.Text, lblTransCode.Text, "room_transaction_rate_tran", "room_trans_no", lblRoomNoCat, lblRoomRate)
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmCheckin_NEW->frmCheckin_NEW_Load() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A room picked from the room list. An occupied room is refused. After "add another
    ''' reservation" the form holds no room and no stay: the pick starts a new stay with the room
    ''' type's default rate (CreateRD). Otherwise the stay's rate rows move to the room picked
    ''' (CreateRoomReservationRates).
    ''' </summary>
    Private Sub lvroom_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvroom.ClickEvent
        Try
            If lvroom.SelectedItem Is Nothing Then Exit Sub
            If lvroom.SelectedItem.Text = lblRoomNo.Text Then Exit Sub
            check_RStemp()
            rstemp.Open(TextCommand("select status from room where room_no = ?", lvroom.SelectedItem.Text))
            If rstemp.RecordCount <> 0 Then
                If rstemp.Fields("status").Value & "" = "OCCUPIED" Then
                    MsgBox("Room No. " & lvroom.SelectedItem.Text & " is occupied.", MsgBoxStyle.Information)
                    Exit Sub
                End If
            End If
            If lblRoomNo.Text = "" Then
                lblRoomNo.Text = lvroom.SelectedItem.Text
                blnAdd = True
                Call CreateRD()
            Else
                lblRoomNo.Text = lvroom.SelectedItem.Text
                Call CreateRoomReservationRates()
            End If
            ShowRoomRate(lblRoomNo.Text, lblTransCode.Text, "room_transaction_rate_tran", "room_trans_no", lblRoomNoCat, lblRoomRate)
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmCheckin_NEW->lvroom_ClickEvent() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>Set once "Check In" has saved the stay; until then a closed window rolls it back.</summary>
    Private SavedExec As Boolean

    ''' <summary>
    ''' The window closed before the guest was checked in: the stay row, its rate copies and any
    ''' prices "Next" wrote go (also those of the stay "Back" left in OldCode), as Back and Undo
    ''' remove them, so no half-made stay shows on the chart.
    ''' </summary>
    Private Sub RollBack()
        Try
            For Each no As String In New String() {lblTransCode.Text, CStr(OldCode)}
                If Val(no) = 0 Then Continue For
                For Each table As String In New String() {"room_transaction_rate_tran", "room_transaction_rate_builder_tran", "room_transaction_rate", "room_transaction_rate_builder", "room_transaction_night_audit", "room_transaction"}
                    TextCommand("delete from " & table & " where room_trans_no = ?", no).Execute()
                Next
            Next
        Catch ex As Exception
            WriteLog("There occured an error in frmCheckin_NEW->RollBack() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>Prints the summary as the form shows it.</summary>
    Private Sub cmdPSumm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPSumm.Click
        PrintSummary(Me)
    End Sub

    ''' <summary>
    ''' The registration card (sign-in sheet) of stay transNo: e-mailed to the guest when bEmail,
    ''' else shown when bShow.
    ''' </summary>
    Private Sub GenerateReport(ByVal transNo As Integer, ByVal bEmail As Boolean, Optional ByVal bShow As Boolean = True)
        Try
            If bEmail Or bShow Then RegistrationCard(transNo, bEmail)
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmCheckin_NEW->GenerateReport() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

End Class
