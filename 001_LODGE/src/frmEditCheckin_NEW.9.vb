Partial Friend Class frmEditCheckin_NEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the stay of the selected calendar cell (GetReservationINfor), copies its live rates
    ''' into the edit tables (CreateRD) and fills the room list and nationalities. The stay keeps
    ''' its room occupied (Status). A stay that cannot be read closes the form again.
    ''' </summary>
    Private Sub frmEditCheckin_NEW_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            g_SplitCash = 0
            g_SplitDebit = 0
            g_SplitCheque = 0
            g_SplitCredit = 0
            Status = "OCCUPIED"
            Call GetReservationINfor()
            If strReservationNo = "" Then
                MsgBox("The room transaction could not be found.", MsgBoxStyle.Information)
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
            WriteLog("There occured an error in frmEditCheckin_NEW->frmEditCheckin_NEW_Load() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A room picked from the room list: an occupied room other than the stay's own is refused,
    ''' else the edited rate rows move to that room and its type's rate
    ''' (CreateRoomReservationRates).
    ''' </summary>
    Private Sub lvroom_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvroom.ClickEvent
        Dim cmd As ADODB.Command
        Try
            If lvroom.SelectedItem Is Nothing Then Exit Sub
            If lvroom.SelectedItem.Text = lblRoomNo.Text Then Exit Sub
            cmd = RoomCommand("select status from room where room_no = ?", lvroom.SelectedItem.Text)
            check_RStemp()
            rstemp.Open(cmd)
            If rstemp.RecordCount <> 0 Then
                If rstemp.Fields("status").Value & "" = "OCCUPIED" And lvroom.SelectedItem.Text <> strRoomNo Then
                    MsgBox("Room No. " & lvroom.SelectedItem.Text & " is occupied.", MsgBoxStyle.Information)
                    Exit Sub
                End If
            End If
            lblRoomNo.Text = lvroom.SelectedItem.Text
            Call CreateRoomReservationRates()
            check_RStemp()
            rstemp.Open(RoomCommand("select room_type.typeDesc from room inner join room_type on room.typeID = room_type.typeID where room.room_no = ?", lblRoomNo.Text))
            lblRoomNoCat.Text = If(rstemp.RecordCount = 0, "", rstemp.Fields("typeDesc").Value & "")
            check_RStemp()
            rstemp.Open(RoomCommand("select rateID, rateDesc, rateWDay1Adult from room_transaction_rate_tran_temp where room_trans_no = ?", lblTransCode.Text))
            If rstemp.RecordCount <> 0 Then
                lblRoomRate.Text = rstemp.Fields("rateDesc").Value & "  @  " & FormatCurrency(rstemp.Fields("rateWDay1Adult").Value, 2)
                lblRoomRate.Tag = rstemp.Fields("rateID").Value
            End If
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmEditCheckin_NEW->lvroom_ClickEvent() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Function RoomCommand(ByVal sql As String, ByVal value As String) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Cnn
        cmd.CommandText = sql
        cmd.Parameters.Append(CreateTextParameter(cmd, value))
        Return cmd
    End Function

    ''' <summary>Prints the summary as the form shows it.</summary>
    Private Sub cmdPSumm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPSumm.Click
        Dim PrintForm1 As New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm
        PrintForm1.Form = Me
        PrintForm1.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
        PrintForm1.Print()
    End Sub

    ''' <summary>
    ''' The registration card (sign-in sheet) of stay transNo: e-mailed to the guest when bEmail,
    ''' else shown.
    ''' </summary>
    Private Sub GenerateReport(ByVal transNo As Short, ByVal bEmail As Boolean)
        Try
            RegistrationCard(transNo, bEmail)
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmEditCheckin_NEW->GenerateReport() !.. " & vbNewLine & ex.Message)
        End Try
    End Sub

End Class
