' Keeps a banquet reservation's meal amount in step with its quantity and price: each text change
' recomputes amount as quantity times price and shows it to two decimals in lblAmount. Key presses
' in both fields go through MyKeyPress. cmdMeal reloads the meal list for the chosen type after
' the meal dialog closes.
Option Strict Off
Option Explicit On
Partial Friend Class frmBanquetRes
	Inherits System.Windows.Forms.Form
	
	Private Sub txtQuantity_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtQuantity.TextChanged
		' Any conversion error, such as letters in the quantity, jumps past the update and leaves
		' lblAmount as it was.
		On Error GoTo Thing1

		' While showOnly is set, the amount is not recomputed.
		If showOnly Then Exit Sub

		' The price text is converted directly here, without the comma stripping or cents rule
		' used in lblMealPrice_TextChanged.
		MealPrice = IIf(lblMealPrice.Text = "", 0, lblMealPrice.Text)
		MealQTY = IIf(txtQuantity.Text = "", 0, txtQuantity.Text)
		amount = MealQTY * MealPrice
		' E.g. quantity 3 at price 12.5 shows "37.50".
		lblAmount.Text = FormatNumber(amount, 2, , , TriState.False)

Thing1:
	End Sub
	
	
	Private Sub lblMealPrice_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblMealPrice.TextChanged
		On Error GoTo Thing1
		
		If showOnly Then Exit Sub
		
		' Price text is read with thousands separators stripped. Without a decimal point it is in
		' cents, as MyLostFocus reads it: "125000" and "1,250.00" both become 1250, "12.5" 12.5.
		MealPrice = IIf(lblMealPrice.Text = "", 0, Val(Replace(lblMealPrice.Text, ",", "")) / IIf(InStr(lblMealPrice.Text, ".") = 0, 100, 1))
		MealQTY = IIf(txtQuantity.Text = "", 0, txtQuantity.Text)
		amount = MealQTY * MealPrice
		lblAmount.Text = FormatNumber(amount, 2, , , TriState.False)
		
Thing1: 
	End Sub
	
	
	Private Sub txtQuantity_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtQuantity.KeyPress, lblMealPrice.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Shared by both fields; a key is suppressed when MyKeyPress sets KeyAscii to 0.
		MyKeyPress(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub cmdMeal_Click(sender As Object, e As EventArgs) Handles cmdMeal.Click
        If cboMealType.Text = "Buffet" Then
            ' Disposing first makes the default frmMeal instance be recreated before it is shown
            ' modally.
            frmMeal.Dispose()
            frmMeal.ShowDialog(Me)
            cboMealDes.Items.Clear()
            check_RS1()
            ' The meal type number is read from lblMTNo after the dialog closes, with empty text
            ' giving 0; the third column of each matching meal row fills cboMealDes.
            rs1.Open("Select * from meal where meal.mealtype_no = " & CLng(Microsoft.VisualBasic.Conversion.Val(lblMTNo.Text)), Cnn)
            While Not rs1.EOF
                cboMealDes.Items.Add(rs1(2).Value)
                rs1.MoveNext()
            End While
            ' Each clear fires a TextChanged handler that treats empty text as 0 and writes
            ' "0.00", so lblAmount is cleared last to end empty.
            lblMealPrice.Text = ""
            txtQuantity.Text = ""
            lblAmount.Text = ""
        ElseIf cboMealType.Text = "Plate-In" Then
            frmMeal.Dispose()
            frmMeal.ShowDialog(Me)
            cboMealDes.Items.Clear()
            check_RS1()
            ' Same load as the Buffet branch, here for Plate-In.
            rs1.Open("Select * from meal where meal.mealtype_no = " & CLng(Microsoft.VisualBasic.Conversion.Val(lblMTNo.Text)), Cnn)
            While Not rs1.EOF
                cboMealDes.Items.Add(rs1(2).Value)
                rs1.MoveNext()
            End While
            lblMealPrice.Text = ""
            txtQuantity.Text = ""
            lblAmount.Text = ""
        Else
            MessageBox.Show(Me, "Please select meal type first")
        End If

    End Sub
End Class
