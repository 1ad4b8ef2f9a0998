' Handles input on the reservation edit form. Two month calendars set the reservation date
' (datelbl) and the checkout date (txtEndDate), and each calendar handler reads the other date to
' recompute lblNights. Two option buttons switch between entering a new guest and choosing an
' existing one, and key-press handlers restrict what each text box accepts. Choosing an existing
' guest loads rows through fillg. rsFILTER opens a search query on the shared recordset rs and
' then calls fillf, which copies whatever rs holds into l.
Option Strict Off
Option Explicit On

Partial Class EditReservation_NEW
    Inherits System.Windows.Forms.Form

    Private Sub MonthView1_DateClick(ByVal eventSender As System.Object, ByVal eventArgs As AxMSComCtl2.DMonthViewEvents_DateClickEvent) Handles MonthView1.DateClick
        ' Any error, such as CDate on an empty checkout box, jumps to EH, whose Resume Next
        ' continues with the statement after the one that failed.
        On Error GoTo EH
        ' Dates before today, or after a checkout date already set, are rejected. Today itself is
        ' accepted and enables the Reserve button.
        If MonthView1.Value < Today() Then
            MsgBox("Date reserved must be higher than date today...", MsgBoxStyle.Information)
            cmdOut.Enabled = False '//Disable Reserve CmdButton
        ElseIf txtEndDate.Text <> "" AndAlso MonthView1.Value > CDate(txtEndDate.Text) Then
            MsgBox("Date reserved must not be later than checkout date...", MsgBoxStyle.Information)
            cmdOut.Enabled = False '//Disable Reserve CmdButton
        Else
            datelbl.Text = MonthView1.Value
            cmdOut.Enabled = True '//Enable Reserve CmdButton
            MonthView1.Visible = False
            ' Nights are the whole-day difference from datelbl to txtEndDate, and a same-day stay
            ' counts as one: the 3rd to the 5th gives 2, and the 5th to the 5th gives 1. If
            ' txtEndDate is still empty, CDate fails, the handler skips this statement and
            ' lblNights keeps its old text.
            lblNights.Text = IIf(DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)) = 0, 1, DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)))
        End If
        Exit Sub
EH:
        Resume Next
    End Sub

    Private Sub MonthView2_DateClick(ByVal eventSender As System.Object, ByVal eventArgs As AxMSComCtl2.DMonthViewEvents_DateClickEvent) Handles MonthView2.DateClick
        On Error GoTo EH
        ' Only a checkout earlier than the reservation date is rejected; the same day passes and
        ' yields one night below.
        If MonthView2.Value < CDate(datelbl.Text) Then
            MsgBox("Checkout date must be higher than reserved date...", MsgBoxStyle.Information)
            ' Clearing txtEndDate means a later reservation-date click skips its checkout
            ' comparison until a new checkout is picked.
            txtEndDate.Text = "" '//Clear EndDate TextBox
        Else
            txtEndDate.Text = MonthView2.Value
            MonthView2.Visible = False
            lblNights.Text = IIf(DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)) = 0, 1, DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)))
        End If
        Exit Sub
