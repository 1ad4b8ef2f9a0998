' Builds and shows the monthly or yearly hotel collection report. Each generator reads the company
' name, a deposit sum and a second total from stored procedures, then opens the detail rows as the
' report's data source. Labels in Section4 get the period and company name, and labels in Section5
' get the deposit sum and the combined total. The report is shown modally, so the detail recordset
' is closed only after the user dismisses it. A key filter keeps the year box to digits.
Imports VB = Microsoft.VisualBasic
Imports System.Management
Imports Microsoft.VisualBasic.Compatibility
Imports MSDataReportLib
Partial Friend Class frmReports
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The month and year are joined straight into the exec strings as bare numbers. The company
    ''' name must be read before the detail query reopens the same recordset, or the first result is
    ''' lost.
    ''' </summary>
    Sub GenerateMonthlyReport(ByRef themonth As Short, ByRef TheYear As Short)
        Dim thecompany As String
        Dim thedepositsrecieved As Decimal
        Dim thenewarrears As Decimal

        check_RS()
        rs.Open("exec qryComp", Cnn)
        thecompany = rs.Fields("Company_Name").Value
        check_RStemp()
        rstemp.Open("exec MonthlyDeposit " & themonth & "," & TheYear, Cnn)
        ' An empty result and a NULL sum both give zero, so the addition for the subtotal always
        ' has two numbers.
        If rstemp.RecordCount > 0 Then
            thedepositsrecieved = IIf(IsDBNull(rstemp.Fields("deposittotal").Value), 0, rstemp.Fields("deposittotal").Value)
        Else
            thedepositsrecieved = 0
        End If
        check_RStemp()
        rstemp.Open("exec MonthlyTotal " & themonth & "," & TheYear, Cnn)
        If rstemp.RecordCount > 0 Then
            thenewarrears = IIf(IsDBNull(rstemp.Fields("total").Value), 0, rstemp.Fields("total").Value)
        Else
            thenewarrears = 0
        End If
        ' This recordset stays open past this method's queries because it becomes the report's
        ' DataSource below.
        check_RS()
        rs.Open("exec Monthly " & themonth & "," & TheYear, Cnn)

        Dim i As Object
        Dim theReport As Object = New rptCollection("Monthly Hotel Collection", "lblmonth,lblyear,lblComp", "lblST,lblDep")
        Dim x As Object = theReport
        x.DataSource = rs
        With x.Sections("Section4").Controls
            ' Control indexes start at 1, and only RptLabel items are matched by name, so other
            ' controls in the section are left as they are.
            For i = 1 To .Count
                If TypeOf .Item(i) Is RptLabel Then
                    If .Item(i).name = "lblmonth" Then
                        .Item(i).Caption = ConvertToMonth(themonth)
                    ElseIf .Item(i).name = "lblyear" Then
                        .Item(i).Caption = TheYear
                    End If
                    If .Item(i).name = "lblComp" Then
                        .Item(i).Caption = thecompany
                    End If
                End If
            Next
        End With
        With x.Sections("Section5").Controls
            For i = 1 To .Count
                If TypeOf .Item(i) Is RptLabel Then
                    If .Item(i).name = "lblST" Then
                        ' The subtotal adds both queried figures. For example, deposits of 1500
                        ' and a total of 4200 show 5700, while lblDep shows 1500 alone.
                        .Item(i).Caption = thenewarrears + thedepositsrecieved
                    End If
                    If .Item(i).name = "lblDep" Then
                        .Item(i).Caption = thedepositsrecieved
                    End If
                End If
            Next
        End With

        x.Refresh()
        ' The modal show blocks until the report window closes, so the data source is still open
        ' for the whole time the report reads it.
        x.Show(VB6.FormShowConstants.Modal)
        x = Nothing
        rs.Close()

    End Sub
    ''' <summary>
    ''' Follows the same steps as the monthly report with only the year, but the deposit sum is read
    ''' from a column named deposit rather than deposittotal.
    ''' </summary>
    Sub GenerateYearlyReport(ByRef TheYear As Short)
        Dim thecompany As String
        Dim thedepositsrecieved As Decimal
        Dim thenewarrears As Decimal

        check_RS()
        rs.Open("exec qryComp", Cnn)
        thecompany = rs.Fields("Company_Name").Value
        check_RStemp()
        rstemp.Open("exec YearlyDeposit " & TheYear, Cnn)
        If rstemp.RecordCount > 0 Then
            thedepositsrecieved = IIf(IsDBNull(rstemp.Fields("deposit").Value), 0, rstemp.Fields("deposit").Value)
        Else
            thedepositsrecieved = 0
        End If
        check_RStemp()
        rstemp.Open("exec YearlyTotal " & TheYear, Cnn)
        If rstemp.RecordCount > 0 Then
            thenewarrears = IIf(IsDBNull(rstemp.Fields("total").Value), 0, rstemp.Fields("total").Value)
        Else
            thenewarrears = 0
        End If
        check_RS()
        rs.Open("exec Yearly " & TheYear, Cnn)

        Dim i As Object
        ' Only the header labels lblComp and lblyear are filled, because there is no month here.
        Dim theReport As Object = New rptCollection("Yearly Hotel Collection", "lblComp,lblyear", "lblST,lblDep")
        Dim x As Object = theReport
        x.DataSource = rs
        With x.Sections("Section4").Controls
            For i = 1 To .Count
                If TypeOf .Item(i) Is RptLabel Then
                    If .Item(i).name = "lblComp" Then
                        .Item(i).Caption = thecompany
                    End If
                    If .Item(i).name = "lblyear" Then
                        .Item(i).Caption = TheYear
                    End If
                End If
            Next
        End With
        With x.Sections("Section5").Controls
            For i = 1 To .Count
                If TypeOf .Item(i) Is RptLabel Then
                    If .Item(i).name = "lblST" Then
                        .Item(i).Caption = thenewarrears + thedepositsrecieved
                    End If
                    If .Item(i).name = "lblDep" Then
                        .Item(i).Caption = thedepositsrecieved
                    End If
                End If
            Next
        End With

        x.Refresh()
        x.Show(VB6.FormShowConstants.Modal)
        x = Nothing
        rs.Close()

    End Sub
    Private Sub cmdClose_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    Private Sub txtyear_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtyear.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Only digits (codes 48 to 57) and Backspace (8) pass. Any other key is set to zero and
        ' marked Handled, so the text box never receives it.
        If (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii = 8 Then
        Else
            KeyAscii = 0
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
End Class
