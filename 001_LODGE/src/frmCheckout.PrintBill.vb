' Prints the checkout bill: if the pricing connection opens and the room's row has a nonzero,
' linked customer, that customer gets a POS bill; otherwise an A4 bill is made from the RTNo
' number.
Option Strict Off
Option Explicit On
Imports ADODB
Partial Friend Class frmCheckout
	Inherits System.Windows.Forms.Form

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        bolInv = False
        If openConnection_Pricing() = True Then
            Call check_RStemp()
            ' Doubling single quotes keeps the room number inside the SQL string literal.
            rstemp.Open("select * from room where room_no = '" & Replace(Me.RoomNo.Text, "'", "''") & "'", Cnn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

            If rstemp.Fields("CustomerID").Value <> 0 And rstemp.Fields("CustomerLinked").Value = True Then

                GenerateBILLPOS(rstemp.Fields("CustomerID").Value, False)
            Else
                frmDLL.GenerateBILL_A4(CInt(Me.RTNo.Text), bolInv, False)
            End If
        Else
            ' Without the pricing connection, the A4 bill is the only path.
            frmDLL.GenerateBILL_A4(CInt(Me.RTNo.Text), bolInv, False)
        End If

    End Sub


End Class