EH:
        Resume Next
    End Sub

    Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged
        ' CheckedChanged also fires on the button being unchecked, so both option handlers act
        ' only when their own button became checked; Checked is read late-bound through
        ' eventSender.
        If eventSender.Checked Then
            ' Guest is set to "new" here and to "old" in Option2, recording which path the user
            ' chose last.
            Guest = "new"
            Frame3.Visible = False '////REMOVE THE OLD GUEST LISTVIEW
            Frame1.Visible = True '///LODGER INFORMATION
            Option1.Checked = True
            Command4.Visible = False
            Clear_Text() '//Clear All TextBoxs
            Call Unlock_Text()
        End If
    End Sub


    Private Sub Option2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option2.CheckedChanged
        If eventSender.Checked Then
            Guest = "old"
            Frame3.Visible = True
            Option2.Checked = True
            ' The existing-guest list is reloaded from the database every time this option is
            ' selected.
            fillg()
        End If
    End Sub

    Private Sub TabStrip1_Click()

    End Sub


    Private Sub txtAddress_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub


    Private Sub txtCellNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtCellNo.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' KeyAscii <= 8 admits Backspace and every control character below it, so a key such as
        ' Ctrl+C (3) also passes. Rejected keys are marked Handled so the text box never receives
        ' them.
        If (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii <= 8 Then '//Allow only 0-9 and Backspace keys
        Else
            KeyAscii = 0
        End If

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub



    Private Sub txtDep_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDep.Enter
        If txtDep.Text <> "" Then
            ' GotFocusNumeric runs only when the box already holds text, so an empty deposit box
            ' is left untouched on entry.
            Call GotFocusNumeric(txtDep)
        End If
    End Sub

    Private Sub txtDep_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtDep.Leave
        If txtDep.Text <> "" Then
            ' MyLostFocus receives the box and the value 2 only for non-empty text; an empty box
            ' stays empty when focus leaves.
            Call MyLostFocus(txtDep, 2)
        End If
    End Sub

    Private Sub txtFaxNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtFaxNo.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii <= 8 Then '//Allow only 0-9 and Backspace keys
        Else
            KeyAscii = 0
        End If

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtNRate_GotFocus()
        Dim NRate As Object
        If NRate.Text <> "" Then
            Call GotFocusNumeric(NRate)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the handlers that take event arguments, this one receives KeyAscii by reference, so a
    ''' key is rejected by setting it to 0 for the caller to read back.
    ''' </summary>
    Private Sub txtNRate_KeyPress(ByRef KeyAscii As Short)
        If (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii <= 8 Then
            '//Allow only 0-9 and Backspace keys
        Else
            KeyAscii = 0
        End If
    End Sub

    Private Sub txtNRate_LostFocus()
        Dim NRate As Object
        If NRate.Text <> "" Then
            Call MyLostFocus(NRate, 2)
        End If
    End Sub

    Private Sub txtsearch_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
    End Sub

    Private Sub txtLN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtLN.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' The test is the reverse of the numeric boxes: any key that is not a digit is allowed,
        ' and the digits 0-9 are swallowed, so digits never reach the name box.
        If Not (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii <= 8 Then
        Else
            KeyAscii = 0
        End If

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtFN_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtFN.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If Not (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii <= 8 Then
        Else
            KeyAscii = 0
        End If

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtMI_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtMI.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Same digit-blocking rule as txtLN and txtFN.
        If Not (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii <= 8 Then
        Else
            KeyAscii = 0
        End If

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtSex_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim KeyAscii As Object

        If cmbSex.Visible = True Then
            cmbSex.Visible = False
            txtAge.Focus()
        Else
            cmbSex.Visible = True
            If Not (KeyAscii >= Keys.D0 And KeyAscii <= Keys.D9) Or KeyAscii <= Keys.Back Then
                cmbSex.Focus()
            Else
                KeyAscii = 0
            End If
        End If
    End Sub

    Private Sub txtAge_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAge.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii <= 8 Then '//Allow only 0-9 and Backspace keys
        Else
            KeyAscii = 0
        End If

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtNationality_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        On Error Resume Next
        Dim KeyAscii As Object
        cmbSex.Visible = False
        If cmbNational.Visible = True Then
            cmbNational.Visible = False
        Else
            cmbNational.Visible = True
            If Not (KeyAscii >= Keys.D0 And KeyAscii <= Keys.D9) Or KeyAscii <= Keys.Back Then
                cmbNational.Focus()
            Else
                KeyAscii = 0
            End If
        End If
    End Sub

    Private Sub txtNationality_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        On Error Resume Next
        ' Nationality uses the same rule as the name boxes: digits are refused and everything else
        ' passes.
        If Not (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii <= 8 Then
        Else
            KeyAscii = 0
        End If

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtTelNo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTelNo.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii <= 8 Then '//Allow only 0-9 and Backspace keys
        Else
            KeyAscii = 0
        End If

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub txtDeposit_KeyPress(ByRef KeyAscii As Short)
        If (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii <= 8 Then
            '//Allow only 0-9 and Backspace keys
        Else
            KeyAscii = 0
        End If
    End Sub

    ''' <summary>
    ''' Loads at most 50 guest rows into l. The query has no ORDER BY, so the rows come in whatever
    ''' order the database returns them. Field 0 becomes each item's text and fields 1 to 9 fill
    ''' lst(1) to lst(9), with database nulls shown as empty strings. Any failure is shown to the
    ''' user and written to the log.
    ''' </summary>
    Sub fillg()
        Dim a As Short

        Try
            ' check_RS is called before every rs.Open in this file, since fillg and rsFILTER both
            ' reuse the shared rs.
            Call check_RS()
            rs.Open("select TOP 50 * from guest", Cnn)
            ' Clearing first makes each load replace the list rather than append to it.
            l.ListItems.Clear()
            While Not rs.EOF
                lst = l.ListItems.Add(, , rs.Fields(0))

                ' Fields 1 to 9 are read by index, so the guest table needs at least ten columns,
                ' or rs.Fields(a) fails and the Catch reports the error.
                For a = 1 To 9
                    'add each element
                    lst(a) = IIf(IsDBNull(rs.Fields(a).Value), "", rs.Fields(a).Value)
                Next a
                rs.MoveNext()
            End While
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in EditReservation_NEW->fillg() !.. " & vbCrLf & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Fills l from rs without opening it, so the caller must open rs first, as rsFILTER does. It
    ''' reads from the recordset's current position to EOF and has no error handling of its own, so
    ''' its errors surface in the caller.
    ''' </summary>
    Sub fillf()
        Dim a As Short

        l.ListItems.Clear()
        While Not rs.EOF
            lst = l.ListItems.Add(, , rs.Fields(0))

            For a = 1 To 9
                'add each element
                lst(a) = IIf(IsDBNull(rs.Fields(a).Value), "", rs.Fields(a).Value)
            Next a
            rs.MoveNext()
        End While
    End Sub

    Sub rsFILTER()
        Dim s As String
        Dim sql As String

        Try
            ' Whitespace-only input counts as empty and runs no query.
            If Trim(txtsearch.Text) = "" Then
                MsgBox("Please type something to search!..")
            Else
                txtsearch.Text = Trim(txtsearch.Text)
                ' Each single quote is doubled, so O'Neil becomes O''Neil and stays inside the
                ' quoted LIKE literals.
                Dim find As String = Replace(txtsearch.Text, "'", "''")

                s = ""
                ' Numeric search text also matches the id, phone, age and fax columns. For "123"
                ' the clause starts with those five patterns, and " OR " then joins the text
                ' columns. For "Smith", s stays empty and only the text columns are searched.
                If IsNumeric(txtsearch.Text) Then
                    s = " guest_id like '%" & find & "%' OR tel_no like '%" & find & "%' OR age like '%" & find & "%' OR cell_no like '%" & find & "%' OR fax_no like '%" & find & "%' "
                End If

                ' When no numeric part was added, a single space is appended instead of OR, so the
                ' WHERE clause never begins with a dangling OR.
                s = s + (IIf(s.Trim <> "", " OR ", " "))
                s = s & (" last_name like '%" & find & "%' OR first_name like '%" & find & "%' OR mi like '%" & find & "%' OR address like '%" & find & "%' OR sex like '%" & find & "%' OR nationality like '%" & find & "%' OR company like '%" & find & "%' OR email like '%" & find & "%' OR tax_no like '%" & find & "%' ")


                Call check_RS()
                ' Unlike fillg, the search has no row limit and is sorted by guest_id.
                sql = "Select * from Guest Where " & s & " Order By guest_id"
                rs.Open(sql, Cnn)
                Call fillf()
            End If
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in Reservation_NEW->rsFilter() !.. " & vbCrLf & ex.Message)
        End Try


    End Sub


End Class
