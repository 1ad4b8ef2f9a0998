Option Strict Off
Option Explicit On
''' <summary>
''' The "Delete/Void Line" of the outlet settle forms (Restaurant2, Bar2, Pool2). Their detail tables
''' (restaurant_order_details, bar_details, pool_details) hold transaction no., item no., quantity
''' and amount in that order, and no line key.
''' </summary>
Module modOutletLines
    ''' <summary>
    ''' Takes one line off the order: every row equal to the list item goes, and all but one are put
    ''' back, so that of two equal lines one stays.
    ''' </summary>
    Public Sub VoidLine(ByVal Table As String, ByVal TransCol As String, ByVal ItemCol As String, ByVal Item As MSComctlLib.ListItem)
        Dim n As Integer
        Dim sWhere As String = " where " & TransCol & " = ? and " & ItemCol & " = ? and quantity = ? and amount = ?"
        n = LineCommand("select count(*) from " & Table & sWhere, Item).Execute().Fields(0).Value
        LineCommand("delete from " & Table & sWhere, Item).Execute()
        Do While n > 1
            LineCommand("insert into " & Table & " values(?,?,?,?)", Item).Execute()
            n = n - 1
        Loop
    End Sub

    ''' <summary>Lists the lines of the open rs in a settle form's lvtran: transaction no., item no., quantity and amount.</summary>
    Public Sub FillLines(ByVal lvtran As AxMSComctlLib.AxListView)
        Dim n As Short
        lvtran.ListItems.Clear()
        Do While Not rs.EOF
            lst = lvtran.ListItems.Add(, , rs.Fields(0).Value)
            For n = 1 To 3
                lst.SubItems(n) = CStr(rs.Fields(n).Value)
            Next
            rs.MoveNext()
        Loop
    End Sub

    ''' <summary>
    ''' Delete/Void Line: after a confirmation the line selected in lvtran leaves order TransNo (lines in
    ''' Table, header in Header), the header takes the new total and lvtran is listed again. Gives the
    ''' new total, or -1 when no line is voided.
    ''' </summary>
    Public Function VoidSelectedLine(ByVal lvtran As AxMSComctlLib.AxListView, ByVal Header As String, ByVal Table As String, ByVal TransCol As String, ByVal ItemCol As String, ByVal TransNo As Integer) As Decimal
        If lvtran.SelectedItem Is Nothing Then
            MsgBox("Please select a line to delete/void...", MsgBoxStyle.Information, "4LODGE")
            Return -1
        End If
        If MsgBox("Are you sure do you want to delete/void this line? ", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return -1
        VoidLine(Table, TransCol, ItemCol, lvtran.SelectedItem)
        check_RS1()
        rs1.Open("select sum(amount) from " & Table & " where " & TransCol & " = " & TransNo, Cnn)
        Dim s As Decimal = IIf(IsDBNull(rs1.Fields(0).Value), 0, rs1.Fields(0).Value)
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Cnn
        cmd.CommandText = "update " & Header & " set total = ? where " & TransCol & " = ?"
        cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adCurrency, , , s))
        cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adInteger, , , TransNo))
        cmd.Execute()
        check_RS()
        rs.Open("select * from " & Table & " where " & TransCol & " = " & TransNo, Cnn)
        FillLines(lvtran)
        Return s
    End Function

    Private Function LineCommand(ByVal Sql As String, ByVal Item As MSComctlLib.ListItem) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Cnn
        cmd.CommandText = Sql
        cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adInteger, , , CInt(Item.Text)))
        cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adInteger, , , CInt(Item.SubItems(1))))
        cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adCurrency, , , CDec(Item.SubItems(2))))
        cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adCurrency, , , CDec(Item.SubItems(3))))
        Return cmd
    End Function
End Module
