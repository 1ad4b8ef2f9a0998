Option Strict Off
Option Explicit On
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ' The admin-area dialog of the unused branch in mnuAdmin_Click no longer exists.
    Private frmAdminArea As System.Windows.Forms.Form

    ''' <summary>
    ''' The report-range buttons: each sets both pickers and recomputes the night-audit range.
    ''' </summary>
    Private Sub btnToday_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnToday.Click
        _DTPicker1_0.Value = Today
        _DTPicker1_1.Value = Today
        setDayEndRange()
    End Sub

    Private Sub btnYesterday_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnYesterday.Click
        _DTPicker1_0.Value = Today.AddDays(-1)
        _DTPicker1_1.Value = Today.AddDays(-1)
        setDayEndRange()
    End Sub

    ''' <summary>
    ''' The current month is the open month-end period (the highest MonthEndId): its first to its
    ''' last night audit.
    ''' </summary>
    Private Sub cmdCurrentMonth_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCurrentMonth.Click
        setMonthEndRange("SELECT Min(night_audit_Date) AS fromDate, Max(night_audit_Date) AS toDate FROM night_audit WHERE MonthEndId = (SELECT Max(MonthEndId) FROM MonthEnd)")
    End Sub

    ''' <summary>
    ''' The previous month is the month-end period closed last (the second highest MonthEndId).
    ''' </summary>
    Private Sub cmdPrevMonth_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrevMonth.Click
        setMonthEndRange("SELECT Min(night_audit_Date) AS fromDate, Max(night_audit_Date) AS toDate FROM night_audit WHERE MonthEndId = (SELECT Max(MonthEndId) FROM MonthEnd WHERE MonthEndId < (SELECT Max(MonthEndId) FROM MonthEnd))")
    End Sub

    Private Sub setMonthEndRange(ByVal strSql As String)
        Dim rsMonth As ADODB.Recordset = getRSL(strSql)
        ' A period without night audits yet gives today.
        If rsMonth.RecordCount > 0 AndAlso Not IsDBNull(rsMonth.Fields("fromDate").Value) Then
            _DTPicker1_0.Value = rsMonth.Fields("fromDate").Value
            _DTPicker1_1.Value = rsMonth.Fields("toDate").Value
        Else
            _DTPicker1_0.Value = Today
            _DTPicker1_1.Value = Today
        End If
        setDayEndRange()
    End Sub

    ''' <summary>
    ''' Started by the room-type and location filters once the grid is hidden: redraws the chart
    ''' with the new filter and shows it again.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        fillCal()
        fill.Visible = True
    End Sub

    ''' <summary>
    ''' Re-prints the reservation letter of reservation resNo (cell menu "Re-Print Reservation").
    ''' </summary>
    Private Sub GenerateRePrint(ByRef resNo As Object)
        EditReservation_NEW.GenerateReport(CInt(resNo), False)
    End Sub

End Class
