Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Partial Friend Class frmCashup
	Inherits System.Windows.Forms.Form
	'Contains the methods used to setup and perform a cashup
	'frmCashup is the main form and used to perform cashups. This form
	'is part of both restaurant and front desk systems. When a cashup
	'is performed an instance of frmCashup is created.
	
	'Contains collection of kitchens, floats, departments for the current declaration
	
	'Setup the form to be used to perform a declaration(cashup)
	Public Function Setup() As Boolean
		Dim sSql As String 'Contains the SQL string
		Dim declarationID As Short
		Dim near_End_of_Shift As Boolean
		Dim scrapRst As New ADODB.Recordset
		Dim scrapRst2 As New ADODB.Recordset
		Dim scrapRst3 As New ADODB.Recordset
		Dim scrapRst4 As New ADODB.Recordset
		Dim fType As Boolean 'Contains the float type (coin(0) or note(-1))
		Dim f As New floatItem() 'Temporory declaration of a float
		
        Setup = False ' assume the procedure is unsuccesful
		
        Try
            check_RStemp()
            ' This query serves as a connection check. Zero rows from company is reported as the
            ' server being off-line.
            rstemp.Open("select Company_DeclarationID from company;", Cnn)
            If rstemp.RecordCount > 0 Then
                ''do nothing

            Else
                MsgBox("The cashup declaration cannot be successfully executed as the terminal is unable to connect to the ELVERIO Server." & vbNewLine & "Please ensure that the server is running and all network points are connected." & vbNewLine & vbNewLine & "If this error persists please contact the 'ELVERIO' representative.", MsgBoxStyle.Critical, "Server Off-line")
                ' Leaves Setup returning False, as set at the start.
                Exit Function
            End If

            ' Every server total below is filtered by this declaration ID.
            declarationID = GetDecID 'Get the last ID in declaration table
            'Checking if user has any outstanding checkouts
            sSql = "select * from room_transaction where Status<>1 and lenght_of_stay < '" & Today & "';"
            check_RStemp()
            rstemp.Open(sSql, Cnn)
            If rstemp.RecordCount > 0 Then
                MsgBox("A cashup can only be performed after all Checkouts have been completed.", MsgBoxStyle.Critical, "Outstanding Transactions")
                ' The checkout dialog is modal, so Setup waits here until it is closed.
                frmCheckoutDetails.ShowDialog()
                check_RStemp()
                rstemp.Open(sSql, Cnn)
                If rstemp.RecordCount > 0 Then Exit Function
            End If
            gDeclaration.personName = userLogin 'Set the decralation's username
            gDeclaration.personID = UserID 'Set the decralation's userID
            gDeclaration.id = declarationID
            gDeclaration.complete = False



            '**********************GETTING SERVER'S VALUES *************************

            'GETTING CASH, CARD AND CHEQUE INFORMATION THEN STORED IN DECLARATION ITEM
            sSql = "SELECT total, cash, card, cheque, cdebit From payment " _
                 & "Where (((payment.payment_DeclarationID) = " & declarationID & "));"

            check_RStemp()
            ' A static cursor is opened so that RecordCount holds the real row count; a
            ' forward-only cursor in ADO reports -1.
            rstemp.Open(sSql, Cnn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly, CommandTypeEnum.adCmdText)

            If rstemp.RecordCount > 0 Then
                Do Until rstemp.EOF
                    ' Each tender column is tested on its own. A payment split as cash 50 and card
                    ' 30 adds 1 to cashCount and 1 to cardCount, while total adds 80 once.
                    If rstemp.Fields("cash").Value > 0 Then
                        gDeclaration.cashCount = gDeclaration.cashCount + 1S
                        gDeclaration.cashServer = rstemp.Fields("cash").Value + gDeclaration.cashServer
                    End If
                    If rstemp.Fields("card").Value > 0 Then
                        gDeclaration.cardCount = gDeclaration.cardCount + 1S
                        gDeclaration.cardServer = rstemp.Fields("card").Value + gDeclaration.cardServer
                    End If
                    ' Debit card amounts are folded into the same card count and total as credit
                    ' cards.
                    If rstemp.Fields("cdebit").Value > 0 Then
                        gDeclaration.cardCount = gDeclaration.cardCount + 1S
                        gDeclaration.cardServer = rstemp.Fields("cdebit").Value + gDeclaration.cardServer
                    End If
                    If rstemp.Fields("cheque").Value > 0 Then
                        gDeclaration.chequeCount += 1
                        gDeclaration.chequeServer = CDec(rstemp.Fields("cheque").Value) + gDeclaration.chequeServer
                    End If
                    gDeclarationTotalCount += 1
                    gDeclarationTotalServer += rstemp.Fields("total").Value
                    rstemp.MoveNext()
                Loop
            Else
                gDeclarationcashServer = 0D
                gDeclaration.cashServer = 0D
                gDeclarationcardServer = 0D
                gDeclaration.cardServer = 0D
                gDeclarationchequeServer = 0D
                gDeclaration.chequeServer = 0D
                gDeclarationTotalServer = 0D
            End If

            'GETTING PAYOUT INFORMATION THEN STORED IN DECLARATION ITEM
            sSql = "SELECT Count([PayoutID]) AS CPayoutID, " _
                 & "Sum([Payout_Amount]) AS TPayout From payout " _
                 & "Where (((payout.Payout_DeclarationID) = " & declarationID & "));"

            check_RStemp()
            rstemp.Open(sSql, Cnn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly, CommandTypeEnum.adCmdText)

            ' An aggregate query always returns one row, even with no payouts, so this test always
            ' passes. With no payouts the count is 0 and the sum is NULL, which is why TPayout is
            ' checked with IsDBNull.
            If rstemp.RecordCount > 0 Then
                ' CShort throws once the count passes 32767, and the Catch block then handles it.
                gDeclaration.payoutCount = CShort(rstemp.Fields("CPayoutID").Value)
                gDeclaration.payoutServer = IIf(IsDBNull(rstemp.Fields("TPayout").Value), 0, rstemp.Fields("TPayout").Value)
            End If

            'GETTING ROOM RESERVATION INFORMATION THEN STORED IN DECLARATION ITEM
            sSql = "SELECT Count([room_res_DeclarationID]) AS Croom_res " _
                 & "From room_reservation Where (((room_reservation.room_res_DeclarationID) = " & declarationID & "));"

            check_RStemp()
            rstemp.Open(sSql, Cnn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly, CommandTypeEnum.adCmdText)

            If rstemp.RecordCount > 0 Then
                gDeclaration.RoomResCount = CShort(rstemp.Fields("Croom_res").Value)
            End If
            sSql = "SELECT Count([room_trans_DeclarationID]) AS Croom_tran " _
                 & "From room_transaction Where (((room_transaction.room_trans_DeclarationID) = " & declarationID & "));"

            check_RStemp()
            rstemp.Open(sSql, Cnn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly, CommandTypeEnum.adCmdText)

            If rstemp.RecordCount > 0 Then
                gDeclaration.RoomChkInCount = CDec(rstemp.Fields("Croom_tran").Value)
            End If


            'GETTING DEPOSIT INFORMATION THEN STORED IN DECLARATION ITEM
            sSql = "SELECT deposit, cash, card, cheque, cdebit From deposit " _
                 & "Where (((deposit.deposit_DeclarationID) = " & declarationID & "));"

            check_RStemp()
            rstemp.Open(sSql, Cnn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly, CommandTypeEnum.adCmdText)

            ' Deposits add into the same cash and card counters as payments, so those server
            ' totals cover both tables.
            If rstemp.RecordCount > 0 Then
                Do Until rstemp.EOF
                    If rstemp.Fields("cash").Value > 0 Then
                        gDeclaration.cashCount = gDeclaration.cashCount + 1S
                        gDeclaration.cashServer = rstemp.Fields("cash").Value + gDeclaration.cashServer
                    End If
                    If rstemp.Fields("card").Value > 0 Then
                        gDeclaration.cardCount = gDeclaration.cardCount + 1S
                        gDeclaration.cardServer = rstemp.Fields("card").Value + gDeclaration.cardServer
                    End If
                    If rstemp.Fields("cdebit").Value > 0 Then
                        gDeclaration.cardCount = gDeclaration.cardCount + 1S
                        gDeclaration.cardServer = rstemp.Fields("cdebit").Value + gDeclaration.cardServer
                    End If
                    If rstemp.Fields("cheque").Value > 0 Then
                        gDeclaration.chequeCount = gDeclaration.chequeCount + 1S
                        gDeclaration.chequeServer = CDec(rstemp.Fields("cheque").Value) + gDeclaration.chequeServer
                    End If
                    If rstemp.Fields("deposit").Value > 0 Then
                        gDeclaration.depositCount = gDeclaration.depositCount + 1S
                        gDeclaration.depositServer = CDec(rstemp.Fields("deposit").Value) + gDeclaration.depositServer
                    End If
                    rstemp.MoveNext()
                Loop
            Else
                gDeclarationdepositServer = 0D
                gDeclaration.depositServer = 0D
            End If

            'GETTING FLOAT ITEM INFORMATION AND STORED IN DECLARATION ITEM
            sSql = "SELECT Float.Float_Unit, Float.Float_Pack, Float.Float_Name," _
                 & " Float.Float_Type From [float] " _
                 & "WHERE Float.Float_Disabled = 0 " _
                 & "ORDER BY Float.Float_Unit, Float.Float_Type;"

            check_RStemp()
            rstemp.Open(sSql, Cnn, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly, CommandTypeEnum.adCmdText)

            ' Float items are added in the order unit, then type.
            Do Until rstemp.EOF
                f = New floatItem()
                ' Float_Type holds 0 for a coin and -1 for a note, so Not gives coin = True for 0
                ' and False for -1.
                f.coin = Not rstemp.Fields("Float_Type").Value
                f.name = rstemp.Fields("Float_Name").Value
                f.pack = CShort(rstemp.Fields("Float_Pack").Value)
                f.unit = rstemp.Fields("Float_Unit").Value
                gDeclaration.Add(f)
                rstemp.MoveNext()
            Loop

            ' Runs only after the float list has been filled.
            cashCalculate()

            Setup = True
        Catch ex As Exception
            ' Any failure in the steps above returns False, after showing the message and writing
            ' it to the log.
            Setup = False
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmCashup->Setup() !.. " & vbNewLine & ex.Message)
        End Try
	End Function
	
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'Invoke the cmdDeclation_Click
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
	Public Sub frmCashupDeclation_Click()
		' Lets other code start the declaration exactly as a press of the button would.
		cmdDeclation_Click(cmdDeclation, New System.EventArgs())
	End Sub

    Private Sub cmdCash_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCash.Click
		'Sets the focus to the Required cash field
		txtTillCoin.Item(0).Focus()
	End Sub
	
	Private Sub cmdDeclation_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeclation.Click
		Dim i As Short
		
		cmdDeclation.Focus()
		
		'Checking whether the user has missed some cash details.
		'User input his/her cash on the floats input fields.
		'The floats are arranged on units and pack values that
		'could be on note or coin type.
		For i = 0 To txtTillCoin.UBound
			' Blank boxes are set to "0" so CDec does not throw, and the user sees the zero. Any
			' other non-numeric text still makes CDec throw here.
			If txtTillCoin.Item(i).Text = "" Then
                txtTillCoin.Item(i).Text = CStr(0)
			End If
			If txtDrawCoin.Item(i).Text = "" Then
				txtDrawCoin.Item(i).Text = CStr(0)
			End If
            ' The label Tag is the key into the declaration's float list, so input boxes map to
            ' float items by Tag, not by position. txtDrawCoin and lblCoinName must have every
            ' index that txtTillCoin has.
            gDeclaration.Item(lblCoinName.Item(i).Tag).unitQuantity = CDec(CDec(txtTillCoin.Item(i).Text))
            gDeclaration.Item(lblCoinName.Item(i).Tag).packQuantity = CDec(CDec(txtDrawCoin.Item(i).Text))
		Next 
		'Checking whether the user has missed some cash details.
		'User input his/her cash on the floats input fields.
		'The floats are arranged on units and pack values that
		'could be on note or coin type.
        For i = 0 To txtTillNote.UBound
            If txtTillNote.Item(i).Text = "" Then
                txtTillNote.Item(i).Text = CStr(0)
            End If
            If txtDrawNote.Item(i).Text = "" Then
                txtDrawNote.Item(i).Text = CStr(0)
            End If

            ' The till box gives the unit quantity and the drawer box gives the pack quantity. The
            ' note arrays must share indices with txtTillNote, as the coin arrays do.
            gDeclaration.Item(lblNoteName.Item(i).Tag).unitQuantity = CDec(CDec(txtTillNote.Item(i).Text))
            gDeclaration.Item(lblNoteName.Item(i).Tag).packQuantity = CDec(CDec(txtDrawNote.Item(i).Text))
        Next
		
		'*************Values in the cash declaration form*********
		gDeclaration.declarationDate = Now
		' The labels must hold numeric text for CDec. Grid total 0 is card, 1 is cheque and 2 is
		' payout.
		gDeclaration.cashPOS = CDec(lblNetCash.Text)
		gDeclaration.cardPOS = CDec(lblGridTotal.Item(0).Text)
		gDeclaration.chequePOS = CDec(lblGridTotal.Item(1).Text)
		gDeclaration.payoutPOS = CDec(lblGridTotal.Item(2).Text)
		gDeclaration.complete = False
		'*********************************************************
		
		'show the declaration form
		frmDeclare.ShowDialog()
		' A completed declaration ends the cash-up, as Exit does.
		If gDeclaration.complete Then Me.Dispose()
		
	End Sub
	
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		Me.Dispose()
	End Sub
	
	Private Sub cmdGrid_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGrid.Click
		Dim index As Short = cmdGrid.GetIndex(eventSender)
		
		'Set focus to the grids after the user press the enter (command button)
        On Error Resume Next
        gridEdit.Item(index).Focus()
    End Sub

End Class
