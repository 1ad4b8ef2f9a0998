' Handles keyboard entry and running totals on a cashup form, covering three editable grids and
' the till and drawer coin and note counts. Grid editor boxes (indices 0 to 2) accept digits and a
' sign toggle, and Enter moves down the grid, adding a row after a nonzero last value. Every
' change recomputes the grid total into lblGridTotal. Each till or drawer count box recomputes its
' own line value on every text change, re-sums every line of that kind into a total label, and
' then calls cashCalculate. Till lines use the denomination Tag times the count over 100, and
' drawer lines also multiply by a second Tag.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class frmCashup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Backspace (8) passes through untouched, Enter (13) drives row navigation, and every other
    ''' key goes through the filter in Case Else.
    ''' </summary>
    Private Sub txtEdit_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtEdit.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim Index As Short = txtEdit.GetIndex(eventSender)
        Dim Neg As Object
        Select Case KeyAscii
            Case 8
            Case 13
                ' A new row is added only when the cursor is on the last row and its text converts
                ' to a nonzero decimal, because CDec of zero is False. The new row gets the
                ' current row count as its first column and "0.00" as its value.
                If gridEdit(Index).Row = gridEdit(Index).Rows - 1 Then
                    If txtEdit(Index).Text <> "" Then
                        If CDec(txtEdit(Index).Text) Then
                            gridEdit(Index).AddItem(gridEdit(Index).Rows & vbTab & "0.00")
                            gridEdit(Index).Row = gridEdit(Index).Row + 1
                        End If
                    End If
                End If
                ' After an append, Row already equals Rows - 1, so this does not advance a second
                ' time. For example, with Rows = 3 and Row = 2, an append makes Rows 4 and Row 3,
                ' and 3 < 3 fails. Without an append, moving from Row 1 of 3 goes to Row 2.
                If gridEdit(Index).Row < gridEdit(Index).Rows - 1 Then
                    gridEdit(Index).Row = gridEdit(Index).Row + 1
                End If
                CalculateGrid(Index)
                ' The Enter handler for the same box is rerun once the row and total have changed.
                txtEdit_Enter(txtEdit.Item(Index), New System.EventArgs())
            Case Else
                'only allow numeric keys
                If IsNumeric(Chr(KeyAscii)) Then  'Not allowing negative espys in cashup
                ElseIf Index = 0 Or Index = 1 Or Index = 2 Then
                    ' Pressing '-' puts one leading minus on the text and shifts the caret right
                    ' by one so it stays beside the same digit. A second '-' does nothing.
                    If Chr(KeyAscii) = "-" Then
                        If InStr(txtEdit(Index).Text, "-") = 0 Then
                            Neg = txtEdit(Index).SelectionStart + 1
                            txtEdit(Index).Text = "-" & txtEdit(Index).Text
                            txtEdit(Index).SelectionStart = Neg
                        End If
                    End If
                    ' Pressing '+' drops the first character, which the '-' branch makes the minus
                    ' sign, and moves the caret back one, never below 0.
                    If Chr(KeyAscii) = "+" Then
                        If InStr(txtEdit(Index).Text, "-") <> 0 Then
                            Neg = txtEdit(Index).SelectionStart - 1
                            If Neg < 0 Then Neg = 0
                            txtEdit(Index).Text = Strings.Right(txtEdit(Index).Text, Len(txtEdit(Index).Text) - 1)
                            If txtEdit(Index).Text < 0 Then
                                txtEdit(Index).Text = 0
                            End If
                            txtEdit(Index).SelectionStart = Neg
                        End If
                    End If
                    ' The typed sign character itself is always discarded, because the text was
                    ' already edited directly.
                    KeyAscii = 0
                Else
                    ' Boxes other than 0 to 2 reject every non-digit, including signs.
                    KeyAscii = 0
                End If
        End Select
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Leaving an editor box recomputes its grid total, hides the other two editor boxes, and gives
    ''' control back to that grid.
    ''' </summary>
    Private Sub txtEdit_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEdit.Leave
        Dim Index As Short = txtEdit.GetIndex(eventSender)
        CalculateGrid(Index)
        Select Case Index
            Case 0
                _txtEdit_1.Visible = False
                _txtEdit_2.Visible = False
            Case 1
                _txtEdit_0.Visible = False
                _txtEdit_2.Visible = False
            Case 2
                _txtEdit_0.Visible = False
                _txtEdit_1.Visible = False
        End Select
        gridEdit(Index).Enabled = True
    End Sub
    ''' <summary>
    ''' The current cell is committed through gridEdit_LeaveCell before the sum, so the value still
    ''' being typed is counted. Row 0 is skipped and column 1 of each later row is added. For
    ''' example, cells 10.00 and 2.50 give "12.50".
    ''' </summary>
    Private Sub CalculateGrid(ByRef Index As Short)
        gridEdit_LeaveCell(gridEdit(Index), New System.EventArgs())
        Dim i As Short
        Dim Total As Decimal
        With gridEdit(Index)
            For i = 1 To .Rows - 1
                Total = Total + .TextMatrix(i, 1)
            Next
        End With
        lblGridTotal(Index).Text = VB6.Format(Total, "0.00")
    End Sub
    Private Sub txtTillCoin_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTillCoin.TextChanged
        Dim Index As Short = txtTillCoin.GetIndex(eventSender)
        ' Non-numeric text makes the multiplication fail, and with Resume Next that statement is
        ' skipped, so the line label keeps its previous value while the total and cashCalculate
        ' still run.
        On Error Resume Next
        If txtTillCoin(Index).Text = "" Then
            lblTillCoin(Index).Text = VB6.Format(0, "0.00")
        Else
            ' The line value is Tag × count / 100. For example, Tag 50 with count 3 gives "1.50".
            lblTillCoin(Index).Text = VB6.Format(lblCoinName(Index).Tag * txtTillCoin(Index).Text / 100, "0.00")
        End If
        Dim i, Total As Decimal
        With lblTillCoin
            ' All till coin lines are re-summed from their label text rather than adjusted by the
            ' change, so the total always matches the visible lines.
            For i = .LBound To .UBound
                Total = Total + .Item(i).Text
            Next
        End With
        lblTillCoinsTotal.Text = VB6.Format(Total, "0.00")
        cashCalculate()
    End Sub
    Private Sub txtTillCoin_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTillCoin.Enter
        Dim Index As Short = txtTillCoin.GetIndex(eventSender)
        Call doGotFocus(txtTillCoin(Index))
    End Sub
    Private Sub txtTillCoin_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtTillCoin.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim Index As Short = txtTillCoin.GetIndex(eventSender)

        ' Up (38) sends Shift+Tab to reach the previous field, and Down (40) sends Tab to reach
        ' the next one.
        Select Case KeyCode
            Case 38
                KeyCode = 0
                System.Windows.Forms.SendKeys.Send("+" & Chr(9))
            Case 40
                KeyCode = 0
                System.Windows.Forms.SendKeys.Send(Chr(9))
        End Select
    End Sub
    Private Sub txtTillCoin_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTillCoin.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim Index As Short = txtTillCoin.GetIndex(eventSender)
        ' When KeyAscii is 0 after doKeyPress, the key is marked handled and never reaches the
        ' box.
        Call doKeyPress(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtDrawCoin_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDrawCoin.TextChanged
        Dim Index As Short = txtDrawCoin.GetIndex(eventSender)
        On Error Resume Next
        If txtDrawCoin(Index).Text = "" Then
            lblDrawCoin(Index).Text = VB6.Format(0, "0.00")
        Else
            ' Drawer lines multiply three factors: count × coin Tag × lblDrawNoCoin Tag / 100. For
            ' example, 2 × 20 × 5 / 100 gives "2.00".
            lblDrawCoin(Index).Text = VB6.Format(txtDrawCoin(Index).Text * lblCoinName(Index).Tag * lblDrawNoCoin(Index).Tag / 100, "0.00")
        End If
        Dim i, Total As Decimal
        With lblDrawCoin
            ' All drawer coin lines are summed into lblDrawCoinsTotal before cashCalculate runs.
            For i = .LBound To .UBound
                Total = Total + .Item(i).Text
            Next
        End With
        lblDrawCoinsTotal.Text = VB6.Format(Total, "0.00")
        cashCalculate()
    End Sub
    Private Sub txtDrawCoin_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDrawCoin.Enter
        Dim Index As Short = txtDrawCoin.GetIndex(eventSender)
        Call doGotFocus(txtDrawCoin(Index))
    End Sub
    Private Sub txtDrawCoin_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDrawCoin.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim Index As Short = txtDrawCoin.GetIndex(eventSender)
        Call doKeyPress(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtTillNote_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTillNote.TextChanged
        Dim Index As Short = txtTillNote.GetIndex(eventSender)
        On Error Resume Next
        If txtTillNote(Index).Text = "" Then
            lblTillNote(Index).Text = VB6.Format(0, "0.00")
        Else
            ' This uses the same formula as till coins but with the note denomination Tag, so
            ' count 4 with Tag 1000 gives "40.00".
            lblTillNote(Index).Text = VB6.Format(lblNoteName(Index).Tag * txtTillNote(Index).Text / 100, "0.00")
        End If
        Dim i, Total As Decimal
        With lblTillNote
            For i = .LBound To .UBound
                Total = Total + .Item(i).Text
            Next
        End With
        lblTillNotesTotal.Text = VB6.Format(Total, "0.00")
        cashCalculate()
    End Sub
    Private Sub txtTillNote_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTillNote.Enter
        Dim Index As Short = txtTillNote.GetIndex(eventSender)
        Call doGotFocus(txtTillNote(Index))
    End Sub
    Private Sub txtTillNote_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtTillNote.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim Index As Short = txtTillNote.GetIndex(eventSender)

        ' Up and Down move focus backward or forward through the note fields in the same way as
        ' the till coin boxes.
        Select Case KeyCode
            Case 38
                KeyCode = 0
                System.Windows.Forms.SendKeys.Send("+" & Chr(9))
            Case 40
                KeyCode = 0
                System.Windows.Forms.SendKeys.Send(Chr(9))
        End Select
    End Sub
    Private Sub txtTillNote_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTillNote.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim Index As Short = txtTillNote.GetIndex(eventSender)
        Call doKeyPress(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub txtDrawNote_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDrawNote.TextChanged
        Dim Index As Short = txtDrawNote.GetIndex(eventSender)
        On Error Resume Next
        If txtDrawNote(Index).Text = "" Then
            lblDrawNote(Index).Text = VB6.Format(0, "0.00")
        Else
            ' Drawer note lines use the count × note Tag × lblDrawNoNote Tag / 100 formula, and
            ' any failed conversion leaves the old label value.
            lblDrawNote(Index).Text = VB6.Format(txtDrawNote(Index).Text * lblNoteName(Index).Tag * lblDrawNoNote(Index).Tag / 100, "0.00")
        End If
        Dim i, Total As Decimal
        With lblDrawNote
            For i = .LBound To .UBound
                Total = Total + .Item(i).Text
            Next
        End With
        lblDrawNotesTotal.Text = VB6.Format(Total, "0.00")
        cashCalculate()
    End Sub
    Private Sub txtDrawNote_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDrawNote.Enter
        Dim Index As Short = txtDrawNote.GetIndex(eventSender)
        Call doGotFocus(txtDrawNote(Index))
    End Sub
    Private Sub txtDrawNote_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtDrawNote.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim Index As Short = txtDrawNote.GetIndex(eventSender)
        ' Drawer note keys share the doKeyPress filter used by every count box.
        Call doKeyPress(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
End Class
