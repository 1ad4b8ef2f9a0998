' Loads a room checkout form and prints its bill. On load, the split-payment globals are zeroed
' and the transaction code of the "Room" type is looked up. When a room transaction number comes
' from arrData, or from the RoomTransNo a caller sets together with isMenuCall, that stay fills
' the room fields and the receipt number, and then fillt runs. Command2 prints either a
' customer-linked bill or the A4 bill for the number in RTNo. RsToDataSet copies an ADO recordset
' into a DataSet.
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmCheckout
    Inherits System.Windows.Forms.Form
    Public Function RsToDataSet(ByVal rs As ADODB.Recordset) As DataSet
        Dim ds As DataSet = New DataSet
        Dim da As New System.Data.OleDb.OleDbDataAdapter
        ' The OLE DB adapter reads the ADO recordset's rows into a new table named "Table1", so
        ' callers look the result up under that name.
        da.Fill(ds, rs, "Table1")
        Return ds
    End Function

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        ' bolInv is reset on each click, so the A4 bill is always asked for with False from here.
        bolInv = False
        Try
            If openConnection_Pricing() Then
                check_RStemp()
                ' Single quotes in the room number are doubled so that the text stays one SQL
                ' string literal.
                rstemp.Open("select * from room where room_no = '" & Replace(Me.RoomNo.Text, "'", "''") & "'", Cnn)
                ' A nonzero CustomerID with CustomerLinked set sends the bill to the customer's
                ' account. Any other room, or a failed pricing connection, gets the A4 bill for
                ' the room transaction number.
                If rstemp.Fields("CustomerID").Value <> 0 And rstemp.Fields("CustomerLinked").Value = True Then
                    GenerateBILLPOSD(rstemp.Fields("CustomerID").Value, False)
                Else
                    ' CInt throws on a blank or non-numeric RTNo, and the Catch below reports that
                    ' in a message box and the log.
                    Call frmDLL.GenerateBILL_A4(CInt(Me.RTNo.Text), bolInv, False)
                End If
            Else
                frmDLL.GenerateBILL_A4(CInt(Me.RTNo.Text), bolInv, False)
            End If

        Catch e As Exception
            MsgBox("There occured an error!.. " & e.Message)
            WriteLog("There occured an error in Reservation_NEW->Command2_Click() !.. " & vbCrLf & e.Message)
        End Try
    End Sub

    Private Sub frmCheckout_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            ' The split amounts are globals, so they are zeroed here so that a new checkout starts
            ' at zero.
            Module1.g_SplitCash = 0
            Module1.g_SplitDebit = 0
            Module1.g_SplitCheque = 0
            Module1.g_SplitCredit = 0
            Module1.g_SplitChange = 0
            Module1.g_SplitAccount = 0
            pyAccountSplit = False
            splitCO = False
            TransType = "Room"
            datenow = VB6.Format(Today, "mmdd")
            Status = "VACANT"
            check_RS()
            rs.Open("Select * from room_transaction", Cnn)
            check_RS()
            rs.Open("select * from transaction_type", Cnn)
            ' Once the "Room" description matches, MoveLast then MoveNext puts the cursor past the
            ' end, which stops the loop after the first match.
            While rs.EOF = False
                If TransType = rs.Fields("Description").Value Then
                    Me.Label12.Text = rs.Fields("trans_code").Value
                    rs.MoveLast()
                    rs.MoveNext()
                Else
                    rs.MoveNext()
                End If
            End While
            Me.CheckoutDate.Text = Today
            Command1.Enabled = False
            dept = "Room"
            nad = "checkout"
            ' Two entry paths. Without isMenuCall, the stay number is arrData(nRow, nCol). With
            ' isMenuCall, it is RoomTransNo, which frmCheckoutDetails sets before it shows this
            ' form.
            If Not Me.isMenuCall Then
                If Not arrData Is Nothing Then
                    If arrData(nRow, nCol) <> "" Then
                        Me.cmbsearch.SelectedIndex = 1
                        ' The stay is loaded only if item 1 of cmbsearch reads "Room No.".
                        If cmbsearch.Text = "Room No." Then
                            check_RS()
                            rs.Open("Select * from room_transaction where room_transaction.room_trans_no = " & CInt(arrData(nRow, nCol)), Cnn)
                            Me.Combo1.Text = rs.Fields(3).Value
                            ' The receipt number joins month-day, field 0 and the transaction
                            ' code. On 5 March with field 0 equal to 42 and code 7, it reads
                            ' 0305427.
                            lblORNo.Text = datenow & rs.Fields(0).Value & Label12.Text
                            Me.RoomNo.Text = rs.Fields(3).Value
                            ' Command1 stays disabled, as set above, until a stay has been loaded.
                            Command1.Enabled = True
                            fillt()
                        ElseIf Me.isMenuCall And Me.RoomTransNo <> 0 Then
                            check_RS()
                            rs.Open("Select * from room_transaction where room_transaction.room_trans_no = " & Me.RoomTransNo, Cnn)
                            Me.Combo1.Text = rs.Fields(3).Value
                            lblORNo.Text = datenow & rs.Fields(0).Value & Label12.Text
                            Me.RoomNo.Text = rs.Fields(3).Value
                            Command1.Enabled = True
                            fillt()
                        End If
                    End If
                End If
            Else
                If Me.isMenuCall And Me.RoomTransNo <> 0 Then
                    check_RS()
                    rs.Open("Select * from room_transaction where room_transaction.room_trans_no = " & Me.RoomTransNo, Cnn)
                    Me.Combo1.Text = rs.Fields(3).Value
                    lblORNo.Text = datenow & rs.Fields(0).Value & Label12.Text
                    Me.RoomNo.Text = rs.Fields(3).Value
                    Command1.Enabled = True
                    fillt()
                End If
            End If
        Catch e As Exception
            MsgBox("There occured an error!.. " & e.Message)
            WriteLog("There occured an error in Reservation_NEW->frmCheckout_Load() !.. " & vbCrLf & e.Message)
        End Try
    End Sub
End Class
