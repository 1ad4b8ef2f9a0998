' Builds and shows collection reports for the bar, the pool and the restaurant. Each generator
' reads the company name through qryComp, then reuses the shared recordset rs on Cnn to run a
' stored procedure with the chosen date or date range. The results are bound to a new
' rptCollection, header labels in Section4 are filled in, the report is shown modally and rs is
' closed afterwards. check_RS is called before each Open of rs, so both queries run in turn on the
' same recordset.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmReports
	Inherits System.Windows.Forms.Form

	Sub GenerateBarDaily(ByRef thedate As Date)
		Dim comp As String

		check_RS()
		rs.Open("exec qryComp", Cnn)
		' Only the first row's Company_Name is read; it is kept in comp because rs is reopened
		' below for the report data.
		comp = rs.Fields("Company_Name").Value
		
		Dim rptx As Object
        Dim rptBarDaily As Object = New rptCollection("Bar Daily Collection", "lblComp,lblDate")
        check_RS()
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Cnn
        cmd.CommandText = "exec BarDaily ?"
        ' The date goes in as an adDBTimeStamp input parameter bound to the single ? placeholder,
        ' so the value is not pasted into the SQL text.
        cmd.Parameters.Append(cmd.CreateParameter("thedate", ADODB.DataTypeEnum.adDBTimeStamp, ADODB.ParameterDirectionEnum.adParamInput, , thedate))
		rs.Open(cmd)

		rptx = rptBarDaily
		rptx.DataSource = rs
        Dim x As Object

        With rptx.Sections("Section4").Controls
            ' Controls is indexed from 1 to Count; only RptLabel items are checked, and they are
            ' matched by name against the labels given to rptCollection.
            For x = 1 To .Count
                If TypeOf .Item(x) Is MSDataReportLib.RptLabel Then
                    If .Item(x).name = "lblComp" Then
                        .Item(x).Caption = comp
                    End If
                    If .Item(x).name = "lblDate" Then
                        ' With Option Strict Off, the Date is converted to text implicitly for the
                        ' caption.
                        .Item(x).Caption = thedate
                    End If
                End If
            Next
        End With

		rptx.Refresh()
        ' Show is modal, so rs is closed only after the report window is dismissed.
        rptx.Show(VB6.FormShowConstants.Modal)
        rptx = Nothing
        rs.Close()
	End Sub
	
	Private Sub Command11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command11.Click
		GeneratePoolDaily(DTPicker3.Value)
	End Sub
	
	Sub GeneratePoolDaily(ByRef thedate As Date)
		Dim comp As String

		check_RS()
		rs.Open("exec qryComp", Cnn)
		comp = rs.Fields("Company_Name").Value
		
		Dim rptx As Object
        Dim rptPoolDaily As Object = New rptCollection("Pool Daily Collection", "lblComp,lblDate")
        check_RS()
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Cnn
        cmd.CommandText = "exec PoolDaily ?"
        cmd.Parameters.Append(cmd.CreateParameter("thedate", ADODB.DataTypeEnum.adDBTimeStamp, ADODB.ParameterDirectionEnum.adParamInput, , thedate))
		rs.Open(cmd)
		
		rptx = rptPoolDaily
		rptx.DataSource = rs
        Dim x As Object

        With rptx.Sections("Section4").Controls
            For x = 1 To .Count
                If TypeOf .Item(x) Is MSDataReportLib.RptLabel Then
                    If .Item(x).name = "lblComp" Then
                        .Item(x).Caption = comp
                    End If
                    If .Item(x).name = "lblDate" Then
                        .Item(x).Caption = thedate
                    End If
                End If
            Next
        End With
		
		rptx.Refresh()
        rptx.Show(VB6.FormShowConstants.Modal)
        rptx = Nothing
        rs.Close()
	End Sub
	
	Sub GenerateRestPeriodic(ByRef startDate As Date, ByRef finishdate As Date)
		Dim comp As String

		check_RS()
		rs.Open("exec qryComp", Cnn)
		comp = rs.Fields("Company_Name").Value
		
		Dim rptx As Object
        Dim rptRestPeriodic As Object = New rptCollection("Restaurant Periodic Collection", "lblComp,lblStart,lblFinish")
		
		check_RS()
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Cnn
        ' Parameters are appended in the order of the ? placeholders: start first, then finish.
        cmd.CommandText = "exec restPer ?, ?"
        cmd.Parameters.Append(cmd.CreateParameter("startDate", ADODB.DataTypeEnum.adDBTimeStamp, ADODB.ParameterDirectionEnum.adParamInput, , startDate))
        cmd.Parameters.Append(cmd.CreateParameter("finishdate", ADODB.DataTypeEnum.adDBTimeStamp, ADODB.ParameterDirectionEnum.adParamInput, , finishdate))
		rs.Open(cmd)

		rptx = rptRestPeriodic
		rptx.DataSource = rs
        Dim x As Object

        With rptx.Sections("Section4").Controls
            For x = 1 To .Count
                If TypeOf .Item(x) Is MSDataReportLib.RptLabel Then
                    If .Item(x).name = "lblComp" Then
                        .Item(x).Caption = comp
                    End If
                    If .Item(x).name = "lblStart" Then
                        .Item(x).Caption = startDate
                    Else
                        If .Item(x).name = "lblFinish" Then
                            .Item(x).Caption = finishdate
                        End If
                    End If
                End If
            Next
        End With
		
		rptx.Refresh()
        rptx.Show(VB6.FormShowConstants.Modal)
        rptx = Nothing
        rs.Close()
	End Sub
	
	Private Sub Command12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command12.Click
		' DTPicker5 supplies the start of the range and DTPicker6 the finish.
		GenerateRestPeriodic(DTPicker5.Value, DTPicker6.Value)
	End Sub
	
	Private Sub Command13_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command13.Click
		' DTPicker7 and DTPicker8 pass the range to GenerateBarPeriodic in the same start, finish
		' order.
		GenerateBarPeriodic(DTPicker7.Value, DTPicker8.Value)
	End Sub
End Class
