' Lists the banquet reservations whose numbers are in strRegCSV, which must be set before the form
' loads, showing number, time span and client in Grd1. Double-clicking a row opens that
' reservation in frmBanquetRes as show-only.
Imports ADODB
Public Class frmBanqResDetails
    Public strRegCSV As String
    Private SQL As String
    Private rs As New Recordset
    Private Sub frmBanqResDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Grd1.Rows.Clear()
        ' strRegCSV goes into the IN list as given, so "12,15" yields "in (12,15)".
        SQL = " Select * from banquet_reservation Where banquet_res_no in (" & strRegCSV & ")"
        Call check_RS()
        rs.Open(SQL, Cnn)
        Do While Not rs.EOF
            Dim strGuest, strTime As String
            ' Start and end become one span, e.g. "9:00 AM - 1:00 PM".
            strTime = CDate(rs("time_start").Value).ToShortTimeString & " - " & CDate(rs("time_end").Value).ToShortTimeString
            Grd1.Rows.Add(rs("banquet_res_no").Value, strTime, rs("client_name").Value)
            rs.MoveNext()
        Loop
        rs.Close()
    End Sub

    Private Sub Grd1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grd1.CellDoubleClick
        Dim r, c As Integer
        r = e.RowIndex
        c = e.ColumnIndex
        If r < 0 Then Exit Sub
        ' Cell 0 holds the reservation number; rows where Val gives 0 do nothing.
        If Val(Grd1.Rows(r).Cells(0).Value) <> 0 Then
            ' Disposing first makes My.Forms create a fresh instance before showOnly and ResId are
            ' set.
            My.Forms.frmBanquetRes.Dispose()
            My.Forms.frmBanquetRes.showOnly = True
            My.Forms.frmBanquetRes.ResId = Val(Grd1.Rows(r).Cells(0).Value)
            My.Forms.frmBanquetRes.ShowDialog(My.Forms.frmMain)
        End If
    End Sub

    Private Sub Command6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command6.Click
        Dispose()
    End Sub
End Class
