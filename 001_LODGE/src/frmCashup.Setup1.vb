' Prepares the cash-up declaration for one POS terminal and returns True only when it gets through
' every step. It first refuses to run while any file waits in the post folder, in the suppress
' folder (unless the terminal's SuppressForCashup is set) or as a posID_* consignment file on the
' server. It then reads the terminal's POS row and fills gDeclaration with server-side totals:
' counts and amounts per payment type, payouts, account payments, sale and reversal totals, and
' account sales less discount. It appends every float denomination and finally calls cashCalculate
' on the filled declaration.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmCashup
	Inherits System.Windows.Forms.Form
	
	
    ''' <summary>
    ''' Every early Exit Function returns the default False and leaves gDeclaration only partly
    ''' filled, so callers must check the result before using it.
    ''' </summary>
    Function Setup1() As Boolean
        Dim buffer As String
        Dim q As String
        Dim c As String
        Dim user As Object
        Dim pos As Object
        Dim folder As Object
        Dim rst As ADODB.Recordset
        Dim record As floatItem
        Dim resReversal As ADODB.Recordset
        Dim queryAccount As String
        Dim resAccount As ADODB.Recordset
        Dim success As Boolean
        Dim accDiscount As Decimal

        rst = New ADODB.Recordset
        record = New floatItem
        resReversal = New ADODB.Recordset
        success = False
        resAccount = New ADODB.Recordset

        ' Dir with a wildcard returns the first matching name, or an empty string when nothing
        ' matches, so any single file in the post folder blocks the cash-up.
        buffer = Dir(folder & "post\" & "*.*")
        If buffer <> "" Then 'check post folder
            Exit Function
        End If

        ' The flag skips only the suppress-folder check; the post-folder check above has already
        ' run.
        If pos.SuppressForCashup Then
            GoTo here1
        End If

        buffer = Dir(folder & "suppress\" & "*.*")
        If buffer <> "" Then 'check suppress folder
            Exit Function
        End If
here1:
        If rst.State <> 0 Then rst.Close()
        ' cn is the connection every query below uses; if it cannot be opened, the function
        ' returns False.
        cn = modRecordSet.openConnectionInstance("")
        If cn Is Nothing Then Exit Function
        ' A file named with this terminal's posID and an underscore in the server's data\current
        ' folder blocks the cash-up.
        buffer = Dir(serverPath & "data\current\" & pos.posID & "_" & "*.*")
        If buffer <> "" Then 'check consignment file
            Exit Function
        End If

        q = "SELECT POS.POSID AS [id], POS.POS_Name AS [name], POS.POS_IPAddress AS [address], POS.POS_DeclarationID AS declarationID, POS.POS_Float AS [float] " _
            & "From POS WHERE (((POS.POSID)=" & CInt(pos.posID) & "));"

        rst.Open(q, cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        rst = rst
        ' With no POS row, the function returns before anything is written to gDeclaration.
        If rst.BOF Or rst.EOF Then Exit Function

        Me.gDeclaration.id = rst.Fields("declarationID").Value
        Me.gDeclaration.posID = rst.Fields("id").Value
        Me.gDeclaration.companyName = pos.companyName
        Me.gDeclaration.complete = False
        Me.gDeclaration.personName = user.name
        Me.gDeclaration.personID = user.id
        ' The float is stored negated, so a float of 200 becomes -200.
        Me.gDeclaration.float = 0 - rst.Fields("float").Value
        ' Each payment type gets one row, counting only sales of the terminal's current
        ' declaration that are neither consigned nor reversed by a consignment; the union adds a
        ' row with type 9 for that declaration's payouts.
        q = "SELECT Sale.Sale_PaymentType AS type, Sum(Sale.Sale_Total) AS amount, Count(Sale.SaleID) AS [count] " _
            & "FROM Consignment AS Consignment_1 RIGHT JOIN (POS INNER JOIN (Consignment RIGHT JOIN Sale ON Consignment.Consignment_SaleID = Sale.SaleID) ON (Sale.Sale_DeclarationID = POS.POS_DeclarationID) AND (POS.POSID = Sale.Sale_PosID)) ON Consignment_1.Consignment_ReversalSaleID = Sale.SaleID " _
            & "Where (((Consignment.ConsignmentID) Is Null) And ((POS.posID) = " & CInt(pos.posID) & ")) " _
            & "GROUP BY Sale.Sale_PaymentType, Consignment_1.ConsignmentID HAVING (((Consignment_1.ConsignmentID) Is Null))  " _
            & "UNION SELECT 9 AS type, Sum(Payout.Payout_Amount) AS amount, Count(Payout.PayoutID) AS [count] " _
            & "FROM Payout INNER JOIN POS ON (POS.POS_DeclarationID = Payout.Payout_DeclarationID) AND (Payout.Payout_POSID = POS.POSID) WHERE (((POS.POSID)=" & CInt(pos.posID) & "));"


        ' Sums sales of the current declaration that are linked to customer transactions of type
        ' 3.
        queryAccount = "SELECT Sum(Sale.Sale_Total) AS AccPayment FROM (Sale INNER JOIN POS ON (Sale.Sale_PosID = POS.POSID) AND (Sale.Sale_DeclarationID = POS.POS_DeclarationID)) INNER JOIN CustomerTransaction ON Sale.SaleID = CustomerTransaction.CustomerTransaction_ReferenceID " & _
                        "WHERE (((POS.POSID)=" & CInt(pos.posID) & ") AND CustomerTransaction_TransactionTypeID = 3 );"

        resAccount.Open(queryAccount, cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly, ADODB.CommandTypeEnum.adCmdText)

        ' SUM over no rows yields Null, which is mapped to 0.
        If IsDBNull(resAccount.Fields("AccPayment").Value) Then
            gDeclaration.rAccountPayments = 0
        Else
            gDeclaration.rAccountPayments = resAccount.Fields("AccPayment").Value
        End If
        resAccount.Close()

        ' Counts this declaration's sales with payment type 5; COUNT gives 0, not Null, when no
        ' rows match.
        queryAccount = "SELECT Count(Sale.SaleID) AS AccCount FROM (Sale INNER JOIN POS ON (Sale.Sale_PosID = POS.POSID) AND (Sale.Sale_DeclarationID = POS.POS_DeclarationID)) " & _
                       "WHERE (( (POS.POSID)=" & CInt(pos.posID) & " AND (Sale.Sale_PaymentType = 5)));"
        resAccount.Open(queryAccount, cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly, ADODB.CommandTypeEnum.adCmdText)

        If IsDBNull(resAccount.Fields("AccCount").Value) Then
            gDeclaration.rAccountCount = 0
        Else
            gDeclaration.rAccountCount = resAccount.Fields("AccCount").Value
        End If
        rst.Close()
        rst.Open(q, cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly, ADODB.CommandTypeEnum.adCmdText)
        Do Until rst.EOF
            ' Types 2 and 3 both add into the card totals, while cash and cheque are assigned.
            ' Type 5 rows are skipped here because account figures come from the separate queries.
            Select Case rst.Fields("type").Value
                Case 1
                    gDeclaration.cashCount = rst.Fields("count").Value
                    gDeclaration.cashServer = rst.Fields("amount").Value
                Case 2
                    gDeclaration.cardCount = gDeclaration.cardCount + rst.Fields("count").Value
                    gDeclaration.cardServer = gDeclaration.cardServer + rst.Fields("amount").Value
                Case 3
                    gDeclaration.cardCount = gDeclaration.cardCount + rst.Fields("count").Value
                    gDeclaration.cardServer = gDeclaration.cardServer + rst.Fields("amount").Value
                Case 4
                    gDeclaration.chequeCount = rst.Fields("count").Value
                    gDeclaration.chequeServer = rst.Fields("amount").Value
                Case 5
                Case 9
                    gDeclaration.payoutCount = rst.Fields("count").Value
                    If IsDBNull(rst.Fields("amount").Value) Then
                        gDeclaration.payoutServer = 0
                        gDeclaration.cashServer = gDeclaration.cashServer
                    Else
                        gDeclaration.payoutServer = rst.Fields("amount").Value
                        ' Payouts come out of server cash, so cash of 1000 with payouts of 150
                        ' leaves cashServer at 850.
                        gDeclaration.cashServer = gDeclaration.cashServer - rst.Fields("amount").Value
                    End If
            End Select
            rst.MoveNext()
        Loop
        rst.Close()
        ' Sums price times quantity over non-revoked items of unconsigned, unreversed sales,
        ' giving the overall total, the total of items flagged as reversals, and the total of
        ' payment type 5 sales.
        q = "SELECT Sum([SaleItem_Price]*[SaleItem_Quantity]) AS content, Sum(IIf([SaleItem_Reversal],[SaleItem_Price]*[SaleItem_Quantity],0)) AS reversal, Sum(IIf([Sale_PaymentType]=5,[SaleItem_Price]*[SaleItem_Quantity],0)) AS accountSales FROM POS INNER JOIN (Consignment AS Consignment_1 RIGHT JOIN (Consignment RIGHT JOIN (Sale INNER JOIN SaleItem ON Sale.SaleID = SaleItem.SaleItem_SaleID) ON Consignment.Consignment_SaleID = Sale.SaleID) ON Consignment_1.Consignment_ReversalSaleID = Sale.SaleID) ON (POS.POS_DeclarationID = Sale.Sale_DeclarationID) AND (POS.POSID = Sale.Sale_PosID) WHERE (((SaleItem.SaleItem_Revoke)=0) AND ((Consignment.ConsignmentID) Is Null) AND ((Consignment_1.ConsignmentID) Is Null) AND ((POS.POSID)=" & CInt(pos.posID) & "));"

        ' Sums the sale discount of payment type 5 sales, under the same consignment filters as
        ' the item query.
        c = "SELECT Sum(IIF([Sale_PaymentType]=5,[Sale_Discount],0)) AS accDiscount FROM POS INNER JOIN (Consignment AS Consignment_1 RIGHT JOIN (Consignment RIGHT JOIN Sale ON Consignment.Consignment_SaleID = Sale.SaleID) ON Consignment_1.Consignment_ReversalSaleID = Sale.SaleID) ON (POS.POSID = Sale.Sale_PosID) AND (POS.POS_DeclarationID = Sale.Sale_DeclarationID) WHERE (((Consignment.ConsignmentID) Is Null) AND ((Consignment_1.ConsignmentID) Is Null) AND ((POS.POSID)= " & CInt(pos.posID) & "));"
        resReversal.Open(c, cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly, ADODB.CommandTypeEnum.adCmdText)
        ' When no row comes back, accDiscount keeps its default of 0.
        If resReversal.RecordCount = 0 Then
        Else
            If IsDBNull(resReversal.Fields("accDiscount").Value) Then
                accDiscount = 0
            Else
                ' The discount is doubled before it is taken off account sales. For example, a
                ' discount of 10 and account sales of 500 give accountSales of 480.
                accDiscount = (2 * resReversal.Fields("accDiscount").Value)
            End If
        End If

        rst.Open(q, cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly, ADODB.CommandTypeEnum.adCmdText)
        If rst.RecordCount = 0 Then
        Else
            If IsDBNull(rst.Fields("content").Value) Then
                gDeclaration.saleTotal = 0
            Else
                gDeclaration.saleTotal = rst.Fields("content").Value
            End If
            If IsDBNull(rst.Fields("reversal").Value) Then
                gDeclaration.reversalTotal = 0
            Else
                gDeclaration.reversalTotal = rst.Fields("reversal").Value
            End If
            If IsDBNull(rst.Fields("accountSales").Value) Then
                gDeclaration.accountSales = 0
            Else
                gDeclaration.accountSales = rst.Fields("accountSales").Value - accDiscount
            End If
        End If

        rst.Close()

        ' Denominations are sorted by unit and then by type, and gDeclaration receives them in
        ' that order.
        q = "SELECT Float.Float_Unit, Float.Float_Pack, Float.Float_Name, Float.Float_Type From [float] " & _
            "ORDER BY Float.Float_Unit, Float.Float_Type;"
        rst.Open(q, cn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly, ADODB.CommandTypeEnum.adCmdText)
        Do While rst.EOF = False
            record = New floatItem
            ' coin is the logical negation of Float_Type, so a row whose type is true is added as
            ' a non-coin item.
            record.coin = Not rst.Fields("Float_Type").Value
            record.name = rst.Fields("Float_Name").Value
            record.pack = rst.Fields("Float_Pack").Value
            record.unit = rst.Fields("Float_Unit").Value
            ' Each pass creates a new floatItem before appending it, so entries don't share one
            ' object.
            gDeclaration.Add(record)
            rst.MoveNext()
        Loop

        ' The result is set before cashCalculate runs, which works from the gDeclaration values
        ' gathered above.
        Setup1 = True
        cashCalculate()
    End Function
End Class
