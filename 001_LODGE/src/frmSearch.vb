Option Strict Off
Option Explicit On
''' <summary>
''' The search hub of the main window (Search button and the check-out, check-in, deposit, cancel,
''' maintain, re-print and confirm menu actions): finds open reservations and current stays by guest
''' name, room or booking number and runs the main window's own cell action on the chosen booking.
''' </summary>
Friend Class frmSearch
    Inherits System.Windows.Forms.Form

    Private Sub frmSearch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        txtSearch.Text = ""
        FindBookings("")
    End Sub

    Private Sub cmdFind_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFind.Click
        FindBookings(txtSearch.Text)
    End Sub

    ''' <summary>
    ''' Lists the reservations not yet checked in and the stays not yet checked out whose guest first
    ''' or last name or room holds searchText, or whose number is searchText. Row tags follow the
    ''' chart cells: R = not confirmed, C = confirmed, IN = checked in.
    ''' </summary>
    Public Sub FindBookings(ByVal searchText As String)
        Dim cmd As New ADODB.Command
        Dim rsFind As ADODB.Recordset
        Dim sLike As String = "%" & Trim(searchText) & "%"
        Dim nNo As Integer = 0
        Dim i As Integer

        If IsNumeric(Trim(searchText)) Then nNo = CInt(Val(Trim(searchText)))
        cmd.ActiveConnection = Cnn
        cmd.CommandText = "SELECT room_reservation.room_res_no AS BookingNo, guest.first_name, guest.last_name, room_reservation.room_no, room_reservation.date_reserved AS DateFrom, room_reservation.lenght_of_stay AS DateTo, room_reservation.status AS BookingStatus, 0 AS Stay " & _
            "FROM room_reservation INNER JOIN guest ON guest.guest_id = room_reservation.guest_id " & _
            "WHERE room_reservation.status <> 'CHECKED-IN' AND (guest.first_name LIKE ? OR guest.last_name LIKE ? OR room_reservation.room_no LIKE ? OR room_reservation.room_res_no = ?) " & _
            "UNION ALL SELECT room_transaction.room_trans_no, guest.first_name, guest.last_name, room_transaction.room_no, room_transaction.room_trans_date, room_transaction.lenght_of_stay, 'Checked In', 1 " & _
            "FROM room_transaction INNER JOIN guest ON guest.guest_id = room_transaction.guest_id " & _
            "WHERE room_transaction.status <> 1 AND (guest.first_name LIKE ? OR guest.last_name LIKE ? OR room_transaction.room_no LIKE ? OR room_transaction.room_trans_no = ?)"
        For i = 1 To 2
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Len(sLike), sLike))
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Len(sLike), sLike))
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Len(sLike), sLike))
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , nNo))
        Next i

        grdResults.Rows.Clear()
        Try
            rsFind = cmd.Execute()
            Do While Not rsFind.EOF
                i = grdResults.Rows.Add()
                With grdResults.Rows(i)
                    If rsFind.Fields("Stay").Value = 1 Then
                        .Cells(colType.Index).Value = "Stay"
                        .Tag = "IN"
                    Else
                        .Cells(colType.Index).Value = "Reservation"
                        .Tag = IIf(rsFind.Fields("BookingStatus").Value & "" = "Confirmed", "C", "R")
                    End If
                    .Cells(colNo.Index).Value = rsFind.Fields("BookingNo").Value
                    .Cells(colGuest.Index).Value = Trim(rsFind.Fields("first_name").Value & " " & rsFind.Fields("last_name").Value)
                    .Cells(colRoom.Index).Value = rsFind.Fields("room_no").Value & ""
                    .Cells(colFrom.Index).Value = IIf(IsDBNull(rsFind.Fields("DateFrom").Value), "", Format(rsFind.Fields("DateFrom").Value, "yyyy/MM/dd"))
                    .Cells(colTo.Index).Value = IIf(IsDBNull(rsFind.Fields("DateTo").Value), "", Format(rsFind.Fields("DateTo").Value, "yyyy/MM/dd"))
                    .Cells(colStatus.Index).Value = rsFind.Fields("BookingStatus").Value & ""
                End With
                rsFind.MoveNext()
            Loop
        Catch ex As Exception
            MsgBox(ex.Message)
            Call WriteLog("An error occured_frmSearch_FindBookings" & Environment.NewLine & ex.Message)
        End Try
        SetActions()
    End Sub

    Private Sub grdResults_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdResults.SelectionChanged
        SetActions()
    End Sub

    ''' <summary>
    ''' Offers the actions of the chart cell menus: a reservation can be checked in, paid a deposit,
    ''' confirmed (while not confirmed), cancelled, edited and re-printed; a stay can be checked out
    ''' or paid a deposit.
    ''' </summary>
    Private Sub SetActions()
        Dim sTag As String = ""
        If Not grdResults.CurrentRow Is Nothing Then sTag = grdResults.CurrentRow.Tag & ""
        cmdCheckIn.Enabled = (sTag = "R" Or sTag = "C")
        cmdConfirm.Enabled = (sTag = "R")
        cmdCancel.Enabled = (sTag = "R" Or sTag = "C")
        cmdEdit.Enabled = (sTag = "R" Or sTag = "C")
        cmdRePrint.Enabled = (sTag = "R" Or sTag = "C")
        cmdDeposit.Enabled = (sTag <> "")
        cmdCheckOut.Enabled = (sTag = "IN")
    End Sub

    ''' <summary>
    ''' Runs a main-window cell action on the selected booking: the action reads the booking number
    ''' from arrData(nRow, nCol), so a one-cell array holding it stands in for the chart while the
    ''' action runs. An action that redraws the chart leaves its new arrData in place.
    ''' </summary>
    Private Sub RunOnBooking(ByVal action As System.EventHandler)
        Dim savedData(,) As String = arrData
        Dim savedRow As Int16 = nRow
        Dim savedCol As Int16 = nCol
        Dim cell(0, 0) As String

        If grdResults.CurrentRow Is Nothing Then Exit Sub
        cell(0, 0) = grdResults.CurrentRow.Cells(colNo.Index).Value & ""
        arrData = cell
        nRow = 0
        nCol = 0
        Try
            action(Me, New System.EventArgs())
        Finally
            If arrData Is cell Then arrData = savedData
            nRow = savedRow
            nCol = savedCol
        End Try
        FindBookings(txtSearch.Text)
    End Sub

    Private Sub cmdCheckIn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCheckIn.Click
        RunOnBooking(AddressOf frmMain.mnuConfirmationC_Click)
    End Sub

    Private Sub cmdDeposit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeposit.Click
        If grdResults.CurrentRow Is Nothing Then Exit Sub
        If grdResults.CurrentRow.Tag = "IN" Then
            RunOnBooking(AddressOf frmMain.mnuDepositC_Click)
        Else
            RunOnBooking(AddressOf frmMain.mnuDeposit_Click)
        End If
    End Sub

    Private Sub cmdConfirm_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdConfirm.Click
        RunOnBooking(AddressOf frmMain.mnuConfirmationRes_Click)
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        RunOnBooking(AddressOf frmMain.mnuConfirmationCancel_Click)
    End Sub

    Private Sub cmdEdit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEdit.Click
        RunOnBooking(AddressOf frmMain.mnuEditReservation_Click)
    End Sub

    Private Sub cmdRePrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRePrint.Click
        RunOnBooking(AddressOf frmMain.mnuReprint_Click)
    End Sub

    Private Sub cmdCheckOut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCheckOut.Click
        RunOnBooking(AddressOf frmMain.mnuoutC_Click)
    End Sub

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
