Option Strict Off
Option Explicit On
''' <summary>
''' Copies the night-audit range held in the report database's Report row (written by the login and
''' by "Load Reports" in the main window) from the main database into the per-user report database's
''' a* tables, which the reports read. Shown modally; closes itself when done.
''' </summary>
Friend Class frmUpdateDayEnd
    Inherits System.Windows.Forms.Form

    Private Sub frmUpdateDayEnd_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Refresh()
        UpdateDayEnd()
        ' Closed from the message queue: under Mono a modal dialog closed while it is being shown
        ' can wait for a message that never comes, and ShowDialog does not return.
        Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
    End Sub

    ''' <summary>
    ''' Empties each a* table and fills it with the rows of the range: postings, payments, deposits,
    ''' charges and payouts by their NightAuditID, declarations by the days of the range, and the
    ''' stays (with their rates and rate builders) those rows belong to.
    ''' </summary>
    Public Function UpdateDayEnd() As Boolean
        ' Each copy: report table, main-database table, which rows (t = the main table, Report = the range).
        Dim copies(,) As String = { _
            {"aroom_transaction_night_audit", "room_transaction_night_audit", "t.NightAuditID BETWEEN Report.Report_NAStartID AND Report.Report_NAEndID"}, _
            {"apayment", "payment", "t.NightAuditID BETWEEN Report.Report_NAStartID AND Report.Report_NAEndID"}, _
            {"adeposit", "deposit", "t.NightAuditID BETWEEN Report.Report_NAStartID AND Report.Report_NAEndID"}, _
            {"acharges", "charges", "t.NightAuditID BETWEEN Report.Report_NAStartID AND Report.Report_NAEndID"}, _
            {"apayout", "payout", "t.NightAuditID BETWEEN Report.Report_NAStartID AND Report.Report_NAEndID"}, _
            {"adeclaration", "declaration", "CAST(t.Declaration_Date AS date) BETWEEN (SELECT night_audit_Date FROM [4Lodge].dbo.night_audit WHERE night_auditID = Report.Report_NAStartID) AND (SELECT night_audit_Date FROM [4Lodge].dbo.night_audit WHERE night_auditID = Report.Report_NAEndID)"}, _
            {"aroom_transaction", "room_transaction", "t.room_trans_no IN (SELECT room_trans_no FROM aroom_transaction_night_audit) OR t.room_trans_no IN (SELECT trans_no FROM apayment) OR t.room_trans_no IN (SELECT trans_no FROM acharges) OR t.room_trans_no IN (SELECT room_trans_no FROM adeposit)"}, _
            {"aroom_transaction_rate", "room_transaction_rate", "t.room_trans_no IN (SELECT room_trans_no FROM aroom_transaction)"}, _
            {"aroom_transaction_rate_builder", "room_transaction_rate_builder", "t.room_trans_no IN (SELECT room_trans_no FROM aroom_transaction)"}}
        Dim i As Integer
        Dim f As Integer
        Dim rsCols As ADODB.Recordset
        Dim sCols As String
        Dim sSource As String
        Try
            If openConnectionReport() = False Then Return False
            ProgressBar1.Maximum = copies.GetLength(0)
            For i = 0 To copies.GetLength(0) - 1
                ' The report table's own columns, which the main table also has.
                rsCols = getRSreport("SELECT * FROM " & copies(i, 0) & " WHERE 1 = 0")
                sCols = ""
                sSource = ""
                For f = 0 To rsCols.Fields.Count - 1
                    sCols = sCols & IIf(f = 0, "", ", ") & "[" & rsCols.Fields(f).Name & "]"
                    sSource = sSource & IIf(f = 0, "", ", ") & "t.[" & rsCols.Fields(f).Name & "]"
                Next f
                cnnDBreport.Execute("DELETE FROM " & copies(i, 0))
                ' Identity values are copied as they are.
                SetIdentityInsert(copies(i, 0), "ON", cnnDBreport)
                cnnDBreport.Execute("INSERT INTO " & copies(i, 0) & " (" & sCols & ") SELECT " & sSource & " FROM [4Lodge].dbo." & copies(i, 1) & " t, Report WHERE " & copies(i, 2))
                SetIdentityInsert(copies(i, 0), "OFF", cnnDBreport)
                ProgressBar1.Value = i + 1
                System.Windows.Forms.Application.DoEvents()
            Next i
            Return True
        Catch ex As Exception
            MsgBox("The report data could not be loaded." & vbNewLine & ex.Message)
            Call WriteLog("An error occured_frmUpdateDayEnd_UpdateDayEnd" & Environment.NewLine & ex.Message)
            Return False
        End Try
    End Function

End Class
