' Gates and launches the main form's reservation, check-in and report menu actions. The
' reservation and check-in handlers first call checkSecurity. When it passes, they look up the
' rate rows for the room at nRow and open the dialog only if the first row is a default rate. When
' it fails, they read the company row, stamp a terminate date on first use, and still allow the
' dialogs until ten days after that date. Report handlers read the company name, bind query
' results into Crystal or data reports and show them modally. The shared recordsets rstemp and rs
' are reset through check_RStemp or check_RS before each Open.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Returns False silently for an expired trial and True for any other trial. Otherwise the
    ''' result follows SecurityCheck, and a failed check shows a critical message first. Callers
    ''' treat False as the unlicensed path, not as a hard stop.
    ''' </summary>
    Function checkSecurity() As Boolean

        Dim ret As Boolean

        ' Called before IsTrial and TrialExpired are read, so the branches below see the result of
        ' this check.
        LicenseMgmt.CheckTrialValidity()
        If LicenseMgmt.IsTrial And LicenseMgmt.TrialExpired Then
            ret = False
        ElseIf LicenseMgmt.IsTrial Then
            ret = True
        Else
            If SecurityCheck = True Then
                ret = True
            Else
                MsgBox("Unable to determine License for 4LODGE !", MsgBoxStyle.Critical, "4LODGE Management System")
                ret = False
            End If
        End If
        checkSecurity = ret

    End Function
    ''' <summary>
    ''' The licensed branch takes the room number from cell 1 of grid row nRow in fill. The
    ''' unlicensed branch takes it from arrTag(nRow, 1) instead.
    ''' </summary>
    Sub mnuResRoom_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If checkSecurity() Then
            check_RStemp()
            Try
                ' Sorting by rateDefault descending puts a default rate first if the room type has
                ' one, so only the first row needs testing. For example, rates flagged 0 and 1
                ' come back as 1 then 0, the first is true, and the dialog opens.
                rstemp.Open("SELECT room_rate.rateID, room_rate.rateDefault FROM (room_type INNER JOIN room ON room_type.typeID = room.typeID) INNER JOIN room_rate ON room_type.typeID = room_rate.typeID WHERE (((room.room_no)='" & SqlText(fill.Rows(nRow).Cells(1).Value) & "')) ORDER BY room_rate.rateDefault desc;", Cnn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
                If rstemp.RecordCount Then
                    ' The empty Then branch is deliberate: a default rate simply falls through to
                    ' the dialog below.
                    If rstemp.Fields("rateDefault").Value Then

                    Else
                        MsgBox("No Default Rate has been set for this Room Type. A Default Rate is required for each Room Type.")
                        Exit Sub
                    End If
                Else
                    MsgBox("You do not have any Room Rate available for selected Room. Please select/create Room Rate in order to make Reservations.")
                    Exit Sub
                End If

                Reservation_NEW.ShowDialog(Me)
            Catch ex As Exception
                ' Every exception lands here. When the grid has zero rows the message says no room
                ' exists; otherwise the exception text is shown.
                MsgBox(IIf(fill.Rows_ = 0, "No Room is created yet!..", ex.Message))
            End Try
        Else
            ' Reached when checkSecurity returns False. This branch applies a grace period counted
            ' from Company_TerminateDate.
            check_RStemp()
            rstemp.Open("select * from company", Cnn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
            If rstemp.RecordCount Then
                If IsDBNull(rstemp.Fields("Company_TerminateDate").Value) = True Then
                    ' The first unlicensed use only records today's date and opens no dialog, so
                    ' the user must click again.
                    Cnn.Execute("UPDATE Company SET Company_TerminateDate = '" & Today & "';")
                ElseIf DateAdd(DateInterval.Day, 10, CDate(rstemp.Fields("Company_TerminateDate").Value)) <= Today Then
                    MsgBox("New Reservation may only be made with registered versions of your 4LODGE system." & vbCrLf & "Please contact your 4LODGE representative.", MsgBoxStyle.Critical, "4LODGE Expired")
                Else
                    check_RStemp()
                    rstemp.Open("SELECT room_rate.rateID, room_rate.rateDefault FROM (room_type INNER JOIN room ON room_type.typeID = room.typeID) INNER JOIN room_rate ON room_type.typeID = room_rate.typeID WHERE (((room.room_no)='" & SqlText(arrTag(nRow, 1)) & "')) ORDER BY room_rate.rateDefault desc ;", Cnn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
                    If rstemp.RecordCount Then
                        If rstemp.Fields("rateDefault").Value Then

                        Else
                            MsgBox("No Default Rate has been set for this Room Type. A Default Rate is required for each Room Type.")
                            Exit Sub
                        End If
                    Else
                        MsgBox("You do not have any Room Rate available for this Room Type. Please select/create Room Rate in order to make Reservations.")
                        Exit Sub
                    End If

                    Reservation_NEW.ShowDialog(Me)
                End If
            End If
        End If
    End Sub
	Sub mnuothers2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		frmOthers2.ShowDialog(Me)
	End Sub
	
	Sub mnuFRoom_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		frmFuncRoom.ShowDialog()
	End Sub

	''' <summary>
	''' Follows the same licensed and grace-period flow as the reservation handler but opens the
	''' check-in dialog. Both branches read the room number from arrTag.
	''' </summary>
	Sub mnuIn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        If checkSecurity() Then
            check_RStemp()
            Try
                rstemp.Open("SELECT room_rate.rateID, room_rate.rateDefault FROM (room_type INNER JOIN room ON room_type.typeID = room.typeID) INNER JOIN room_rate ON room_type.typeID = room_rate.typeID WHERE (((room.room_no)='" & SqlText(arrTag(nRow, 1)) & "')) ORDER BY room_rate.rateDefault desc;", Cnn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
                If rstemp.RecordCount Then
                    If rstemp.Fields("rateDefault").Value Then

                    Else
                        MsgBox("No Default Rate has been set for this Room Type. A Default Rate is required for each Room Type.")
                        Exit Sub
                    End If
                Else
                    MsgBox("You do not have any Room Rate available for this Room Type. Please select/create Room Rate in order to Check-In.")
                    Exit Sub
                End If
                frmCheckin_NEW.ShowDialog()
            Catch ex As Exception
                ' Any exception in the licensed branch shows this same message, whatever its
                ' cause.
                MsgBox("No room is created yet!..")
            End Try
        Else
            check_RStemp()
            rstemp.Open("select * from company", Cnn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
            If rstemp.RecordCount Then
                If IsDBNull(rstemp.Fields("Company_TerminateDate").Value) = True Then
                    ' As with reservations, the first unlicensed check-in click only stamps
                    ' today's date.
                    Cnn.Execute("UPDATE Company SET Company_TerminateDate = '" & Today & "';")
                ElseIf DateAdd(DateInterval.Day, 10, CDate(rstemp.Fields("Company_TerminateDate").Value)) <= Today Then
                    MsgBox("New Reservation may only be made with registered versions of your 4LODGE system." & vbCrLf & "Please contact your 4LODGE representative.", MsgBoxStyle.Critical, "4LODGE Expired")
                Else
                    check_RStemp()
                    rstemp.Open("SELECT room_rate.rateID, room_rate.rateDefault FROM (room_type INNER JOIN room ON room_type.typeID = room.typeID) INNER JOIN room_rate ON room_type.typeID = room_rate.typeID WHERE (((room.room_no)='" & SqlText(arrTag(nRow, 1)) & "')) ORDER BY room_rate.rateDefault desc;", Cnn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
                    If rstemp.RecordCount Then
                        If rstemp.Fields("rateDefault").Value Then

                        Else
                            MsgBox("No Default Rate has been set for this Room Type. A Default Rate is required for each Room Type.")
                            Exit Sub
                        End If
                    Else
                        MsgBox("You do not have any Room Rate available for this Room Type. Please select/create Room Rate in order to Check-In.")
                        Exit Sub
                    End If
                    frmCheckin_NEW.ShowDialog()
                End If
            End If
        End If
    End Sub

	Private Sub mnubar_Click()
		frmBar.ShowDialog()
	End Sub
	
	Sub mnuroomcat_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		frmRoomCat.ShowDialog()
	End Sub

	''' <summary>
	''' The company name comes from qryComp and goes into the report header. The outstanding-balance
	''' query then decides between the real report and the no-records report.
	''' </summary>
	Sub mnuRptCurrentOutstandingDeposits_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim CompName As String
		Dim report As New cryOutStandingDeposit
		Dim CR As New cryNoRecords
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		check_RStemp()
		rstemp.Open("exec qryComp", Cnn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
		CompName = rstemp.Fields("Company_Name").Value
		CType(report.ReportDefinition.Sections("Section8").ReportObjects("txtCompanyName"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = CompName
		
		check_RStemp()
        Dim rs As ADODB.Recordset
        ' Per reservation, TLOS sums the night-audit totals, TDEP sums deposits and LOS counts the
        ' days between date_reserved and lenght_of_stay. HAVING keeps only reservations whose
        ' deposits, with none counted as 0, fall below TLOS. An audit total of 300 with deposits
        ' of 200 or none is kept; deposits of 300 drop it.
        rstemp.Open("SELECT room_reservation.room_res_no, Sum(room_reservation_night_audit.room_night_audit_total) AS TLOS, DateDiff(day,room_reservation.date_reserved,room_reservation.lenght_of_stay) AS LOS, room_reservation.room_no, room_reservation.status, (SELECT SUM(deposit.deposit) FROM deposit WHERE deposit.room_res_no = room_reservation.room_res_no) AS TDEP, 0 AS Exp1, room_reservation.rate_new, guest.guest_id, guest.first_name, guest.last_name, guest.tel_no, room_reservation.date_reserved, room_reservation.lenght_of_stay " & _
                "FROM (room_reservation INNER JOIN room_reservation_night_audit ON room_reservation.room_res_no = room_reservation_night_audit.room_res_no) INNER JOIN guest ON room_reservation.guest_id = guest.guest_id " & _
                "GROUP BY room_reservation.room_res_no, DateDiff(day,room_reservation.date_reserved,room_reservation.lenght_of_stay), room_reservation.room_no, room_reservation.status, room_reservation.rate_new, guest.guest_id, guest.first_name, guest.last_name, guest.tel_no, room_reservation.date_reserved, room_reservation.lenght_of_stay " & _
                "HAVING (((ISNULL((SELECT SUM(deposit.deposit) FROM deposit WHERE deposit.room_res_no = room_reservation.room_res_no),0))<Sum(room_reservation_night_audit.room_night_audit_total)));", Cnn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
		' With no matching rows, the no-records report is shown instead, titled here because it
		' has no data to identify it.
		If rstemp.BOF Or rstemp.EOF Then
            rs = getRSreport("SELECT Company_Name FROM company")
            CType(CR.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyName"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = rs.Fields("Company_Name").Value
            rs.Close()
            CType(CR.ReportDefinition.Sections("Section1").ReportObjects("txtTitle"), CrystalDecisions.CrystalReports.Engine.TextObject).Text = "Outstanding Report"
            frmReportShow.CrViewer1.ReportSource = CR
			frmReportShow.CrViewer1.Refresh()
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
			frmReportShow.ShowDialog()
		Else
			
            ' The ADO recordset is bound directly as the report's first table, so its column names
            ' must match those the report expects.
            report.Database.Tables(0).SetDataSource(rstemp)
            frmReportShow.Text = "Outstanding Report"
			frmReportShow.CrViewer1.ReportSource = report
			frmReportShow.CrViewer1.Refresh()
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
			frmReportShow.ShowDialog()
		End If
	End Sub
	
	''' <summary>
	''' The period comes from Report_NAStartDate and Report_NAEndDate on the first row of the
	''' company1 and Report cross join. The handler exits quietly when the report connection cannot
	''' be opened.
	''' </summary>
	Sub mnuRptExtraCharges_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		On Error Resume Next
		If openConnectionReport() = False Then Exit Sub
		Dim rsReport As ADODB.Recordset
		rsReport = getRSreport("SELECT company1.Company_Name, Report.Report_Heading, Report.Report_NAStartDate, Report.Report_NAEndDate FROM company1, Report;")
		GenerateRestPeriodic(rsReport.Fields("Report_NAStartDate").Value, rsReport.Fields("Report_NAEndDate").Value)
	End Sub
	
	''' <summary>
	''' rs is used twice: first for the company name, then, after check_RS, for the restPer
	''' procedure. The dates are spliced in as quoted strings, so their text form follows VB's
	''' Date-to-String conversion.
	''' </summary>
	Private Sub GenerateRestPeriodic(ByRef startDate As Date, ByRef finishdate As Date)
        check_RS()
        rs.Open("exec qryComp", Cnn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
		Dim CompName As String = rs.Fields("Company_Name").Value
		check_RS()
		'--- Open the Recordset
		rs.Open("exec restPer '" & startDate & "','" & finishdate & "'", Cnn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
		' Declared as Object, so with Option Strict Off, DataSource, Sections, Refresh and Show
		' are bound at run time.
		Dim Rpt_Genetarion As Object = New rptCollection("Restaurant Periodic Collection", "lblComp,lblStart,lblFinish")
		With Rpt_Genetarion
            .DataSource = rs

            With .Sections("Section4").Controls
                ' The loop assumes the controls collection is indexed from 1 to Count. Only labels
                ' named lblComp, lblStart and lblFinish are given captions.
                For I = 1 To .Count
                    If TypeOf .Item(I) Is MSDataReportLib.RptLabel Then
                        If .Item(I).name = "lblComp" Then
                            .Item(I).Caption = CompName
                        End If
                        If .Item(I).name = "lblStart" Then
                            .Item(I).Caption = startDate
                        ElseIf .Item(I).name = "lblFinish" Then
                            .Item(I).Caption = finishdate
                        End If
                    End If
                Next I
            End With

            .Refresh()

            ' The call shows the report modally, so rs is closed only after the user dismisses the
            ' report.
            .Show(Microsoft.VisualBasic.Compatibility.VB6.FormShowConstants.Modal)
        End With
		rs.Close()
	End Sub
	
	''' <summary>
	''' Unlike the extra-charges report, this one passes the start and end IDs of the Report row,
	''' not its dates, to GenerateWeeklyReport.
	''' </summary>
	Sub mnuRptMonetaryMovement_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		On Error Resume Next
        If openConnectionReport() = False Then Exit Sub
        Dim rsReport As ADODB.Recordset
		rsReport = getRSreport("SELECT company1.Company_Name, report.Report_NAStartID, report.Report_NAEndID, Report.Report_Heading, Report.Report_NAStartDate, Report.Report_NAEndDate FROM [4Lodge].dbo.company as company1, Report;")
		GenerateWeeklyReport(rsReport.Fields("Report_NAStartID").Value, rsReport.Fields("Report_NAEndID").Value)
	End Sub

	''' <summary>
	''' Concatenating with an empty string turns Nothing or DBNull into an empty string. Doubling
	''' each single quote keeps the value inside its quoted SQL literal, so O'Brien becomes
	''' O''Brien.
	''' </summary>
	Private Function SqlText(ByVal value As Object) As String
		SqlText = Replace("" & value, "'", "''")
	End Function
End Class
