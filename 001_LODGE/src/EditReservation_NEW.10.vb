Partial Friend Class EditReservation_NEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the reservation of the selected calendar cell (GetReservationINfor), copies its live
    ''' rates into the edit tables (CreateRD) and fills the room list and nationalities. A
    ''' reservation that cannot be read closes the form again.
    ''' </summary>
    Private Sub EditReservation_NEW_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            g_SplitCash = 0
            g_SplitDebit = 0
            g_SplitCheque = 0
            g_SplitCredit = 0
            Call GetReservationINfor()
            If strReservationNo = "" Then
                MsgBox("The reservation could not be found.", MsgBoxStyle.Information)
                Me.Close()
                Exit Sub
            End If
            T = CShort(lblTransCode.Text)
            Call CreateRD()
            fill()
            cmbNational.Items.Clear()
            check_RS2()
            rs2.Open("select * from country order by cName", Cnn)
            While Not rs2.EOF
                cmbNational.Items.Add(rs2.Fields("cName").Value)
                rs2.MoveNext()
            End While
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in EditReservation_NEW->EditReservation_NEW_Load() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Another room picked from the room list: the edited rate rows move to that room and its
    ''' type's rate (CreateRoomReservationRates).
    ''' </summary>
    Private Sub lvroom_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvroom.ClickEvent
        Try
            If lvroom.SelectedItem Is Nothing Then Exit Sub
            If lvroom.SelectedItem.Text = lblRoomNo.Text Then Exit Sub
            lblRoomNo.Text = lvroom.SelectedItem.Text
            Call CreateRoomReservationRates()
            check_RStemp()
            rstemp.Open(BuildCommand("select room_type.typeDesc from room inner join room_type on room.typeID = room_type.typeID where room.room_no = ?", lblRoomNo.Text))
            lblRoomNoCat.Text = If(rstemp.RecordCount = 0, "", rstemp.Fields("typeDesc").Value & "")
            check_RStemp()
            rstemp.Open(BuildCommand("select rateID, rateDesc, rateWDay1Adult from room_reservation_rate_tran_temp where room_res_no = ?", lblTransCode.Text))
            If rstemp.RecordCount <> 0 Then
                lblRoomRate.Text = rstemp.Fields("rateDesc").Value & " @" & CStr(rstemp.Fields("rateWDay1Adult").Value)
                lblRoomRate.Tag = rstemp.Fields("rateID").Value
            End If
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in EditReservation_NEW->lvroom_ClickEvent() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>Prints the summary as the form shows it.</summary>
    Private Sub cmdPSumm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPSumm.Click
        Dim PrintForm1 As New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm
        PrintForm1.Form = Me
        PrintForm1.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
        PrintForm1.Print()
    End Sub

    ''' <summary>
    ''' The reservation letter (quotation while no deposit is held) of reservation resNo: e-mailed
    ''' to the guest when bEmail, else shown. Public: the main window calls it too.
    ''' </summary>
    Public Sub GenerateReport(ByVal resNo As Short, ByVal bEmail As Boolean)
        Try
            ReservationLetter(resNo, bEmail)
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in EditReservation_NEW->GenerateReport() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

End Class
