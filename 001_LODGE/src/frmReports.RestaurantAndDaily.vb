' Builds and shows modal collection reports for a month or a single day. Each method reads the
' company name through qryComp, opens a period-specific stored procedure into the shared rs
' recordset over Cnn and binds it as the report's data source. It then walks the controls of
' report sections to fill label captions before refreshing and showing. check_RS or check_RStemp
' is called before every Open because rs and rstemp are reused for several queries in turn.
Imports MSDataReportLib
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmReports
    Inherits System.Windows.Forms.Form

    Sub GenerateRestaurantMonthly(ByRef themonth As Short, ByRef TheYear As Short)

        Dim SectionItem, Section As Object
        Dim CompanyName As String
        Dim Kpi4ODGER As Object = New rptCollection("Restaurant Monthly Collection", "lblComp,lblmonth,lblyear")

        check_RS()
        rs.Open("exec qryComp", Cnn)
        ' Only the first record's company name is kept, because the next Open reuses rs.
        CompanyName = rs.Fields("Company_Name").Value

        check_RS()
        ' The year is placed before the month, so the procedure receives its arguments in that
        ' order.
        rs.Open("exec RestaurantMonthly " & TheYear & "," & themonth, Cnn)

        With Kpi4ODGER
            .DataSource = rs
            Section = .Sections("Section4").Controls
            ' Controls are indexed from 1 through Count, and only RptLabel entries are touched.
            For SectionItem = 1 To Section.Count
                If TypeOf Section.Item(SectionItem) Is RptLabel Then
                    If Section.Item(SectionItem).name = "lblComp" Then
                        Section.Item(SectionItem).Caption = CompanyName

                    End If
                    ' The month and year captions come from Combo1 and Text2, not from the
                    ' themonth and TheYear arguments, so the heading shows whatever the form
                    ' fields hold.
                    If Section.Item(SectionItem).name = "lblmonth" Then
                        Section.Item(SectionItem).Caption = Combo1.Text

                    ElseIf Section.Item(SectionItem).name = "lblyear" Then
                        Section.Item(SectionItem).Caption = Text2.Text
                    End If
                End If
            Next SectionItem
            Section = Nothing
        End With
        Kpi4ODGER.Refresh()
        ' Show is modal, so execution waits here until the report window closes. rs stays open as
        ' its data source until then.
        Kpi4ODGER.Show(VB6.FormShowConstants.Modal)
        Kpi4ODGER = Nothing
        rs.Close()
    End Sub
    Sub GenerateRestaurantDaily(ByRef thedate As Date)

        Dim SectionItem, Section As Object
        Dim CompanyName As String
        Dim Kpi4ODGER As Object = New rptCollection("Restaurant Daily Collection", "lblComp,lblDate")

        check_RS()
        rs.Open("exec qryComp", Cnn)
        CompanyName = rs.Fields("Company_Name").Value

        check_RS()
        ' The date is turned into text and quoted, so the string passed to the procedure follows
        ' the current culture's date format.
        rs.Open("exec RestaurantDaily '" & thedate & "'", Cnn)
        With Kpi4ODGER
            .DataSource = rs
            Section = .Sections("Section4").Controls
            For SectionItem = 1 To Section.Count
                If TypeOf Section.Item(SectionItem) Is RptLabel Then
                    If Section.Item(SectionItem).name = "lblComp" Then
                        Section.Item(SectionItem).Caption = CompanyName

                    End If
                    If Section.Item(SectionItem).name = "lblDate" Then
                        Section.Item(SectionItem).Caption = thedate
                    End If
                End If
            Next SectionItem
            Section = Nothing
        End With
        Kpi4ODGER.Refresh()
        Kpi4ODGER.Show(VB6.FormShowConstants.Modal)
        Kpi4ODGER = Nothing
        rs.Close()
    End Sub
    Sub GenerateDailyReport(ByRef thedate As Date)

        Dim deposit, total As Decimal
        Dim SectionItem, Section As Object
        Dim CompanyName As String
        Dim Kpi4ODGER As Object = New rptCollection("Daily Hotel Collection", "lblDate,lblComp", "lblST,lblDep")

        check_RS()
        rs.Open("exec qryComp", Cnn)
        CompanyName = rs.Fields("Company_Name").Value

        check_RStemp()
        rstemp.Open("exec DailyDeposit '" & thedate & "'", Cnn)
        ' An empty result, or a null deposit value, yields 0, so the later sum never sees DBNull.
        If rstemp.RecordCount > 0 Then
            deposit = IIf(IsDBNull(rstemp.Fields("deposit").Value), 0, rstemp.Fields("deposit").Value)
        Else
            deposit = 0
        End If

        check_RStemp()
        rstemp.Open("exec DailyTotal '" & thedate & "'", Cnn)
        If rstemp.RecordCount > 0 Then
            ' The same zero fallback as for deposit applies to the day's total.
            total = IIf(IsDBNull(rstemp.Fields("total").Value), 0, rstemp.Fields("total").Value)
        Else
            total = 0
        End If

        check_RS()
        rs.Open("exec Daily '" & thedate & "'", Cnn)
        With Kpi4ODGER
            .DataSource = rs
            Section = .Sections("Section4").Controls
            For SectionItem = 1 To Section.Count
                If TypeOf Section.Item(SectionItem) Is RptLabel Then
                    If Section.Item(SectionItem).name = "lblDate" Then
                        Section.Item(SectionItem).Caption = thedate
                    End If
                    If Section.Item(SectionItem).name = "lblComp" Then
                        Section.Item(SectionItem).Caption = CompanyName
                    End If
                End If
            Next SectionItem
            Section = Nothing

            ' A second pass over Section5 fills the summary labels after the Section4 heading
            ' labels are set.
            Section = .Sections("Section5").Controls
            For SectionItem = 1 To Section.Count
                If TypeOf Section.Item(SectionItem) Is RptLabel Then
                    If Section.Item(SectionItem).name = "lblST" Then
                        ' lblST shows total plus deposit. For example, a total of 1500 and a
                        ' deposit of 200 display 1700, while lblDep shows 200 alone.
                        Section.Item(SectionItem).Caption = total + deposit
                    End If
                    If Section.Item(SectionItem).name = "lblDep" Then
                        Section.Item(SectionItem).Caption = deposit
                    End If
                End If
            Next SectionItem
            Section = Nothing

        End With
        Kpi4ODGER.Refresh()
        Kpi4ODGER.Show(VB6.FormShowConstants.Modal)
        Kpi4ODGER = Nothing
        rs.Close()
    End Sub

End Class
