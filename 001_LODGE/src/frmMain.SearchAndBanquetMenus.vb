' Manages a lodge main form's day-end report setup, its calendar date window, its cell
' context-menu permissions and its banquet menu entries. cmdLoad_Click restores a per-user report
' database, writes one Report row with the day-end IDs, dates and heading, and then opens the
' day-end update dialog. The month, year and room-type combos hide the fill grid, recompute its
' state and then refill or repaint it, while FormLoading suppresses this during setup.
' FirePermissions enables context-menu items by ANDing Menus.mnu_bit with the gCIBit, gUnBit or
' gCBit mask. The banquet handlers share bBanquetOut to open frmConfirmation in two modes.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Resources
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form

	Public WithEvents _DTPicker1_0 As System.Windows.Forms.DateTimePicker
	Public WithEvents _DTPicker1_1 As System.Windows.Forms.DateTimePicker
	Public WithEvents lblDayEnd As System.Windows.Forms.Label

	Private c As Object
    Private d As Object
	''' <summary>
	''' Holds the item data of the selected Combo3 entry; it is set before the grid is hidden and
	''' Timer1 is enabled.
	''' </summary>
	Dim RoomType As Short
	''' <summary>
	''' While True, the month, year and dtStart handlers return at once, so setting controls during
	''' load triggers no date recalculation or refill.
	''' </summary>
	Dim FormLoading As Boolean

	''' <summary>
	''' These three masks are ANDed with Menus.mnu_bit in FirePermissions: gCIBit for parent menu 4,
	''' gUnBit for "R" cells and gCBit for "C" cells under parent 3.
	''' </summary>
	Public gUnBit As Integer
	Public gCBit As Integer
    Public gCIBit As Integer

    ''' <summary>
    ''' These values are written into Report_NAStartID and Report_NAEndID by cmdLoad_Click.
    ''' </summary>
    Dim gDayEndStart As Integer
    Dim gDayEndEnd As Integer
    Sub cmdLoad_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLoad.Click
        Dim obj As New Scripting.FileSystemObject
        Dim myObject As Object
        Dim rst As ADODB.Recordset

        ' A nonzero State means the report connection is open. It is closed before RestoreDataBase
        ' runs and is reopened by openConnectionReport afterwards.
        If cnnDBreport.State Then
            cnnDBreport.Close()
        End If
        myObject = 0
        If cnnDB Is Nothing Then
            Call openConnection()
        End If

        ' A failed restore is only logged, so the method still goes on to open the report
        ' connection and write the Report row.
        Try
            RestoreDataBase("Lodgereport" & UserID, "4LodgeTemplateReport", StrPubSqlDataPath, cnnDB)
        Catch ex As Exception
            Call WriteLog("An error occured_frmMain_cmdLoad_Click" & Environment.NewLine & ex.Message)
        End Try
        Dim strsql As String
        Try

            openConnectionReport()
            strsql = "SELECT * FROM Report"
            rst = getRSreport(strsql)
            ' The Report table is treated as one row: when any rows exist, all of them are
            ' updated; otherwise a row with ReportID 1 is inserted. Dates are concatenated as
            ' text, and single quotes in the heading are doubled.
            If rst.RecordCount <> 0 Then
                cnnDBreport.Execute("UPDATE Report SET Report.Report_NAStartID = " & gDayEndStart & ", Report.Report_NAStartDate = '" & _DTPicker1_0.Value & "', Report.Report_NAEndID = " & gDayEndEnd & ", Report.Report_NAEndDate = '" & _DTPicker1_1.Value & "', Report.Report_Heading = '" & Replace(lblDayEnd.Text, "'", "''") & "';")
            Else
                cnnDBreport.Execute("INSERT INTO Report ( ReportID, Report_NAStartID, Report_NAStartDate, Report_NAEndID, Report_NAEndDate, Report_Heading ) SELECT 1 AS reportKey, " & gDayEndStart & " AS MaxOfNightAuditID, '" & _DTPicker1_0.Value & "' AS MaxNADate, " & gDayEndEnd & " AS MaxOfNightAuditID1, '" & _DTPicker1_1.Value & "' AS MaxNADate1, '" & Replace(lblDayEnd.Text, "'", "''") & "' AS theHeading;")
            End If

            If Not cnnDBreport Is Nothing Then
                ' The column is added only when SYS.COLUMNS has no room_res_no entry for
                ' aroom_transaction, so repeated loads do not fail on an existing column.
                cnnDBreport.Execute("IF NOT EXISTS (SELECT 1  FROM SYS.COLUMNS WHERE OBJECT_ID = OBJECT_ID(N'[dbo].[aroom_transaction]') AND name = 'room_res_no') ALTER TABLE aroom_transaction ADD room_res_no INT ")
            End If
            frmUpdateDayEnd.ShowDialog()
            frmUpdateDayEnd.Dispose()

        Catch Ex As Exception

            ' For this specific message, the table is emptied and the single row is inserted
            ' again, and the day-end dialog is not shown. Any other error is only displayed.
            If Ex.Message.Contains("No value given for one or more required parameters.") Then
                cnnDBreport.Execute("DELETE  FROM Report;")

                cnnDBreport.Execute("INSERT INTO Report ( ReportID, Report_NAStartID, Report_NAStartDate, Report_NAEndID, Report_NAEndDate, Report_Heading ) SELECT 1 AS reportKey, " & gDayEndStart & " AS MaxOfNightAuditID, '" & _DTPicker1_0.Value & "' AS MaxNADate, " & gDayEndEnd & " AS MaxOfNightAuditID1, '" & _DTPicker1_1.Value & "' AS MaxNADate1, '" & Replace(lblDayEnd.Text, "'", "''") & "' AS theHeading;")
            Else
                MsgBox(Ex.Message)
            End If
        End Try


    End Sub


    Private Sub cmdSearch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSearch.Click
        frmSearch.ShowDialog()
    End Sub
	
	
	
	''' <summary>
	''' Sets the calendar window to the whole selected month. For example, year 2024 and month 2
	''' give dtStart 2024/2/1; DateSerial(2024,3,0) is Feb 29, so dtEnd is start plus 28 days. When
	''' the selection is the current month, the window becomes today minus 8 days to today plus 22
	''' days. Errors such as a missing selection are skipped by Resume Next.
	''' </summary>
	Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComboMonthSelection.SelectedIndexChanged
		On Error Resume Next
		If FormLoading = True Then Exit Sub
		
        ' The grid stays hidden while the dates change and fillCal runs, and is shown again only
        ' afterwards.
        fill.Visible = False
        Me.dtStart.Value = Val(CStr(VB6.GetItemData(Me.ComboYearSelection, Me.ComboYearSelection.SelectedIndex))) & "/" & Val(CStr(VB6.GetItemData(Me.ComboMonthSelection, Me.ComboMonthSelection.SelectedIndex))) & "/" & 1
        If DatePart(Microsoft.VisualBasic.DateInterval.Day, DateSerial(Year(dtStart.Value), Month(dtStart.Value) + 1, 0)) = 31 Then
            dtEnd.Value = dtStart.Value.AddDays(30)
        ElseIf DatePart(Microsoft.VisualBasic.DateInterval.Day, DateSerial(Year(dtStart.Value), Month(dtStart.Value) + 1, 0)) = 30 Then
            dtEnd.Value = dtStart.Value.AddDays(29)
        ElseIf DatePart(Microsoft.VisualBasic.DateInterval.Day, DateSerial(Year(dtStart.Value), Month(dtStart.Value) + 1, 0)) = 29 Then
            dtEnd.Value = dtStart.Value.AddDays(28)
        ElseIf DatePart(Microsoft.VisualBasic.DateInterval.Day, DateSerial(Year(dtStart.Value), Month(dtStart.Value) + 1, 0)) = 28 Then
            dtEnd.Value = dtStart.Value.AddDays(27)
        End If
        If Val(CStr(VB6.GetItemData(Me.ComboYearSelection, Me.ComboYearSelection.SelectedIndex))) = Year(Today) And Val(CStr(VB6.GetItemData(Me.ComboMonthSelection, Me.ComboMonthSelection.SelectedIndex))) = Month(Today) Then
            dtStart.Value = DateTime.FromOADate(Today.ToOADate - 8)
            dtEnd.Value = DateTime.FromOADate(Today.ToOADate + 22)
        End If
		
		Call fillCal()


        fill.Visible = True

	End Sub
	
	
	''' <summary>
	''' Handles a year change with the same month-window calculation as the month combo, so both
	''' combos always produce the same dates for the same selection.
	''' </summary>
	Private Sub Combo2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComboYearSelection.SelectedIndexChanged
		
		On Error Resume Next
		If FormLoading = True Then Exit Sub
		
        fill.Visible = False
        Me.dtStart.Value = Val(CStr(VB6.GetItemData(Me.ComboYearSelection, Me.ComboYearSelection.SelectedIndex))) & "/" & Val(CStr(VB6.GetItemData(Me.ComboMonthSelection, Me.ComboMonthSelection.SelectedIndex))) & "/" & 1
        If DatePart(Microsoft.VisualBasic.DateInterval.Day, DateSerial(Year(dtStart.Value), Month(dtStart.Value) + 1, 0)) = 31 Then
            dtEnd.Value = dtStart.Value.AddDays(30)
        ElseIf DatePart(Microsoft.VisualBasic.DateInterval.Day, DateSerial(Year(dtStart.Value), Month(dtStart.Value) + 1, 0)) = 30 Then
            dtEnd.Value = dtStart.Value.AddDays(29)
        ElseIf DatePart(Microsoft.VisualBasic.DateInterval.Day, DateSerial(Year(dtStart.Value), Month(dtStart.Value) + 1, 0)) = 29 Then
            dtEnd.Value = dtStart.Value.AddDays(28)
        ElseIf DatePart(Microsoft.VisualBasic.DateInterval.Day, DateSerial(Year(dtStart.Value), Month(dtStart.Value) + 1, 0)) = 28 Then
            dtEnd.Value = dtStart.Value.AddDays(27)
        End If
        If Val(CStr(VB6.GetItemData(Me.ComboYearSelection, Me.ComboYearSelection.SelectedIndex))) = Year(Today) And Val(CStr(VB6.GetItemData(Me.ComboMonthSelection, Me.ComboMonthSelection.SelectedIndex))) = Month(Today) Then
            dtStart.Value = DateTime.FromOADate(Today.ToOADate - 8)
            dtEnd.Value = DateTime.FromOADate(Today.ToOADate + 22)

        End If

		
		Call fillCal()
		
        fill.Visible = True
    End Sub


    ''' <summary>
    ''' Unlike the month and year handlers, this does not call fillCal; it stores the room type,
    ''' hides the grid, repaints the form and enables Timer1.
    ''' </summary>
    Private Sub Combo3_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo3.SelectedIndexChanged
        On Error Resume Next

        RoomType = VB6.GetItemData(Combo3, Combo3.SelectedIndex)

        fill.Visible = False

        Call Me.Refresh()

        Timer1.Enabled = True

	End Sub

    ''' <summary>
    ''' Runs on Validated rather than on every edit. It always sets the end 30 days after the start,
    ''' whatever the month length.
    ''' </summary>
    Private Sub dtStart_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dtStart.Validated
        If FormLoading = True Then Exit Sub

        dtEnd.Value = dtStart.Value.AddDays(30)
    End Sub


    ''' <summary>
    ''' A change to either day-end picker is confirmed on Validated and recomputes the range through
    ''' setDayEndRange.
    ''' </summary>
    Private Sub DTPicker1_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _DTPicker1_0.Validated, _DTPicker1_1.Validated

        setDayEndRange()


    End Sub

    ''' <summary>
    ''' Parent 4 targets mnuViewCalC and any other value targets mnuViewCalR. Each item named by
    ''' MnuName is enabled only when mnu_bit And the mask is nonzero; for example, mnu_bit 6 with
    ''' mask 4 gives 4 and enables it, while mask 1 gives 0 and disables it.
    ''' </summary>
    Private Sub FirePermissions(Optional ByRef Menu_ParentID As Integer = 4)
        Dim vPermit As Object = Nothing
        Dim mnuCell As ContextMenuStrip = If(Menu_ParentID = 4, mnuViewCalC, mnuViewCalR)
        Dim tmpRst As New ADODB.Recordset

        On Error Resume Next

        ' rstemp is a shared recordset, so check_RStemp is called before it is reopened here.
        check_RStemp()
        rstemp.Open("Select * from Menus Where mnu_bit <>0 And Menu_ParentID = " & Menu_ParentID & " AND MenuType ='menu' Order BY 1", Cnn)

        ' With no matching Menus rows, the items keep whatever enabled state they already had.
        If rstemp.RecordCount = 0 Then Exit Sub

        If Menu_ParentID = 4 Then
            vPermit = gCIBit
        ElseIf Menu_ParentID = 3 Then
            If arrTag(fill.Row, fill.Col) = "R" Then
                vPermit = gUnBit
            ElseIf arrTag(fill.Row, fill.Col) = "C" Then
                vPermit = gCBit
            End If
        End If

        Do While Not rstemp.EOF
            If rstemp.Fields("Mnu_Bit").Value And (vPermit) Then
                mnuCell.Items(rstemp.Fields("MnuName").Value).Enabled = True
            Else
                mnuCell.Items(rstemp.Fields("MnuName").Value).Enabled = False
            End If
            rstemp.MoveNext()
        Loop

    End Sub


    ''' <summary>
    ''' Only when serverPath does not start with "c:\" (case-insensitive), the terminal row is
    ''' looked up first by computer name and then by IP address, and POS_RefID is reset to 0 for
    ''' each match. Cancel is copied out and written back unchanged.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim Cancel As Short = eventArgs.Cancel
        Dim MyIP As String

        If LCase(Strings.Left(serverPath, 3)) <> "c:\" Then
            MyIP = GetComputerNameAPI()
            Dim strSql As String = "SELECT * FROM terminals WHERE POS_IPAddress = '" & Replace(MyIP, "'", "''") & "';"
            Dim Rs As ADODB.Recordset = getRSL(strSql)
            If Rs.RecordCount <> 0 Then
                Cnn.Execute("UPDATE terminals SET terminals.POS_RefID = 0 WHERE terminals.POS_CID=" & Rs.Fields("POS_CID").Value & ";")
            End If

            MyIP = GetIPAddress()
            ' The IP lookup is skipped when GetIPAddress returns an empty string.
            If MyIP <> "" Then
                strSql = "SELECT * FROM terminals WHERE POS_IPAddress = '" & Replace(MyIP, "'", "''") & "';"
                Rs = getRSL(strSql)
                If Rs.RecordCount <> 0 Then
                    Cnn.Execute("UPDATE terminals SET terminals.POS_RefID = 0 WHERE terminals.POS_CID=" & Rs.Fields("POS_CID").Value & ";")
                End If
            End If
        End If
        eventArgs.Cancel = Cancel
    End Sub
    ''' <summary>
    ''' GenerateReport(11, False) runs before the banquet reservation dialog opens.
    ''' </summary>
    Public Sub mnubanquetres_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        EditReservation_NEW.GenerateReport(11, False)
        frmBanquetRes.ShowDialog()
    End Sub
    ''' <summary>
    ''' The shared flag bBanquetOut tells the two menu entries apart, since both open
    ''' frmConfirmation; this entry sets it to False.
    ''' </summary>
    Public Sub mnuConfirmation_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        bBanquetOut = False
        frmConfirmation.ShowDialog()
    End Sub
    Public Sub mnuBanquetOut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' The flag is True only while the modal dialog is open, and is reset afterwards so later
        ' opens of frmConfirmation see False.
        bBanquetOut = True
        frmConfirmation.ShowDialog()
        bBanquetOut = False
    End Sub
End Class
