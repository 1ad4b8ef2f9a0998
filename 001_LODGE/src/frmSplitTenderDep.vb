' Collects a deposit payment split across cash, cheque, credit and debit, and records it as a row
' in the deposit table. A caller opens the form through depC, depA or depBanq, which first show
' the guest's existing deposit total for that stay, reservation or banquet and then wait in
' ShowDialog. Digits typed into txtAction are read as cents, and amountChange writes them to
' whichever tender label t_SplitTender selects, keeping lblDue as the sum of all four.
' picFinish_Click copies the four amounts into the shared g_Split globals, inserts the row unless
' pyEmptyDeposit is set, and prints a receipt from the new identity.
Option Strict Off
Option Explicit On
Imports ADODB
Friend Class frmSplitTenderDep
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Selects the active tender for amountChange: 1 cash, 2 cheque, 3 credit, 4 debit. Enter moves
    ''' it from 1 to 2 to 3 to 4 and back to 1.
    ''' </summary>
    Dim t_SplitTender As Integer
    ''' <summary>
    ''' rRes, GuestID and rNo are kept from the entry method so picFinish_Click can write them into
    ''' the inserted row.
    ''' </summary>
    Dim rNo, rRes, GuestID, room_resID As Object
    ''' <summary>
    ''' When True, picFinish_Click writes rRes into room_trans_no. When False, it writes rRes into
    ''' room_res_no.
    ''' </summary>
    Dim depMode As Boolean
    ''' <summary>
    ''' When False, the deposit row is still saved, but no receipt is printed.
    ''' </summary>
    Dim PrintReport As Boolean = True

    Public Sub New()
        MyBase.New()
        ' Only the first instance becomes the default. That is either one built by DefInstance, or
        ' one whose type is the program's entry-point type, and the empty Catch ignores any
        ' failure of that reflection check.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmSplitTenderDep
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Returns one shared form instance and builds a new one when none exists or the last one was
    ''' disposed. The flag set around New makes the constructor register that instance as the
    ''' default.
    ''' </summary>
    Public Shared Property DefInstance() As frmSplitTenderDep
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmSplitTenderDep()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal value As frmSplitTenderDep)
            m_vb6FormDefInstance = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Opens the dialog for a deposit against a room transaction. The number is used as
    ''' room_trans_no both for the total shown and in the row that finishing inserts.
    ''' </summary>
    Public Sub depC(ByVal roomRes As String, ByVal Guest As String, ByVal RoomNo As String, Optional ByVal IsPrintReport As Boolean = True)
        PrintReport = IsPrintReport
        rRes = roomRes
        GuestID = Guest
        rNo = RoomNo
        depMode = True
        check_RS1()
        ' CInt and CShort throw on a non-numeric value, CShort also on a guest id above 32767,
        ' before the dialog opens.
        rs1.Open("select IsNull(SUM(deposit),0) as Tdeposit from deposit where room_trans_no = " & CInt(roomRes) & " and guest_id = " & CShort(Guest) & " and room_no = '" & Replace(RoomNo, "'", "''") & "'", Cnn)
        If rs1.RecordCount > 0 Then
            lblChange.Text = FormatNumber(rs1.Fields("Tdeposit").Value, 2)
            ' ShowDialog blocks until the form is closed or disposed, so this method returns only
            ' after the deposit is finished or abandoned.
            ShowDialog()
        Else
            lblChange.Text = "0.00"
            ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Same as depC, but the number is matched and stored as room_res_no.
    ''' </summary>
    Public Sub depA(ByVal roomRes As String, ByVal Guest As String, ByVal RoomNo As String, Optional ByVal IsPrintReport As Boolean = True)
        PrintReport = IsPrintReport
        rRes = roomRes
        GuestID = Guest
        rNo = RoomNo
        ' Marks a reservation deposit, so finishing fills room_res_no.
        depMode = False
        check_RS1()
        rs1.Open("select IsNull(SUM(deposit),0) as Tdeposit from deposit where room_res_no = " & CInt(roomRes) & " and guest_id = " & CShort(Guest) & " and room_no = '" & Replace(RoomNo, "'", "''") & "'", Cnn)
        If rs1.RecordCount > 0 Then
            lblChange.Text = FormatNumber(rs1.Fields("Tdeposit").Value, 2)
            ShowDialog()
        Else
            lblChange.Text = "0.00"
            ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Shows a zero prior total with frmMain as owner. It sets none of rRes, GuestID, rNo, depMode
    ''' or PrintReport, so those keep their current values.
    ''' </summary>
    Public Sub depEmpty()
        lblChange.Text = "0.00"
        Me.ShowDialog(frmMain)
    End Sub
    ''' <summary>
    ''' Sets pyEmptyDeposit for as long as the dialog is open, so finishing only fills the g_Split
    ''' globals and inserts nothing. PrintReport is not changed here.
    ''' </summary>
    Public Sub depBanq(ByVal BanqRes As String, ByVal Guest As String, ByVal BanqNo As String)
        rRes = BanqRes
        GuestID = Guest
        rNo = BanqNo
        pyEmptyDeposit = True
        check_RS1()
        rs1.Open("select IsNull(SUM(deposit),0) as Tdeposit from deposit where banquet_res_no = " & CInt(BanqRes) & " and guest_id = " & CShort(Guest) & " and room_no = '" & Replace(BanqNo, "'", "''") & "'", Cnn)
        If rs1.RecordCount > 0 Then
            lblChange.Text = FormatNumber(rs1.Fields("Tdeposit").Value, 2)
            ShowDialog()
        Else
            lblChange.Text = "0.00"
            ShowDialog()
        End If
        ' The caller writes the banquet deposit itself; later deposits are written here again.
        pyEmptyDeposit = False
    End Sub

    Private Sub cmdDeposit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeposit.Click
        ' The deposit button runs the same finish path as picFinish.
        picFinish_Click(picFinish, New System.EventArgs())
    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        ' Closes without saving anything. The g_Split globals keep the zeros set on Load.
        Me.Dispose()
    End Sub

    Private Sub frmSplitTenderDep_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Clears the shared split globals so a caller that reads them after a cancel sees zeros.
        ' Entry then starts on cash, with cash highlighted.
        g_SplitCash = 0
        g_SplitDebit = 0
        g_SplitCheque = 0
        g_SplitCredit = 0
        lblCash.BackColor = Color.White
        t_SplitTender = 1
    End Sub

    ''' <summary>
    ''' Sets t_SplitTender to the tender just before cash (4) and lets picDigitEnter_Click advance
    ''' it. The selection, highlight and reload of txtAction therefore all follow the Enter path.
    ''' Each label click does the same with its own predecessor.
    ''' </summary>
    Private Sub lblCash_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblCash.Click
        lblCash.BackColor = lblDue.BackColor
        lblCheque.BackColor = lblDue.BackColor
        lblCredit.BackColor = lblDue.BackColor
        lblDebit.BackColor = lblDue.BackColor
        t_SplitTender = 4
        picDigitEnter_Click()
    End Sub

    Private Sub lblCheque_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblCheque.Click
        lblCash.BackColor = lblDue.BackColor
        lblCheque.BackColor = lblDue.BackColor
        lblCredit.BackColor = lblDue.BackColor
        lblDebit.BackColor = lblDue.BackColor
        t_SplitTender = 1
        picDigitEnter_Click()
    End Sub

    Private Sub lblCredit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblCredit.Click
        lblCash.BackColor = lblDue.BackColor
        lblCheque.BackColor = lblDue.BackColor
        lblCredit.BackColor = lblDue.BackColor
        lblDebit.BackColor = lblDue.BackColor
        t_SplitTender = 2
        picDigitEnter_Click()
    End Sub

    Private Sub lblDebit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblDebit.Click
        lblCash.BackColor = lblDue.BackColor
        lblCheque.BackColor = lblDue.BackColor
        lblCredit.BackColor = lblDue.BackColor
        lblDebit.BackColor = lblDue.BackColor
        t_SplitTender = 3
        picDigitEnter_Click()
    End Sub

    ''' <summary>
    ''' Keeps keyboard focus in txtAction while this form is the active window, so typed digits
    ''' reach it after a label click. On Error Resume Next ignores any failure in the check.
    ''' </summary>
    Private Sub tmrForceFocus_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrForceFocus.Tick
        On Error Resume Next
        If (System.Windows.Forms.Form.ActiveForm Is Nothing) Then Exit Sub
        If LCase(System.Windows.Forms.Form.ActiveForm.Name) = "frmsplittenderdep" Then txtAction.Focus()
    End Sub

    ''' <summary>
    ''' Moves to the next tender. Each branch raises t_SplitTender before writing txtAction, so the
    ''' TextChanged raised by that write updates the new tender's label, not the old one. The label
    ''' amount is written back as cents: 12.50 becomes 1250, which amountChange divides back to
    ''' 12.50.
    ''' </summary>
    Private Sub picDigitEnter_Click()
        'Cash
        If t_SplitTender = 1 Then
            t_SplitTender = t_SplitTender + 1
            lblCash.BackColor = lblDue.BackColor
            lblCheque.BackColor = Color.White
            If CDbl(lblCheque.text) <> 0 Then
                txtAction.text = CDbl(lblCheque.Text) * 100
            Else
                txtAction.Text = ""
            End If
            txtAction.SelectionStart = 0
            txtAction.SelectionLength = 999
            ' The last SelectionStart of 999 moves the caret past the final digit.
            txtAction.SelectionStart = 999
            ' Called directly because setting Text to its current value raises no TextChanged.
            ' This way the label and lblDue refresh on every move.
            txtAction_TextChanged(txtAction, New System.EventArgs())
            'Cheque
        ElseIf t_SplitTender = 2 Then

            lblCheque.BackColor = lblDue.BackColor
            lblCredit.BackColor = Color.White
            t_SplitTender = t_SplitTender + 1
            If CDbl(lblCredit.text) <> 0 Then
                txtAction.text = CDbl(lblCredit.Text) * 100
            Else
                txtAction.Text = ""
            End If
            txtAction.SelectionStart = 0
            txtAction.SelectionLength = 999
            txtAction.SelectionStart = 999
            txtAction_TextChanged(txtAction, New System.EventArgs())
            'Credit
        ElseIf t_SplitTender = 3 Then

            lblCredit.BackColor = lblDue.BackColor
            lblDebit.BackColor = Color.White
            t_SplitTender = t_SplitTender + 1
            If CDbl(lblDebit.Text) <> 0 Then
                txtAction.Text = CDbl(lblDebit.Text) * 100
            Else
                txtAction.Text = ""
            End If
            txtAction.SelectionStart = 0
            txtAction.SelectionLength = 999
            txtAction.SelectionStart = 999
            txtAction_TextChanged(txtAction, New System.EventArgs())
            'Debit
        ElseIf t_SplitTender = 4 Then
            lblDebit.BackColor = lblDue.BackColor
            lblCash.BackColor = Color.White
            t_SplitTender = 1
            If CDbl(lblCash.Text) <> 0 Then
                txtAction.Text = CDbl(lblCash.Text) * 100
            Else
                txtAction.Text = ""
            End If
            txtAction.SelectionStart = 0
            txtAction.SelectionLength = 999
            txtAction.SelectionStart = 999
            txtAction_TextChanged(txtAction, New System.EventArgs())
        End If

    End Sub

    ''' <summary>
    ''' Clears the entry and zeroes only the active tender's label. Clearing txtAction also reruns
    ''' amountChange through TextChanged.
    ''' </summary>
    Private Sub picDigitEscape_Click()
        If t_SplitTender = 1 Then
            txtAction.Text = ""
            lblCash.Text = "0.00"
        ElseIf t_SplitTender = 2 Then
            txtAction.Text = ""
            lblCheque.Text = "0.00"
        ElseIf t_SplitTender = 3 Then
            txtAction.Text = ""
            lblCredit.Text = "0.00"
        ElseIf t_SplitTender = 4 Then
            txtAction.Text = ""
            lblDebit.Text = "0.00"
        End If
    End Sub

    Private Sub picDigitEscape_MouseDown(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)

    End Sub

    Private Sub picDigitEscape_MouseUp(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)

    End Sub

    Private Sub picExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picExit.Click
        Me.Close()
    End Sub

    Private Sub picDigit_Click(ByRef Index As Short)

    End Sub

    Private Sub picDigit_MouseDown(ByRef Index As Short, ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)

    End Sub

    Private Sub picDigit_MouseUp(ByRef Index As Short, ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)

    End Sub

    Private Sub picDigitDel_Click()

    End Sub

    ''' <summary>
    ''' A nonzero total asks for confirmation and then saves. A zero total only asks whether to
    ''' leave without a deposit.
    ''' </summary>
    Private Sub picFinish_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picFinish.Click
        Dim TransNo As Short
        Dim subtotal As Decimal
        ' The four Double values parsed from the labels are summed into a Decimal. CDbl reads the
        ' group separators that FormatNumber adds, such as 1,250.00.
        subtotal = CDbl(lblCash.Text) + CDbl(lblCheque.Text) + CDbl(lblCredit.Text) + CDbl(lblDebit.Text)
        If Val(subtotal) <> 0 Then
            If MsgBox("Are you sure you wish to process Deposit transaction?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Deposit Transaction!") = MsgBoxResult.No Then Exit Sub
            g_SplitCash = CDbl(lblCash.Text)
            g_SplitDebit = CDbl(lblDebit.Text)
            g_SplitCheque = CDbl(lblCheque.Text)
            g_SplitCredit = CDbl(lblCredit.Text)
            ' With pyEmptyDeposit set, as depBanq does, no row is inserted and no receipt is
            ' printed. The caller reads the g_Split globals instead.
            If pyEmptyDeposit = True Then
            Else
                ' The value from GetDecID is stored as deposit_DeclarationID.
                TransNo = GetDecID()
                If depMode Then
                    ' depMode decides which column holds rRes, and the other number is written as
                    ' 0. The split goes into cash, card (credit), cheque and cdebit, and deposit
                    ' holds the total.
                    Cnn.Execute("insert into deposit (room_res_no,room_trans_no,guest_id,room_no,date_reserved,deposit,cash,card,cheque,cdebit,deposit_DeclarationID,deposit_PersonID,room_trans_id,room_res_id, NightAuditID)" &
                        " values (" & "0" &
                        ", " & rRes & ", '" &
                        GuestID & "', '" & Replace(rNo, "'", "''") & "', '" & Today & "', '" & Val(subtotal) & "', " & g_SplitCash & ", " & g_SplitCredit & ", " & g_SplitCheque & ", " & g_SplitDebit & ", " & TransNo & ", " & UserID & ", " & 0 & ", 0, " & GetNewNightAuditID() & ")")
                Else
                    Cnn.Execute("insert into deposit (room_res_no,room_trans_no,guest_id,room_no,date_reserved,deposit,cash,card,cheque,cdebit,deposit_DeclarationID,deposit_PersonID,room_trans_id,room_res_id, NightAuditID)" &
                        " values (" & rRes & ", 0, '" & GuestID & "', '" & Replace(rNo, "'", "''") & "', '" & Today & "', '" & Val(subtotal) & "', " & g_SplitCash & ", " & g_SplitCredit & ", " & g_SplitCheque & ", " & g_SplitDebit & ", " & TransNo & ", " & UserID & ", " & 0 & ", 0, " & GetNewNightAuditID() & ")")
                End If
                check_RStemp()
                ' The receipt uses the identity of the row just inserted above on this connection.
                rstemp.Open("SELECT @@IDENTITY AS id", Cnn)
                If PrintReport Then
                    frmDLL.printDeposit(rstemp.Fields("id").Value)
                End If
            End If
            ' Disposing after the save ends the ShowDialog that the entry method is waiting on.
            Me.Dispose()
        Else
            If MsgBox("You have not enter any Deposit Amount. Are you sure you want to exit ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Deposit Transaction!") = MsgBoxResult.Yes Then Me.Dispose()
        End If

    End Sub

    Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxMSComctlLib.IToolbarEvents_ButtonClickEvent)
        ' The Cancel key closes the form. The Deposit key runs the same finish path.
        Select Case eventArgs.Button.Key
            Case "Cancel"
                Me.Close()
            Case "Deposit"
                picFinish_Click(picFinish, New System.EventArgs())
        End Select
    End Sub
    Private Sub txtAction_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAction.TextChanged
        AmountChange()
    End Sub
    ''' <summary>
    ''' Reads txtAction as cents into the active tender's label and resets lblDue to the total of
    ''' the four labels. For example, with t_SplitTender 3 and text 1999, lblCredit becomes 19.99.
    ''' Except for cheque, an emptied box is reset to "0", which raises TextChanged and re-enters
    ''' this method once with that value. The cheque branch leaves the box blank and treats it as 0.
    ''' </summary>
    Public Sub amountChange()
        If t_SplitTender = 2 Then
        ElseIf txtAction.Text = "" Then
            txtAction.text = "0"
        End If
        If t_SplitTender = 1 Then
            lblCash.Text = FormatNumber(Val(txtAction.text) / 100, 2)
        ElseIf t_SplitTender = 2 Then
            lblCheque.Text = FormatNumber(Val(IIf(txtAction.Text = "", 0, txtAction.Text)) / 100, 2)
        ElseIf t_SplitTender = 3 Then
            lblCredit.Text = FormatNumber(Val(txtAction.text) / 100, 2)
        ElseIf t_SplitTender = 4 Then
            lblDebit.Text = FormatNumber(Val(txtAction.text) / 100, 2)
        End If
        Dim SubT As Decimal
        SubT = CDbl(lblCash.Text) + CDbl(lblCheque.Text) + CDbl(lblCredit.Text) + CDbl(lblDebit.Text)
        ' lblDue shows the sum entered across the tenders, and 0.00 when nothing has been entered.
        If Val(SubT) <> 0 Then
            lblDue.Text = FormatNumber(Val(SubT), 2)
        Else
            lblDue.Text = FormatNumber(0, 2)
        End If
    End Sub

    Public Sub AmountTender(ByRef RTNo As String)
    End Sub

    Private Sub txtAction_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtAction.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData carries the Shift, Control and Alt flags above the low 16 bits. Dividing by
        ' &H10000 leaves 0 only when no modifier is held.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Delete with no modifier clears the active tender.
        If KeyCode = System.Windows.Forms.Keys.Delete And Shift = 0 Then
            picDigitEscape_Click()
        End If
    End Sub

    Private Sub txtAction_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtAction.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Enter moves to the next tender, the same as picDigitEnter_Click.
        If KeyAscii = 13 Then
            picDigitEnter_Click()
        End If
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
        ' Backspace always drops the last character, whatever the caret position. Handled stops
        ' the box from also deleting a character itself.
        If eventArgs.KeyChar = ChrW(System.Windows.Forms.Keys.Back) Then
            If txtAction.text.Length > 0 Then
                txtAction.text = txtAction.text.Remove(txtAction.text.Length - 1, 1)
            End If
            eventArgs.Handled = True
        End If

    End Sub
End Class
