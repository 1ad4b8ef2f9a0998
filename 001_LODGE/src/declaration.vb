Option Strict Off
Option Explicit On
''' <summary>
''' Stands in for the cash-up declaration class the cash-up code fills (frmCashup) and prints
''' (frmDLL.printDeclarationA4): the server and till totals of one declaration, and its float items
''' (coins and notes), kept in the order they are added and looked up by their unit.
''' </summary>
Friend Class declaration
    Implements IEnumerable

    Private mCol As New List(Of floatItem)

    Public id As Integer
    Public posID As Integer
    Public personID As Integer
    Public personName As String
    Public companyName As String
    Public complete As Boolean
    Public declarationDate As Date
    Public float As Decimal

    Public cashCount As Short
    Public cashServer As Decimal
    Public cashPOS As Decimal
    Public cardCount As Short
    Public cardServer As Decimal
    Public cardPOS As Decimal
    Public chequeCount As Short
    Public chequeServer As Decimal
    Public chequePOS As Decimal
    Public payoutCount As Short
    Public payoutServer As Decimal
    Public payoutPOS As Decimal
    Public depositCount As Short
    Public depositServer As Decimal

    Public RoomResCount As Short
    Public RoomChkInCount As Decimal
    Public rAccountPayments As Decimal
    Public rAccountCount As Decimal
    Public saleTotal As Decimal
    Public reversalTotal As Decimal
    Public accountSales As Decimal

    ''' <summary>
    ''' Adds a float item; its Key becomes its unit, the value the screen keeps in the label Tag.
    ''' </summary>
    Public Sub Add(ByVal item As floatItem)
        item.Key = CStr(item.unit)
        mCol.Add(item)
    End Sub

    ''' <summary>
    ''' The first float item whose unit is the given value (a label Tag), or Nothing.
    ''' </summary>
    Public ReadOnly Property Item(ByVal unit As Object) As floatItem
        Get
            For Each f As floatItem In mCol
                If f.Key = CStr(unit) Then Return f
            Next
            Return Nothing
        End Get
    End Property

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return mCol.GetEnumerator()
    End Function

End Class
