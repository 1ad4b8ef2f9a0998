' Builds the pool and bar collection reports for this reports form and sets its startup defaults.
' Each generator first reads the company name from qryComp. It then runs a month or year stored
' procedure and binds that recordset to a new rptCollection. Next it writes captions into the
' report's Section4 labels and shows the report modally. The year buttons validate their text box
' before calling a generator. The form load fills every date picker, the month combo and the year
' boxes with today's values.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmReports
	Inherits System.Windows.Forms.Form

	Sub GeneratePoolMonthly(ByRef themonth As Short, ByRef TheYear As Short)
		check_RS()
		rs.Open("exec qryComp", Cnn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
		
		Dim cname As String
		' Only the current row's Company_Name is read, which is the first row just after Open; the
		' string is copied into cname before rs is reused.
		cname = rs.Fields("Company_Name").Value
		
		check_RS1()
		' The arguments are joined straight into the command text, so a themonth of 7 produces
		' "exec PoolMonthly 7," followed by the year.
		rs1.Open("exec PoolMonthly " & themonth & "," & TheYear, Cnn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
		
		Dim reportApp As Object = New rptCollection("Pool Monthly Collection", "lblComp,lblmonth,lblyear")
		Dim report As Object
		Dim i As Object
		
		report = reportApp
		report.DataSource = rs1
		
		' The month and year labels take their text from Combo3 and Text5, not from themonth and
		' TheYear.
		With report.Sections("Section4").Controls
			' The loop runs from 1 to Count, and only RptLabel controls get captions; any other
			' control type is passed over.
			For i = 1 To .Count
				If TypeOf .Item(i) Is MSDataReportLib.RptLabel Then
					If .Item(i).name = "lblComp" Then
						.Item(i).Caption = cname
					End If
					' A label named lblComp fails this test and falls to the lblyear check, which
					' it also fails, so its caption stays cname.
					If .Item(i).name = "lblmonth" Then
						.Item(i).Caption = Combo3.Text
					Else
						If .Item(i).name = "lblyear" Then
							.Item(i).Caption = Text5.Text
						End If
					End If
				End If
				
			Next 
		End With
		
		report.Refresh()
		' Modal Show blocks until the report window closes, so the recordset is closed only after
		' the report is finished with it.
		report.Show(VB6.FormShowConstants.Modal)
		
		report = Nothing
		rs1.Close()
	End Sub
	
	Private Sub Command8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command8.Click
		' An empty box is caught here with its own message before parsing is tried.
		If Text7.Text = "" Then
			MsgBox("Missing fields, please enter below.", MsgBoxStyle.Critical)
			Exit Sub
		End If
		' Text that is not a whole number in Short range is refused before the report runs.
		Dim yr As Short
		If Not Short.TryParse(Text7.Text, yr) Then
			MsgBox("Please enter a valid year.", MsgBoxStyle.Critical)
			Exit Sub
		End If
		Call GeneratePoolYearly(yr)
	End Sub
	
	Sub GeneratePoolYearly(ByRef TheYear As Short)
		check_RS()
		rs.Open("exec qryComp", Cnn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
		
		Dim cname As String
		cname = rs.Fields("Company_Name").Value
		
		' check_RS runs again before rs is reopened for the yearly query, which is why the company
		' name was saved to cname first.
		check_RS()
		rs.Open("exec PoolYearly " & TheYear, Cnn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
		
		Dim reportApp As Object = New rptCollection("Pool Yearly Collection", "lblComp,lblyear")
		Dim report As Object
		Dim i As Object
		
		report = reportApp
		report.DataSource = rs
		
		With report.Sections("Section4").Controls
			For i = 1 To .Count
				If TypeOf .Item(i) Is MSDataReportLib.RptLabel Then
					If .Item(i).name = "lblComp" Then
						.Item(i).Caption = cname
					End If
					If .Item(i).name = "lblyear" Then
						' Under Option Strict Off the Short year is converted to text for the
						' caption.
						.Item(i).Caption = TheYear
					End If
				End If
				
			Next 
		End With
		
		report.Refresh()
		report.Show(VB6.FormShowConstants.Modal)
		
		report = Nothing
		rs.Close()
	End Sub
	
	Private Sub Command9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command9.Click
		If Text8.Text = "" Then
			MsgBox("Missing fields, please enter below.", MsgBoxStyle.Critical)
			Exit Sub
		End If
		Dim yr As Short
		If Not Short.TryParse(Text8.Text, yr) Then
			MsgBox("Please enter a valid year.", MsgBoxStyle.Critical)
			Exit Sub
		End If
		Call GenerateBarYearly(yr)
	End Sub
	
	Sub GenerateBarYearly(ByRef TheYear As Short)
		check_RS()
		rs.Open("exec qryComp", Cnn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
		
		Dim cname As String
		cname = rs.Fields("Company_Name").Value
		
		check_RS()
		rs.Open("exec BarYearly " & TheYear, Cnn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
		
		Dim reportApp As Object = New rptCollection("Bar Yearly Collection", "lblComp,lblyear")
		Dim report As Object
		Dim i As Object
		
		report = reportApp
		report.DataSource = rs
		
		With report.Sections("Section4").Controls
			For i = 1 To .Count
				If TypeOf .Item(i) Is MSDataReportLib.RptLabel Then
					If .Item(i).name = "lblComp" Then
						.Item(i).Caption = cname
					End If
					If .Item(i).name = "lblyear" Then
						.Item(i).Caption = TheYear
					End If
				End If
				
			Next 
		End With
		
		report.Refresh()
		report.Show(VB6.FormShowConstants.Modal)
		
		report = Nothing
		rs.Close()
	End Sub

	Private Sub frmReports_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		' Every date picker starts on today's date.
		DTPicker1.Value = Today
		DTPicker2.Value = Today
		DTPicker3.Value = Today
		DTPicker4.Value = Today
		DTPicker5.Value = Today
		DTPicker6.Value = Today
		DTPicker7.Value = Today
		DTPicker8.Value = Today
		DTPicker9.Value = Today
		DTPicker10.Value = Today
		dtDaily.Value = Today
		dtWeekly.Value = Today
		dtVATS.Value = Today
		dtVATE.Value = Today
		dtTraRepS.Value = Today
		dtTraRepE.Value = Today
		Dim j As Object
		Dim i As Object
		' The month names are added in calendar order, so index i holds month i + 1.
		j = New Object() {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"}
		With cbomonth
			.Items.Clear()
			For i = 0 To 11
				.Items.Add((j(i)))
			Next
			For i = 0 To .Items.Count - 1
				' The entry whose index plus one equals the current month becomes the combo text;
				' in March, i = 2 selects "March".
				If Month(Today) = i + 1 Then
					.Text = VB6.GetItemString(cbomonth, i)
					Exit For
				End If

			Next i
		End With

		' Prefilling the year boxes with the current year lets the year buttons run without
		' typing, because the text already parses as a Short.
		txtyear.Text = Year(Today)
		Text2.Text = Year(Today)
		Text8.Text = Year(Today)
		Text1.Text = Year(Today)
		txtYR.Text = Year(Today)
		Text4.Text = Year(Today)
		Text7.Text = Year(Today)
		Text5.Text = Year(Today)
	End Sub
End Class
