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
