' Builds and shows modal collection reports for the bar and the pool, either over a date range or
' for one month and year. Each Generate method first reads the company name from qryComp through
' the shared rs recordset and Cnn connection, and calls check_RS before each Open. It then reopens
' rs on a stored procedure and binds it as the DataSource of an rptCollection. It fills that
' report's header labels, refreshes it and shows it modally. The button handlers check their combo
' and year box before passing a month number and a parsed year to the monthly generators.
Imports vb = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmReports
    Inherits System.Windows.Forms.Form

    Sub GenerateBarPeriodic(ByRef startDate As Date, ByRef finishdate As Date)

        check_RS()
        ' The company name must be copied out here, because the same rs is reopened on the report
        ' query below.
        rs.Open("exec qryComp", Cnn)
        Dim CompanyName As String = CStr(rs.Fields("Company_Name").Value)
        Dim MyControl, Section4 As Object
        ' The comma list names the header labels that the loop below fills: company, start and
        ' finish.
        Section4 = New rptCollection("Bar Periodic Collection", "lblComp,lblStart,lblFinish")
        check_RS()

        ' The dates are joined into the command as quoted text, so their format follows the
        ' implicit Date-to-String conversion.
        rs.Open("exec barPeriodic '" & startDate & "','" & finishdate & "'", Cnn)

        With Section4

            .DataSource = rs

            With .Sections("Section4").Controls
                ' MyControl is an Object and the Item calls are late-bound, so the collection is
                ' indexed from 1 to Count.
                For MyControl = 1 To .Count
                    If TypeOf .Item(MyControl) Is MSDataReportLib.RptLabel Then
                        ' This test is a separate If, outside the start/finish ElseIf chain, but a
                        ' label matches at most one name.
                        If .Item(MyControl).name = "lblComp" Then
                            .Item(MyControl).Caption = CompanyName

                        End If
                        If .Item(MyControl).name = "lblStart" Then

                            ' Assigning a Date to Caption converts it to a string implicitly.
                            .Item(MyControl).Caption = startDate

                        ElseIf .Item(MyControl).name = "lblFinish" Then

                            .Item(MyControl).Caption = finishdate

                        End If
                    End If
                Next
            End With

            .Refresh()
            ' Showing modally blocks until the report is closed, so rs stays open for as long as
            ' the report is displayed.
            .Show(VB6.FormShowConstants.Modal)
        End With
        rs.Close()
    End Sub

    Private Sub Command14_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command14.Click
        ' Passes the values of the two date pickers as the range start and end.
        GeneratePoolPeriodic(DTPicker9.Value, DTPicker10.Value)
    End Sub

    Public Sub GeneratePoolPeriodic(ByRef startDate As Date, ByRef finishdate As Date)

        check_RS()
        rs.Open("exec qryComp", Cnn)
        Dim CompanyName As String = CStr(rs.Fields("Company_Name").Value)
        Dim MyControl, Section4 As Object
        Section4 = New rptCollection("Pool Periodic Collection", "lblComp,lblStart,lblFinish")
        check_RS()

        ' Differs from the bar version only in its title and in the poolPer procedure.
        rs.Open("exec poolPer '" & startDate & "','" & finishdate & "'", Cnn)

        With Section4

            .DataSource = rs

            With .Sections("Section4").Controls
                For MyControl = 1 To .Count
                    If TypeOf .Item(MyControl) Is MSDataReportLib.RptLabel Then
                        If .Item(MyControl).name = "lblComp" Then
                            .Item(MyControl).Caption = CompanyName

                        End If
                        If .Item(MyControl).name = "lblStart" Then

                            .Item(MyControl).Caption = startDate

                        ElseIf .Item(MyControl).name = "lblFinish" Then

                            .Item(MyControl).Caption = finishdate

                        End If
                    End If
                Next
            End With

            .Refresh()
            .Show(VB6.FormShowConstants.Modal)
        End With
        rs.Close()
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        GenerateRestaurantDaily(DTPicker1.Value)
    End Sub

    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        ' Or evaluates both operands, so both controls are read even when the first one is empty.
        If Combo1.Text = "" Or Text2.Text = "" Then
            MsgBox("Missing fields, please enter below.", MsgBoxStyle.Critical)

            Exit Sub
        End If
        ' Text that is not a whole number in Short range is refused before the report runs.
        Dim yr As Short
        If Not Short.TryParse(Text2.Text, yr) Then
            MsgBox("Please enter a valid year.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' SelectedIndex is zero-based, so index 2 gives month 3. If text is typed with no item
        ' selected, the index is -1 and the month passed is 0.
        GenerateRestaurantMonthly(CShort(Combo1.SelectedIndex + 1), yr)
    End Sub

    Private Sub Command5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command5.Click

        If Combo2.Text = "" Or Text4.Text = "" Then
            MsgBox("Missing fields, please enter below.", MsgBoxStyle.Critical)

            Exit Sub
        End If
        Dim yr As Short
        If Not Short.TryParse(Text4.Text, yr) Then
            MsgBox("Please enter a valid year.", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Same month and year checks as Command3, here for the bar report.
        GenerateBarMonthly(CShort(Combo2.SelectedIndex + 1), yr)
    End Sub
    Public Sub GenerateBarMonthly(ByRef themonth As Short, ByRef TheYear As Short)
        Dim MyControl, Section4 As Object
        Section4 = New rptCollection("Bar Monthly Collection", "lblComp,lblmonth,lblyear")
        check_RS()
        rs.Open("exec qryComp", Cnn)
        Dim CompanyName As String = CStr(rs.Fields("Company_Name").Value)


        check_RS()

        ' The procedure takes the year first and the month second, for example themonth 3 gives
        ' "exec BarMonthly <year>,3".
        rs.Open("exec BarMonthly " & TheYear & "," & themonth, Cnn)
        With Section4

            .DataSource = rs

            With .Sections("Section4").Controls
                For MyControl = 1 To .Count
                    If TypeOf .Item(MyControl) Is MSDataReportLib.RptLabel Then
                        If .Item(MyControl).name = "lblComp" Then
                            .Item(MyControl).Caption = CompanyName
                        End If
                        If .Item(MyControl).name = "lblmonth" Then
                            ' The month and year captions come from Combo2 and Text4 rather than
                            ' from the parameters, so a caller elsewhere shows whatever those
                            ' controls currently hold.
                            .Item(MyControl).Caption = Combo2.Text
                        ElseIf .Item(MyControl).name = "lblyear" Then
                            .Item(MyControl).Caption = Text4.Text
                        End If
                    End If
                Next
            End With

            .Refresh()
            .Show(VB6.FormShowConstants.Modal)
        End With
        rs.Close()
    End Sub

    Private Sub Command6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command6.Click
        If Combo3.Text = "" Or Text5.Text = "" Then
            MsgBox("Missing fields, please enter below.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim yr As Short
        If Not Short.TryParse(Text5.Text, yr) Then
            MsgBox("Please enter a valid year.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Pool monthly reads Combo3 and Text5 in the same way.
        GeneratePoolMonthly(CShort(Combo3.SelectedIndex + 1), yr)

    End Sub
End Class
