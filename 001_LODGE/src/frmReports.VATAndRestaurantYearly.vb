' Builds the VAT report and the restaurant yearly report, and wires buttons that start these and
' other reports. Each report reads the company row from the shared recordset rs with qryComp,
' reopens rs with the report's own query and binds it as the DataSource of a new rptCollection.
' Labels in Section4 are then filled by name, and the report is shown modally. rs is closed only
' after the report window closes. The VAT report also uses the shared rstemp to get the period
' total before rs is reopened.
Option Strict Off
Option Explicit On

#Region "Imports Statements"
Imports ADODB
#End Region

Partial Friend Class frmReports
    Inherits System.Windows.Forms.Form

    Public Sub GenerateVATReport(ByRef startDate As DateTime, ByRef finishdate As DateTime)
        'object needed for the report
        Dim CurrObj As Object
        ' The comma-separated label names match the names filled in the loop below.
        Dim obj_Ctl As Object = New rptCollection("VAT Report", "lblComp,lblStart,lblFinish,lblSI,lblSE,lblSET,lblT")
        Dim i As Object

        Dim comp As String
        Dim vat As Decimal
        Dim Total As Decimal

        Call check_RS()
        rs.Open("exec qryComp", Cnn)
        comp = rs.Fields("Company_Name").Value

        ' A tax rate of zero or less shows a message, closes rs and leaves, so no report is built.
        If rs.Fields("Company_TaxPer").Value > 0 Then
        Else
            MsgBox("You need to setup VAT information under Hotel Details in order to see this report!", MsgBoxStyle.Critical)
            rs.Close()
            Exit Sub
        End If

        Call check_RStemp()
        rstemp.Open("exec WeeklyTotal '" & startDate & "','" & finishdate & "'", Cnn)
        ' An empty result or a null total both give a total of 0.
        If rstemp.RecordCount > 0 Then
            Total = IIf(IsDBNull(rstemp.Fields("total").Value), 0, rstemp.Fields("total").Value)
        Else
            Total = 0
        End If
        rstemp.Close()
        ' Company_TaxPer is a percentage included in the total, and negative totals give no VAT.
        ' With a total of 1200 and a rate of 20, VAT is 200.
        vat = IIf(Total <= 0, 0, Total) * rs.Fields("Company_TaxPer").Value / (100 + rs.Fields("Company_TaxPer").Value)

        Call check_RS()
        ' The dates are put into the SQL text as they convert to strings.
        rs.Open("exec Weekly '" & startDate & "','" & finishdate & "'", Cnn)

        CurrObj = obj_Ctl
        With CurrObj
            .DataSource = rs
            With .Sections("Section4").Controls
                ' The controls collection is walked from 1 to Count. Any label whose name matches
                ' none of the tests keeps its design-time caption.
                For i = 1 To .Count
                    If TypeOf .Item(i) Is MSDataReportLib.RptLabel Then
                        If .Item(i).name = "lblComp" Then
                            .Item(i).Caption = comp
                        End If
                        If .Item(i).name = "lblStart" Then
                            ' Under Option Strict Off the dates become text by implicit
                            ' conversion.
                            .Item(i).Caption = startDate
                        ElseIf .Item(i).name = "lblFinish" Then
                            .Item(i).Caption = finishdate
                        End If
                        If .Item(i).name = "lblSI" Then
                            .Item(i).Caption = FormatCurrency(Total, 2)
                        End If
                        If .Item(i).name = "lblSE" Then
                            ' lblSE and lblSET both show the total less VAT. With 1200 and 200,
                            ' both show 1000.
                            .Item(i).Caption = FormatCurrency(Total - vat, 2)
                        End If
                        If .Item(i).name = "lblSET" Then
                            .Item(i).Caption = FormatCurrency(Total - vat, 2)
                        End If

                        If .Item(i).name = "lblT" Then
                            .Item(i).Caption = FormatCurrency(vat, 2)
                        End If
                    End If
                Next
            End With

            .Refresh()
            ' Show is modal, so execution waits here until the report is closed. Only then does
            ' rs, the report's data source, get closed.
            .Show(Microsoft.VisualBasic.Compatibility.VB6.FormShowConstants.Modal)
        End With

        rs.Close()
    End Sub

    Private Sub cmdWeekly_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdWeekly.Click
        Dim dts As Date
        dts = dtWeekly.Value
        Dim dte As Date
        dte = dts.AddDays(6)

        GenerateWeeklyReport(dtWeekly.Value, DTPicker4.Value)
    End Sub

    Private Sub cmdYearly_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdYearly.Click
        ' Empty text is refused before parsing. TryParse then refuses text such as "abc" or
        ' "40000", which is outside Short range.
        If txtYR.Text = "" Then
            MsgBox("Missing fields, please enter below.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        Dim yr As Short
        If Not Short.TryParse(txtYR.Text, yr) Then
            MsgBox("Please enter a valid year.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        GenerateYearlyReport(yr)
    End Sub

    Private Sub cmdDaily_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDaily.Click
        GenerateDailyReport(dtDaily.Value)
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        If Text1.Text = "" Then
            MsgBox("Missing fields, please enter below.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Text that is not a whole number in Short range is refused before the report runs.
        Dim yr As Short
        If Not Short.TryParse(Text1.Text, yr) Then
            MsgBox("Please enter a valid year.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        GenerateRestaurantYearly(yr)
    End Sub

    Public Sub GenerateRestaurantYearly(ByRef TheYear As Short)
        'object needed for the report
        Dim CurrObj As Object
        ' Only the company and year labels are set. The rows come from RestaurantYearly through
        ' the data source.
        Dim obj_Ctl As Object = New rptCollection("Restaurant Yearly Collection", "lblComp,lblyear")
        Dim i As Object
        Dim comp As String

        Call check_RS()
        rs.Open("exec qryComp", Cnn)
        ' Only Company_Name is used from this row. rs is reopened right after for the yearly
        ' query.
        comp = rs.Fields("Company_Name").Value

        Call check_RS()
        ' The Short year is joined as a number, so 2023 gives the text "exec RestaurantYearly
        ' 2023".
        rs.Open("exec RestaurantYearly " & TheYear, Cnn)

        CurrObj = obj_Ctl
        With CurrObj
            .DataSource = rs
            With .Sections("Section4").Controls
                For i = 1 To .Count
                    If TypeOf .Item(i) Is MSDataReportLib.RptLabel Then
                        If .Item(i).name = "lblComp" Then
                            .Item(i).Caption = comp
                        End If
                        If .Item(i).name = "lblyear" Then
                            ' The Short year is turned into caption text by implicit conversion.
                            .Item(i).Caption = TheYear
                        End If
                    End If
                Next
            End With

            .Refresh()
            .Show(Microsoft.VisualBasic.Compatibility.VB6.FormShowConstants.Modal)
        End With

        ' As in the VAT report, rs is closed only after the modal report has closed.
        rs.Close()
    End Sub

    Private Sub Command10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command10.Click
        ' The date chosen in DTPicker2 is passed on to GenerateBarDaily.
        GenerateBarDaily(DTPicker2.Value)
    End Sub
End Class
