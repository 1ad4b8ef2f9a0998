' A Windows Forms dashboard that lays out unpaid banquet reservations in a grid with one column
' per banquet hall. FillGrid fills the grid in one of two ways, chosen by cmbType. It shows either
' 30 consecutive days from the chosen date or 24 hourly slots for one date. It then queries each
' hall's reservations and writes them into the cells, keeping each cell's reservation numbers as a
' comma-separated list in its Tag. Double-clicking a cell reads that Tag to open either a single
' reservation or a list of reservations. The shared connection Cnn and recordset rs2 carry all the
' queries.
Imports System
Imports ADODB
Imports System.Math

Public Class frmBanqDashBoard

    ''' <summary>
    ''' dtStart and cmbType must be set before FillGrid runs, because FillGrid reads both to decide
    ''' the rows and the dates it queries.
    ''' </summary>
    Private Sub frmBanqDashBoard_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dtStart.Value = Now()
        cmbType.SelectedIndex = 0
        FillGrid()
    End Sub

    ''' <summary>
    ''' Rows and columns are cleared first, so each Show click rebuilds the grid instead of adding
    ''' to it.
    ''' </summary>
    Private Sub FillGrid()
        Dim i As Integer, j As Integer
        Dim rsCol As New ADODB.Recordset
        Dim strSQL As String = ""
        Dim intSlotCount As Integer
        Dim strCurDate As String
        Try
            Grd1.Rows.Clear()
            Grd1.Columns.Clear()
            Grd1.RowTemplate.Height = 50
            intSlotCount = 30
            Grd1.Columns.Add("Day", "Day")
            ' Each column is named from the first field of a banquet row. Its header is the second
            ' field followed by the third in parentheses, and both queries below match that header
            ' against B.location + '(' + B.pax + ')'.
            rsCol.Open("select * from banquet order by banquet_no asc", Cnn)
            check_RS1()
            While rsCol.EOF = False
                Grd1.Columns.Add("Col" & rsCol(0).Value, rsCol(1).Value + "(" + rsCol(2).Value + ")")
                rsCol.MoveNext()
            End While
            If cmbType.SelectedIndex = 0 Then 'Month
                ' The first row is the start date itself, and rows 2 to 30 add i-1 days, so a
                ' start of 1 Jan gives rows 1 Jan to 30 Jan.
                Grd1.Rows.Add(dtStart.Text)
                For i = 2 To intSlotCount
                    Grd1.Rows.Add(CType(dtStart.Text, Date).AddDays(i - 1).ToShortDateString)
                Next
                ' One query runs per cell, so 30 days across 5 halls means 150 queries.
                For i = 0 To Grd1.Rows.Count - 1
                    For j = 1 To Grd1.Columns.Count - 1
                        strSQL = "SELECT R.banquet_res_no As ResNo, " & _
                                 " R.time_start, R.time_end " & _
                                 " FROM banquet_reservation R " & _
                                 " LEFT JOIN banquet_res_details R1 ON R.banquet_res_no=R1.banquet_res_no " & _
                                 " LEFT JOIN banquet B ON B.banquet_no=R1.banquet_no " & _
                                 " Where R.Paid=0 AND Cast(R.date_reserved as Date)='" & CType(Grd1.Rows(i).Cells(0).Value, Date) & "' AND " & _
                                 "B.location + '(' + B.pax + ')'='" & Replace(Grd1.Columns(j).HeaderText, "'", "''") & "'"
                        check_RS2()
                        With rs2
                            .Open(strSQL, Cnn)
                            While .EOF = False
                                strCurDate = CType(.Fields("time_start").Value, Date).ToShortTimeString & " - " & _
                                             CType(.Fields("time_end").Value, Date).ToShortTimeString
                                ' Several reservations for the same hall and day stack as time
                                ' ranges on separate lines.
                                Grd1.Rows(i).Cells(j).Value = IIf(Convert.ToString(Grd1.Rows(i).Cells(j).Value) = "", _
                            strCurDate, Grd1.Rows(i).Cells(j).Value & vbCrLf & strCurDate)

                                ' The Tag collects reservation numbers separated by commas, and
                                ' the double-click handler uses the comma to pick which form to
                                ' open.
                                Grd1.Rows(i).Cells(j).Tag = IIf(Convert.ToString(Grd1.Rows(i).Cells(j).Tag) = "", _
                                .Fields("ResNo").Value, Grd1.Rows(i).Cells(j).Tag & "," & .Fields("ResNo").Value)
                                .MoveNext()
                            End While
                        End With
                    Next
                Next
            Else
                ' Each slot row shows a label, and cell 0 keeps the same range in its Tag as
                ' "start-end" times, which is split on "-" further down.
                For i = 1 To 24
                    If i <= 11 Then
                        ' For i = 11 the label is "11 AM - 12 PM" and the Tag is "11:00:00
                        ' AM-12:00:00 PM".
                        Grd1.Rows.Add(i.ToString + " " + "AM" + " - " + (i + 1).ToString + " " + IIf(i = 11, "PM", "AM"))
                        Grd1.Rows(i - 1).Cells(0).Tag = i.ToString + ":" + "00" + ":" + "00" + " " + "AM" + "-" + (i + 1).ToString + ":" + "00" + ":" + "00" + " " + IIf(i = 11, "PM", "AM")
                    ElseIf i = 12 Then
                        Grd1.Rows.Add(i.ToString + " " + "PM" + " - " + (i - 12 + 1).ToString + " " + "PM")
                        Grd1.Rows(i - 1).Cells(0).Tag = i.ToString + ":" + "00" + ":" + "00" + " " + "PM" + "-" + (i - 12 + 1).ToString + ":" + "00" + ":" + "00" + " " + "PM"
                    ElseIf i > 12 And i < 24 Then
                        ' For i = 23 the slot ends at "11:59:59 PM", so the last evening slot
                        ' stays within the same day.
                        Grd1.Rows.Add((i - 12).ToString + " " + "PM" + " - " + IIf(i = 23, "12 AM", (i - 12 + 1).ToString + " " + "PM"))
                        Grd1.Rows(i - 1).Cells(0).Tag = (i - 12).ToString + ":" + "00" + ":" + "00" + " " + "PM" + "-" + IIf(i = 23, "11:59:59 PM", (i - 12 + 1).ToString + ":" + "00" + ":" + "00" + " " + "PM")
                    ElseIf i = 24 Then
                        ' Row 24 is the midnight slot, labelled "12 AM - 1 AM".
                        Grd1.Rows.Add((i - 12).ToString + " " + "AM" + " - " + (i - 24 + 1).ToString + " " + "AM")
                        Grd1.Rows(i - 1).Cells(0).Tag = (i - 12).ToString + ":" + "00" + ":" + "00" + " " + "AM" + "-" + (i - 24 + 1).ToString + ":" + "00" + ":" + "00" + " " + "AM"
                    End If
                Next

                ' Here only one query runs per hall, for the chosen date, and each reservation it
                ' returns is then tested against every slot row.
                For j = 1 To Grd1.Columns.Count - 1
                    strSQL = "SELECT R.banquet_res_no As ResNo, " & _
                                 " R.time_start, R.time_end, R.client_name " & _
                                 " FROM banquet_reservation R " & _
                                 " LEFT JOIN banquet_res_details R1 ON R.banquet_res_no=R1.banquet_res_no " & _
                                 " LEFT JOIN banquet B ON B.banquet_no=R1.banquet_no " & _
                                 " Where R.Paid=0 AND Cast(R.date_reserved as Date)='" & CType(dtStart.Text, Date) & "' AND " & _
                                 "B.location + '(' + B.pax + ')'='" & Replace(Grd1.Columns(j).HeaderText, "'", "''") & "'"
                    check_RS2()
                    With rs2
                        .Open(strSQL, Cnn)
                        While .EOF = False
                            For i = 0 To Grd1.Rows.Count - 1
                                Dim strTime() As String = Grd1.Rows(i).Cells(0).Tag.Split("-")
                                ' The times are compared as formatted strings with a 24-hour HH,
                                ' so the date part is ignored. A start that falls after the slot
                                ' start and at or before the slot end lands in that slot. So 10:30
                                ' falls in "10 AM - 11 AM", while exactly 10:00 falls in "9 AM -
                                ' 10 AM".
                                If Convert.ToDateTime(.Fields("time_start").Value).ToString("#HH:mm:ss tt#") > Convert.ToDateTime(strTime(0)).ToString("#HH:mm:ss tt#") And _
                                    Convert.ToDateTime(.Fields("time_start").Value).ToString("#HH:mm:ss tt#") <= Convert.ToDateTime(strTime(1)).ToString("#HH:mm:ss tt#") Then

                                    ' Cell text reads "ResNo - client_name", and further matches
                                    ' in the same slot are added on new lines.
                                    Grd1.Rows(i).Cells(j).Value = IIf(Convert.ToString(Grd1.Rows(i).Cells(j).Value) = "", _
                                    .Fields("ResNo").Value.ToString + " - " & .Fields("client_name").Value, Grd1.Rows(i).Cells(j).Value & vbCrLf & .Fields("ResNo").Value.ToString & " - " & .Fields("client_name").Value)

                                    Grd1.Rows(i).Cells(j).Tag = IIf(Convert.ToString(Grd1.Rows(i).Cells(j).Tag) = "", _
                                    .Fields("ResNo").Value, Grd1.Rows(i).Cells(j).Tag & "," & .Fields("ResNo").Value)
                                End If
                            Next
                            .MoveNext()
                        End While
                    End With
                Next
            End If

        Catch ex As Exception
            ' Rows added before the failure stay in the grid, and the error is shown and written
            ' to the log.
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmBanqDashBoard->FillGrid()!.. " & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Sub Grd1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grd1.CellDoubleClick
        If Grd1.CurrentCell Is Nothing Then Exit Sub
        ' The first column holds the day or the time slot, never a reservation.
        If e.RowIndex < 0 OrElse e.ColumnIndex < 1 Then Exit Sub
        Dim intRow As Integer = e.RowIndex
        Dim intCol As Integer = e.ColumnIndex
        ' An empty Tag means the cell has no reservation, so nothing opens.
        If Convert.ToString(Grd1.Rows(intRow).Cells(intCol).Tag) <> "" Then
            If Convert.ToString(Grd1.Rows(intRow).Cells(intCol).Tag).Contains(",") = False Then
                ' Disposing the default form instance first makes the next access create a fresh
                ' form before its properties are set.
                frmBanquetRes.Dispose()
                frmBanquetRes.showOnly = True
                ' A Tag without a comma holds one reservation number, which Val turns into the id
                ' shown read-only.
                frmBanquetRes.ResId = Val(Grd1.Rows(intRow).Cells(intCol).Tag)
                frmBanquetRes.ShowDialog(frmMain)
            Else
                frmBanqResDetails.Dispose()
                ' The full comma list is passed on unchanged for the details form to handle.
                frmBanqResDetails.strRegCSV = Convert.ToString(Grd1.Rows(intRow).Cells(intCol).Tag)
                frmBanqResDetails.ShowDialog(frmMain)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Turns an hour from 1 to 24 into the same 12-hour labels used for the slot rows. For example,
    ''' 13 gives "1 PM" and 24 gives "12 AM", while values above 24 give Nothing.
    ''' </summary>
    Private Function GetTime(ByVal intTime As Integer) As String
        If intTime <= 11 Then
            Return intTime.ToString + " " + "AM"
        ElseIf intTime = 12 Then
            Return intTime.ToString + " " + "PM"
        ElseIf intTime > 12 And intTime < 24 Then
            Return (intTime - 12).ToString + " " + "PM"
        ElseIf intTime = 24 Then
            Return (intTime - 12).ToString + " " + "AM"
        End If
        Return Nothing
    End Function

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Dispose()
    End Sub

    Private Sub btnShow_Click(sender As Object, e As EventArgs) Handles btnShow.Click
        ' Rebuilds the grid from the current date and view type.
        FillGrid()
    End Sub

    ''' <summary>
    ''' Only the label changes here, and the grid is not redrawn until Show is clicked.
    ''' </summary>
    Private Sub cmbType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbType.SelectedIndexChanged
        If cmbType.SelectedIndex = 0 Then
            Label6.Text = "Start Date:"
        Else
            Label6.Text = "For Date:"
        End If
    End Sub
End Class
