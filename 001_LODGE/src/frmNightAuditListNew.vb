' Shows the night audit records in a grid as a modal dialog, highest ID first. The grid is filled
' on Load by doSearch, which turns the Night_Audit query result into a DataTable. Double-clicking
' a row reads the hidden ID from its first column and passes it to frmMain.NightAuditReport.
' Escape or cmdExit disposes the form, which ends whichever ShowDialog call opened it.
Imports System.Data.OleDb
Friend Class frmNightAuditListNew
    Inherits System.Windows.Forms.Form

    Dim gRS As ADODB.Recordset
    Dim gID As Integer

    ''' <summary>
    ''' Blocks on ShowDialog and returns gID only once the dialog has closed.
    ''' </summary>
    Public Function getItem() As Integer

        Dim dummy As Button = New Button()
        dummy.Visible = False

        Me.ShowDialog()
        getItem = gID

    End Function

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        ' Disposing the form ends the modal ShowDialog in getItem or loadItem.
        Me.Dispose()
    End Sub

    Private Sub cmdNamespace_Click()

    End Sub

    Private Sub DataList1_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DataList1.CellDoubleClick
        ' Without a current row, such as when the grid is empty, nothing is reported.
        If DataList1.CurrentRow Is Nothing Then Exit Sub

        Dim currentRow As Integer = DataList1.CurrentCell.RowIndex

        ' Cell 0 holds night_auditID, which doSearch hides.
        Dim currentID As String = DataList1.Rows(currentRow).Cells(0).Value

        If currentID <> "" Then
            frmMain.NightAuditReport(CInt(currentID))

        End If
    End Sub

    Private Sub frmDayEndList_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Escape maps to character code 27; zeroing KeyAscii marks the key as consumed.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Escape
                KeyAscii = 0
                cmdExit_Click(cmdExit, New System.EventArgs())

        End Select
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            ' A zeroed key sets Handled, so the Escape press goes no further.
            eventArgs.Handled = True
        End If
    End Sub

    Public Sub loadItem()
        Dim dummy As Button = New Button()

        ' Opens modally with frmMain as owner and returns nothing.
        Me.ShowDialog(frmMain)
    End Sub

    Private Sub frmDayEndList_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The grid is filled as the dialog opens, so it appears already loaded; filled before, its
        ' columns are made again when the form is shown under Mono, and the hidden ID shows.
        doSearch()
    End Sub

    Private Sub frmDayEndList_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Close()
    End Sub

    Private Sub txtSearch_KeyDown(ByRef KeyCode As Short, ByRef Shift As Short)
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Down
                DataList1.Focus()
        End Select
    End Sub

    Private Sub txtSearch_KeyPress(ByRef KeyAscii As Short)
        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Enter
                doSearch()
                KeyAscii = 0
        End Select
    End Sub

    Private Sub doSearch()
        Dim dataset As New DataSet()
        Dim dataAdapter As New OleDbDataAdapter

        ' The Format call turns each date into weekday, day, month abbreviation and year, and it
        ' becomes the only visible column.
        gRS = getRS("SELECT night_auditID, Format([night_audit_Date],'ddd dd MMM yyyy') AS theDay FROM Night_Audit ORDER BY night_auditID DESC;")
        dataset.Tables.Add(RsToDataTable(gRS, "Company"))
        ' The row count is tested as a Boolean, so zero rows clears the grid.
        If (dataset.Tables("Company").Rows.Count) Then
            Me.DataList1.DataSource = dataset.Tables("Company")
            ' With the ID column and all headers and borders hidden, the grid shows only the
            ' formatted day.
            Me.DataList1.Columns(0).Visible = False
            Me.DataList1.RowHeadersVisible = False
            Me.DataList1.ColumnHeadersVisible = False
            Me.DataList1.BackgroundColor = Color.White
            Me.DataList1.CellBorderStyle = DataGridViewCellBorderStyle.None
        Else
            Me.DataList1.DataSource = Nothing
        End If

    End Sub
End Class
