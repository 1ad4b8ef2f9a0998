' Lets the user pick a report type and a From/To date range, then shows a Crystal Reports list of
' guests checking in (reservations whose reserved date falls in the range) or checking out
' (transactions whose length-of-stay date falls in the range). BtnPrint dispatches on the combo
' box text to GenerateIn or GenerateOut. Each of these reads the company name through the shared
' rs recordset and fills the report's header text objects. It then runs a parameterized ADODB
' query into the shared rstemp recordset and shows the result modally in frmReportShow, or a
' separate no-records report when the query returns nothing. A shared DefInstance property
' supplies a lazily created default form instance.
Imports CrystalDecisions.CrystalReports.Engine

Friend Class frmINOUT
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' A new form becomes the default instance only when none exists yet and either DefInstance is
	''' constructing it or this form type declares the program's entry point. Any failure of that
	''' reflection check is swallowed, so construction always reaches InitializeComponent.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				Try
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
        InitializeComponent()
	End Sub

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmINOUT
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' The getter builds a fresh form whenever the stored one is missing or disposed, for example
    ''' after Button1 disposes it. The flag set around the constructor call makes New store itself
    ''' as the default.
    ''' </summary>
    Public Shared Property DefInstance() As frmINOUT
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmINOUT()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    Private Sub frmINOUT_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Both calendars start on today, so printing without touching them gives a one-day range.
        ' Selecting the first combo item gives BtnPrint a type to dispatch on.
        MonthCalendar1.SetDate(Date.Now)
        MonthCalendar2.SetDate(Date.Now)
        cmbMonth.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' thedate is the inclusive From day and thedate1 the To day. Any exception is caught here and
    ''' reported in a message box, so callers never see it.
    ''' </summary>
    Sub GenerateOut(ByVal thedate As Date, ByVal thedate1 As Date)
        Try
            Dim myReport As New cryNoRecords
            Dim objReport As Object
            objReport = New RptOut
            Dim str As String = ""
            Dim strsql As String = ""
            check_RS()
            ' The company name stays empty when qryComp returns no rows.
            rs.Open("exec qryComp", Cnn)
            If rs.RecordCount <> 0 Then
                str = rs.Fields("Company_Name").Value
            End If
            CType(objReport.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyName"), TextObject).Text = str
            ' The Date is converted implicitly to text for the filter caption, so it shows the
            ' From date only.
            CType(objReport.ReportDefinition.Sections("Section1").ReportObjects("txtFilter"), TextObject).Text = thedate
            CType(objReport.ReportDefinition.Sections("Section1").ReportObjects("txtTitle"), TextObject).Text = "Guest Checkout Today"
            check_RStemp()
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = Cnn
            ' The two ? placeholders are bound by position, so the From date must be appended
            ' before the To date. The range includes the whole of both days.
            cmd.CommandText = "SELECT room_transaction.room_trans_no, cast(room_transaction.room_trans_date as date) as room_trans_date, room_transaction.guest_id, room_transaction.room_no, cast(room_transaction.lenght_of_stay as date) as lenght_of_stay, guest.first_name, guest.last_name FROM guest INNER JOIN room_transaction ON guest.guest_id = room_transaction.guest_id GROUP BY room_transaction.room_trans_no, room_transaction.room_trans_date, room_transaction.guest_id, room_transaction.room_no, room_transaction.lenght_of_stay, guest.first_name, guest.last_name HAVING room_transaction.lenght_of_stay >= ? and room_transaction.lenght_of_stay < ? ;"
            cmd.Parameters.Append(cmd.CreateParameter("thedate", ADODB.DataTypeEnum.adDBTimeStamp, ADODB.ParameterDirectionEnum.adParamInput, , thedate))
            ' thedate1.Date drops any time part before a day is added, making the upper bound
            ' exclusive. With From 1 May and To 3 May the bounds are 1 May 00:00 and 4 May 00:00,
            ' so a stay date of 3 May 18:00 is still included.
            cmd.Parameters.Append(cmd.CreateParameter("thedate1", ADODB.DataTypeEnum.adDBTimeStamp, ADODB.ParameterDirectionEnum.adParamInput, , thedate1.Date.AddDays(1)))
            rstemp.Open(cmd)
            ' With zero rows the data report is never bound. The no-records report gets the same
            ' company name and title, the wait cursor is reset, and the method returns after the
            ' dialog closes.
            If rstemp.RecordCount = 0 Then
                CType(myReport.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyName"), TextObject).Text = str
                CType(myReport.ReportDefinition.Sections("Section1").ReportObjects("txtTitle"), TextObject).Text = "Guest Checkout Today"
                frmReportShow.Text = "No Record"
                frmReportShow.CrViewer1.ReportSource = myReport
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                frmReportShow.ShowDialog()
                Exit Sub
            End If
            ' objReport is declared as Object, so these calls are late-bound. The ADO recordset
            ' becomes the data source of the report's first table.
            objReport.Database.Tables(0).SetDataSource(rstemp)
            frmReportShow.CrViewer1.ReportSource = objReport
            frmReportShow.ShowDialog()
        Catch ex As Exception
            MsgBox("There occured some error while generating report!.." & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same steps as GenerateOut, but against room_reservation filtered by
    ''' date_reserved, with its own check-in title.
    ''' </summary>
    Sub GenerateIn(ByRef thedate As Date, ByVal thedate1 As Date)
        Dim myReport As New cryNoRecords
        Dim objReport As Object
        objReport = New RptIn
        Dim str As String = ""
        Dim strsql As String = ""
        Try
            check_RS()
            rs.Open("exec qryComp", Cnn)
            If rs.RecordCount <> 0 Then
                str = rs.Fields("Company_Name").Value
            End If
            CType(objReport.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyName"), TextObject).Text = str
            CType(objReport.ReportDefinition.Sections("Section1").ReportObjects("txtFilter"), TextObject).Text = thedate
            CType(objReport.ReportDefinition.Sections("Section1").ReportObjects("txtTitle"), TextObject).Text = "Guest Check-In Today"
            check_RStemp()

            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = Cnn
            ' The placeholders bind by position exactly as in GenerateOut: From first, then the
            ' exclusive day after To.
            cmd.CommandText = "SELECT room_reservation.room_res_no, CAST(room_reservation.date_reserved as date) as date_reserved, room_reservation.guest_id, room_reservation.room_no, cast(room_reservation.lenght_of_stay as date) as lenght_of_stay, guest.first_name, guest.last_name FROM room_reservation INNER JOIN guest ON room_reservation.guest_id = guest.guest_id GROUP BY room_reservation.room_res_no, room_reservation.date_reserved, room_reservation.guest_id, room_reservation.room_no, room_reservation.lenght_of_stay, room_reservation.rate_new, guest.first_name, guest.last_name HAVING room_reservation.date_reserved >= ? And room_reservation.date_reserved < ?;"
            cmd.Parameters.Append(cmd.CreateParameter("thedate", ADODB.DataTypeEnum.adDBTimeStamp, ADODB.ParameterDirectionEnum.adParamInput, , thedate))
            cmd.Parameters.Append(cmd.CreateParameter("thedate1", ADODB.DataTypeEnum.adDBTimeStamp, ADODB.ParameterDirectionEnum.adParamInput, , thedate1.Date.AddDays(1)))
            rstemp.Open(cmd)
            ' An empty result shows cryNoRecords and exits before any data is bound.
            If rstemp.RecordCount = 0 Then
                CType(myReport.ReportDefinition.Sections("Section1").ReportObjects("txtCompanyName"), TextObject).Text = str
                CType(myReport.ReportDefinition.Sections("Section1").ReportObjects("txtTitle"), TextObject).Text = "Guest Check-In Today"
                frmReportShow.Text = "No Record"
                frmReportShow.CrViewer1.ReportSource = myReport
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                frmReportShow.ShowDialog()
                Exit Sub
            End If
            objReport.Database.Tables(0).SetDataSource(rstemp)
            frmReportShow.CrViewer1.ReportSource = objReport
            frmReportShow.ShowDialog()
        Catch ex As Exception
            MsgBox("There occured some error while generating report!.." & ex.Message)
        End Try
    End Sub

    Private Sub MonthCalendar1_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateSelected
    End Sub


    Private Sub MonthCalendar2_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar2.DateSelected
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Disposing ends this instance, and the next DefInstance access creates a new one.
        Me.Dispose()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        ' The text must match exactly; the From calendar's selected start feeds the lower bound
        ' and the To calendar's the upper.
        If cmbMonth.Text = "In" Then
            GenerateIn(MonthCalendar1.SelectionRange.Start, MonthCalendar2.SelectionRange.Start)
        ElseIf cmbMonth.Text = "Out" Then
            GenerateOut(MonthCalendar1.SelectionRange.Start, MonthCalendar2.SelectionRange.Start)
        ElseIf cmbMonth.Text = "Both" Then
        Else
            ' Reached for any text other than In, Out or Both, including an empty combo.
            MsgBox("Please select report type")
        End If
    End Sub
End Class
