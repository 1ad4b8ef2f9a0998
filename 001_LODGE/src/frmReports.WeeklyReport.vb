' Builds and shows the weekly hotel collection report for a date range. It reads the company name,
' then takes deposit and total sums from two stored procedures into locals. It opens the weekly
' rows as the report's data source, fills the header and footer labels and shows the report
' modally. The shared recordsets rs and rstemp are reused across queries, and check_RS or
' check_RStemp is called before each Open on them.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmReports
	Inherits System.Windows.Forms.Form

    Public Sub GenerateWeeklyReport(ByRef startDate As Date, ByRef finishdate As Date)
        check_RS()
        rs.Open("exec qryComp", Cnn)
        Dim Companyname As String
        Companyname = rs.Fields("Company_Name").Value
        Dim deposit, total As Decimal
        Dim i, report As Object
        report = New rptCollection("Weekly Hotel Collection", "lblComp,lblStart,lblFinish", "lblST,lblDep")
        check_RStemp()
        With rstemp
            .Open("exec WeeklyDeposit '" & startDate & "','" & finishdate & "'", Cnn)
            ' A missing row or a null sum both give a deposit of 0, so the footer arithmetic still
            ' works.
            If rstemp.RecordCount > 0 Then deposit = IIf(IsDBNull(rstemp.Fields("deposit").Value), 0, rstemp.Fields("deposit").Value) Else deposit = 0 'depandant on use of word sin field names,possible problem

        End With
        check_RStemp()
        With rstemp
            .Open("exec WeeklyTotal '" & startDate & "','" & finishdate & "'", Cnn)
            ' The total gets the same fallback to 0 as the deposit.
            If rstemp.RecordCount > 0 Then total = IIf(IsDBNull(rstemp.Fields("total").Value), 0, rstemp.Fields("total").Value) Else total = 0
        End With
        check_RS()
        With rs
            .Open("exec Weekly '" & startDate & "','" & finishdate & "'", Cnn)
        End With
        With report
            .DataSource = rs

            With .Sections("Section4").Controls
                ' The report's control collection is walked from 1 to Count.
                For i = 1 To .Count
                    If TypeOf .Item(i) Is MSDataReportLib.RptLabel Then
                        If .Item(i).name = "lblComp" Then
                            .Item(i).Caption = Companyname
                        End If
                        If .Item(i).name = "lblStart" Then
                            .Item(i).Caption = startDate
                        ElseIf .Item(i).name = "lblFinish" Then
                            .Item(i).Caption = finishdate
                        End If
                    End If
                Next
            End With
            With .Sections("Section5").Controls
                For i = 1 To .Count
                    If TypeOf .Item(i) Is MSDataReportLib.RptLabel Then
                        If .Item(i).name = "lblST" Then
                            ' The subtotal adds both sums, so a total of 500 and a deposit of 120
                            ' shows 620, while lblDep shows 120 alone.
                            .Item(i).Caption = total + deposit
                        End If
                        If .Item(i).name = "lblDep" Then
                            .Item(i).Caption = deposit
                        End If
                    End If
                Next
            End With
            .Refresh()
            ' The modal show blocks until the report window closes, so rs is closed only after
            ' viewing.
            .Show(VB6.FormShowConstants.Modal)
        End With
        rs.Close()
    End Sub
End Class
