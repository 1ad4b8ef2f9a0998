' Lists banquet and room reservations and lets the desk confirm, delete, take deposits on, or
' check out a banquet reservation. The Load handler picks one of two layouts from the shared
' bBanquetOut flag. The list routines refill the shared recordset rs and load it into lv (banquet)
' or ll (room). A click on lv stores the chosen number in strBRN, which the confirm/delete and
' deposit buttons then act on, while the mode string strConfirm, set by the view buttons, decides
' whether Command11 confirms or deletes. Checkout and deposits read tender totals from the shared
' g_Split* globals that the split-tender dialogs fill, and every database write goes through
' CreateSqlCommand.
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmConfirmation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Backing field for DefInstance; the constructor and the property getter are the only places
    ''' that set it here.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmConfirmation
    ''' <summary>
    ''' True only while the DefInstance getter is constructing, so the constructor knows the new
    ''' form is to become the default instance.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' Written to the status column on confirm; Load sets it to "Confirmed" in both layouts.
    ''' </summary>
    Dim ReservationStatus As String
    Dim Status As String
    Dim strRoomNo As String
    ''' <summary>
    ''' Mode code for the confirm buttons: "CC" confirms and "DD" deletes a banquet reservation, "C"
    ''' and "D" do the same for a room reservation in ll_Dblclick, and "X" or "XX" is a neutral view
    ''' mode.
    ''' </summary>
    Dim strConfirm As String
    Dim strTransDate As String
    Dim StrGuestID As String
    Dim strLOS As String
    Dim strCharges As String
    ''' <summary>
    ''' Banquet reservation number picked in lv; "" means nothing is selected, and the deposit,
    ''' confirm and delete actions check for this.
    ''' </summary>
    Dim strBRN As String


    ''' <summary>
    ''' Room transaction number that ll_Dblclick probes for; it is then shared by the deposit,
    ''' room_transaction and archive rows written there.
    ''' </summary>
    Public T As Short
    Dim lenght_of_stay As Short
    Dim period_of_stay As Short
    Dim amount_payable As Decimal
    Dim total_payable As Decimal

    Public c As Short
    Public o As Short
    Dim ar As Short
    Dim tp As Short
    Dim Change As Short

    Public dept As String 'added for swipe charging
    Dim datenow As String
    Dim TransType As String
    Dim nad As String
    Public strRATE As String
    Dim bolInv As Boolean

    Public splitCO As Boolean
    Public xg_SplitCash As Decimal
    Public xg_SplitDebit As Decimal
    Public xg_SplitCheque As Decimal
    Public xg_SplitCredit As Decimal
    Public xg_SplitChange As Decimal
    Public xg_SplitAccount As Decimal
    Public ig_SplitCash As Decimal
    Public ig_SplitDebit As Decimal
    Public ig_SplitCheque As Decimal
    Public ig_SplitCredit As Decimal
    Public ig_SplitChange As Decimal
    Public ig_SplitAccount As Decimal

    ''' <summary>
    ''' Mirrors VB6 default-form behaviour: a form becomes the default instance only when none
    ''' exists yet and it is either being built by DefInstance or is the type holding the entry
    ''' point.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' Any exception while reading the entry point is swallowed, and the form is then
                ' simply not registered as the default.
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

    ''' <summary>
    ''' Returns the shared form and builds a new one when there is none or the old one has been
    ''' disposed, so the new form starts with fresh field values. Assigning Nothing forces the next
    ''' read to build a new form.
    ''' </summary>
    Public Shared Property DefInstance() As frmConfirmation
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmConfirmation()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmConfirmation)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' Checks out the banquet reservation selected in lv. It builds the receipt number, collects
    ''' payment through the split-tender dialog, then writes archive and payment rows and marks the
    ''' reservation paid, all in one transaction, before printing the invoice.
    ''' </summary>
    Private Sub cmdOut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOut.Click
        '12Aug2022
        If lv.SelectedItem Is Nothing Then Exit Sub
        ' The totals are shared globals filled by the tender dialog; zeroing them first keeps
        ' amounts from an earlier tender out of the coverage check below.
        g_SplitCash = 0
        g_SplitDebit = 0
        g_SplitCheque = 0
        g_SplitCredit = 0
        g_SplitChange = 0
        g_SplitAccount = 0
        pyAccountSplit = False
        splitCO = False

        TransType = "Banquet Reservation"
        datenow = VB6.Format(Today, "mmdd")
        Call check_RS()
        ' Looks up the transaction code for "Banquet Reservation". When a row matches, MoveLast
        ' then MoveNext puts the cursor past the end so the loop stops; when no row matches,
        ' Label12 keeps its earlier text.
        rs.Open("select * from transaction_type", Cnn)
        Do While Not rs.EOF
            If TransType = rs.Fields("Description").Value Then
                Label12.Text = rs.Fields("trans_code").Value
                rs.MoveLast()
                rs.MoveNext()
            Else
                rs.MoveNext()
            End If
        Loop

        CheckoutDate.Text = Today
        dept = "Banquet"
        nad = "checkout"
        ' Receipt number is month-day, then reservation number, then transaction code. For
        ' example, "0815" & "42" & "7" gives "0815427".
        lblORNo.Text = datenow & lv.SelectedItem.Text & Label12.Text
        If MsgBox("Are you sure, you want to Checkout this Customer? If you want to Preview first please click on Preview.", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
            ' The dialog is modal, and this code relies on it leaving the tendered amounts in
            ' g_SplitCash through g_SplitAccount.
            frmSplitTenderBanq.ShowDialog(frmMain)

            ' The account split counts toward coverage here, and change does not. For example, a
            ' total of 500 with 300 cash and 150 card sums to 450, so the method returns without
            ' writing anything.
            If (g_SplitCash + g_SplitDebit + g_SplitCheque + g_SplitCredit + g_SplitAccount) < CDec(TotalPayable.Text) Then Exit Sub
            Dim ID As Short

            ' The value returned by GetDecID is stored as the declaration ID on both the archive
            ' and payment rows.
            ID = GetDecID()

            ' nad is set to "checkout" a few lines above, so this branch runs whenever the user
            ' has confirmed and paid enough.
            If nad = "checkout" Then
                Cnn.BeginTrans()
                Try

                ' Values bind to the ? marks by position. Cash goes to cash, credit to card,
                ' cheque to cheque and debit to cdebit; the account split has no column.
                CreateSqlCommand("INSERT INTO archive (room_trans_no, guest_id, room_no, checkin_date, checkout_date, total, cash, card, cheque, cdebit, archive_DeclarationID, archive_PersonID, banquet_res_no) VALUES (0, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", GuestNo.Text, RoomNo.Text, CheckinDate.Text, CStr(Today), CDec(Label8.Text), g_SplitCash, g_SplitCredit, g_SplitCheque, g_SplitDebit, ID, UserID, CInt(lv.SelectedItem.Text)).Execute()
                check_RStemp()
                rstemp.Open("select * from payment", Cnn)
                CreateSqlCommand("INSERT INTO payment (OR_no, trans_code, trans_no, date_paid, total, cash, card, cheque, cdebit, payment_DeclarationID, payment_PersonID) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", CDbl(lblORNo.Text), Label12.Text, lv.SelectedItem.Text, CStr(Today), Label8.Text, g_SplitCash, g_SplitCredit, g_SplitCheque, g_SplitDebit, ID, UserID).Execute()

                ' Marked paid only after the archive and payment rows are written. The statements
                ' share one transaction, so no row stays if a later one throws.
                CreateSqlCommand("update banquet_reservation set paid = 1 where banquet_res_no = ?", CInt(lv.SelectedItem.Text)).Execute()
                    Cnn.CommitTrans()
                Catch
                    Cnn.RollbackTrans()
                    ' Rethrowing after the rollback means no invoice is printed and the form stays
                    ' open when any statement fails.
                    Throw
                End Try
                ' True marks the report as the final invoice; Preview passes False for the same
                ' reservation.
                bolInv = True
                GenerateReport(CInt(lv.SelectedItem.Text), bolInv)
                Me.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows the same report as checkout without writing anything, so the bill can be checked
    ''' before paying.
    ''' </summary>
    Private Sub cmdPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPreview.Click

        If lv.SelectedItem Is Nothing Then Exit Sub
        GenerateReport(lv.SelectedItem.Text, False)

    End Sub
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Records a deposit against the banquet reservation in strBRN, using the split-tender deposit
    ''' dialog to collect the amounts.
    ''' </summary>
    Private Sub cmdDeposit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeposit.Click
        If strBRN = "" Then
        Else
            Call check_RS()
            ' CInt(strBRN) throws on text that is not a number before any SQL runs.
            rs.Open("SELECT banquet_reservation.banquet_res_no, banquet_reservation.guest_id, banquet_res_details.banquet_no FROM banquet_reservation INNER JOIN banquet_res_details ON banquet_reservation.banquet_res_no = banquet_res_details.banquet_res_no WHERE (((banquet_reservation.banquet_res_no)=" & CInt(strBRN) & "));", Cnn)
            ' A null guest_id is passed as 0, both here and in the insert below.
            frmSplitTenderDep.depBanq(rs.Fields("banquet_res_no").Value, IIf(IsDBNull(rs.Fields("guest_id").Value), 0, rs.Fields("guest_id").Value), rs.Fields("banquet_no").Value)
            Dim ID As Short
            ID = GetDecID()
            ' Only cash, debit, cheque and credit make up the deposit; the account and change
            ' splits are left out.
            txtDep.Text = g_SplitCash + g_SplitDebit + g_SplitCheque + g_SplitCredit

            ' The text is compared numerically by late-bound conversion, so a row is written only
            ' when the summed deposit is above zero.
            If txtDep.Text > 0 Then
                ' The room-related columns are filled with 0, and room_no takes the banquet number
                ' for a banquet deposit.
                CreateSqlCommand("insert into deposit (room_res_no,room_trans_no,guest_id,room_no,date_reserved,deposit,cash,card,cheque,cdebit,deposit_DeclarationID,deposit_PersonID,room_trans_id,room_res_id,banquet_res_no) values (0, 0, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, 0, 0, ?)", CStr(IIf(IsDBNull(rs.Fields("guest_id").Value), 0, rs.Fields("guest_id").Value)), CStr(rs.Fields("banquet_no").Value), CStr(Today), CDec(txtDep.Text), g_SplitCash, g_SplitCredit, g_SplitCheque, g_SplitDebit, ID, UserID, rs.Fields("banquet_res_no").Value).Execute()
                MsgBox("Deposit updated for Banquet Reservation No. " & rs.Fields("banquet_res_no").Value)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Switches to banquet confirm mode: it clears the selection, loads lv through
    ''' fillBanquetCONDATE, enables Command11 as CONFIRM, and colours the list blue.
    ''' </summary>
    Private Sub Command10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command10.Click
        Text1.Text = ""
        strBRN = ""
        Command11.Text = "CONFIRM"
        Command11.Enabled = True
        strConfirm = "CC"

        fillBanquetCONDATE()
        lv.ForeColor = System.Drawing.Color.Blue

    End Sub

    ''' <summary>
    ''' Acts on strBRN according to strConfirm. Any runtime error, such as a failed conversion or
    ''' SQL failure, jumps to l0 and ends the method silently.
    ''' </summary>
    Private Sub Command11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command11.Click

        On Error GoTo l0

        ' The neutral mode "X", which Load sets, also allows confirming, so a reservation can be
        ' confirmed right after the form opens without pressing the confirm-date button.
        If strConfirm = "CC" Or strConfirm = "X" Then
            If strBRN <> "" Then

                CreateSqlCommand("update banquet_reservation set status = ? where banquet_res_no = ?", ReservationStatus, CInt(strBRN)).Execute()
                MsgBox("Banquet Reservation No " & strBRN & " has been confirmed", MsgBoxStyle.Information)
                fillBanquetSHOWALL()
                ' After a confirm, the mode drops to "XX", so the next click shows the Else
                ' message until a mode button is pressed again.
                strConfirm = "XX"
                lv.ForeColor = System.Drawing.Color.Black

            End If

        ElseIf strConfirm = "DD" Then

            If strBRN <> "" Then
                ' The button is disabled before the question is asked, so it stays disabled even
                ' when the user answers No, until Command9 or Command10 re-enables it.
                Command11.Enabled = False
                If MsgBox("Are you sure do you want to delete Reservation No. " & strBRN, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

                    ' The reservation row is removed first, then its detail rows, as two separate
                    ' statements.
                    CreateSqlCommand("delete from banquet_reservation where banquet_res_no = ?", CInt(strBRN)).Execute()
                    CreateSqlCommand("delete from banquet_res_details where banquet_res_no = ?", CInt(strBRN)).Execute()
                    rs.Requery(1)
                    MsgBox("Expired Banquet Reservation No " & strBRN & " has been deleted", MsgBoxStyle.Information)
                    Text1.Text = ""
                    strBRN = ""
                    fillBanquetSHOWALL()
                    strConfirm = "XX"
                    lv.ForeColor = System.Drawing.Color.Black
                    fillBanquetDetails()

                End If

            End If

        Else
            ' Reached in the neutral "XX" mode, or in any other mode that is not "X", "CC" or
            ' "DD".
            MsgBox("Reservation is not in Confirmation Date, Press the button View Confirmation Date to show the list...", MsgBoxStyle.Information)
            Text1.Text = ""
            strBRN = ""
            Exit Sub
        End If

l0:

    End Sub
    ''' <summary>
    ''' Opens the deposit form for the room reservation selected in ll, passing its number and the
    ''' first two sub-item columns. Errors are swallowed by the jump to l0.
    ''' </summary>
    Private Sub Command12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command12.Click

        On Error GoTo l0

        If ll.SelectedItem Is Nothing OrElse ll.SelectedItem.Text = "" Then
            MsgBox("Please select Reservation to enter Deposit...", MsgBoxStyle.Information)
            Exit Sub
        Else
            frmDep.depA(ll.SelectedItem.Text, ll.SelectedItem.ListSubItems(1), ll.SelectedItem.ListSubItems(2))
            frmDep.ShowDialog()
        End If

l0:

    End Sub
    ''' <summary>
    ''' Returns the room list to neutral mode "X" and reloads all room reservations; this method has
    ''' no Handles clause.
    ''' </summary>
    Private Sub Command2_Click()
        Dim ll As Object
        strConfirm = "X"
        Call check_RS1()
        rs1.Open("select * from room_reservation", Cnn)

        fillShowAll()
        ll.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
    End Sub
    ''' <summary>
    ''' Toggles the room list between confirmed and not-confirmed rows; the caption both records the
    ''' current view and selects which filter runs next.
    ''' </summary>
    Private Sub Command3_Click()
        Dim Command3 As Object
        Dim ll As Object
        strConfirm = "X"
        If Command3.Caption = "View Confirmed" Then
            Command3.Caption = "View Not Confirmed"
            Call check_RS()
            rs.Open("select * from room_reservation", Cnn)
            fill()
            ll.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
        ElseIf Command3.Caption = "View Not Confirmed" Then
            Command3.Caption = "View Confirmed"
            Call check_RS()
            rs.Open("select * from room_reservation", Cnn)
            filll()
            ll.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
        End If

    End Sub
    ''' <summary>
    ''' Puts the room list in confirm mode "C", which ll_Dblclick acts on, showing only unconfirmed
    ''' reservations dated today.
    ''' </summary>
    Private Sub Command5_Click()
        Dim ll As Object
        strConfirm = "C"
        fillCon()
        ll.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Blue)
    End Sub
    Private Sub Command6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command6.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Toggles the banquet list between the two fillBanquetRes views and sets the neutral "XX" mode
    ''' with Command11 disabled, so no confirm or delete happens from these views.
    ''' </summary>
    Private Sub Command7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command7.Click
        Text1.Text = ""
        strBRN = ""
        Command11.Enabled = False
        strConfirm = "XX"
        If Command7.Text = "View Confirmed" Then
            Command7.Text = "View Not Confirmed"
            Call check_RS()
            rs.Open("select * from Banquet_reservation", Cnn)
            fillBanquetResCON()
            lv.ForeColor = System.Drawing.Color.Black
        ElseIf Command7.Text = "View Not Confirmed" Then
            Command7.Text = "View Confirmed"
            Call check_RS()
            rs.Open("select * from banquet_reservation", Cnn)
            fillBanquetRes()
            lv.ForeColor = System.Drawing.Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Shows every banquet reservation in number order and drops to the neutral "XX" mode.
    ''' </summary>
    Private Sub Command8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command8.Click
        Text1.Text = ""
        strBRN = ""
        strConfirm = "XX"
        Call check_RS()
        rs.Open("select * from banquet_reservation order by banquet_res_no asc", Cnn)
        fillBanquetSHOWALL()
        lv.ForeColor = System.Drawing.Color.Black

    End Sub

    ''' <summary>
    ''' Switches to banquet delete mode "DD": it lists rows through fillBanquetXFIRE, shows
    ''' Command11 as DELETE, and colours the list red.
    ''' </summary>
    Private Sub Command9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command9.Click
        Text1.Text = ""
        strBRN = ""
        Command11.Text = "DELETE"
        Command11.Enabled = True
        strConfirm = "DD"
        fillBanquetXFIRE()
        lv.ForeColor = System.Drawing.Color.Red

    End Sub

    ''' <summary>
    ''' Confirms or deletes the selected room reservation, depending on whether strConfirm is "C" or
    ''' "D". Confirming copies the reservation into a new room transaction with its own number and
    ''' links its deposits to that number.
    ''' </summary>
    Private Sub ll_Dblclick()
        Dim ll As Object

        On Error GoTo l0

        If strConfirm = "C" Then

            T = 1
            Call check_RS()
            rs.Open("select * from room_reservation order by room_res_no asc", Cnn)

            Do While Not rs.EOF
                ' This tests the selected item's status column, not the current row, so an already
                ' confirmed selection stops the method on the first pass.
                If ll.SelectedItem.ListSubItems(6) = "Confirmed" Then
                    MsgBox("This reservation is already confirmed!", MsgBoxStyle.Information)
                    Exit Sub
                ElseIf ll.SelectedItem.Text = rs.Fields("room_res_no").Value Then
                    strRoomNo = rs.Fields("room_no").Value
                    strTransDate = rs.Fields("date_reserved").Value
                    StrGuestID = rs.Fields("guest_id").Value
                    strLOS = rs.Fields("lenght_of_stay").Value
                    rs.MoveLast()
                    rs.MoveNext()
                Else
                    rs.MoveNext()
                End If
            Loop
            CreateSqlCommand("update room_reservation set status = ? where room_res_no = ?", ReservationStatus, CShort(ll.SelectedItem.Text)).Execute()

            Call check_RStemp()
            rstemp.Open("select * from archive", Cnn)

            ' Finds the first unused room_trans_no. If the archive is empty, T stays 1. Otherwise
            ' each pass adds 1 and probes for that number; for example, with archive numbers 1, 2
            ' and 3 it tests 2, 3 and 4 and stops at T = 4.
            Do While rstemp.RecordCount > 0
                Call check_RStemp()
                T = T + 1
                rstemp.Open("select * from archive" & " where room_trans_no = " & T, Cnn)
            Loop

            ' Status is "OCCUPIED" from Load, so the reserved room is marked occupied on confirm.
            If Status = "OCCUPIED" Then
                CreateSqlCommand("update room set status = ? where room_no = ?", Status, strRoomNo).Execute()
            End If
            Call check_RS2()
            Dim T1 As Short
            T1 = 0
            ' Deposits taken while the stay was only a reservation are attached to the new
            ' transaction number.
            CreateSqlCommand("update deposit set room_trans_no = ? where room_res_no = ?", CStr(T), CShort(ll.SelectedItem.Text)).Execute()
            'open room_transaction table
            Call check_RS2()
            rs2.Open("select * from room_transaction", Cnn)

            'insert into table room_transaction
            CreateSqlCommand("insert into room_transaction (room_trans_no,room_trans_date,guest_id,room_no,lenght_of_stay,total_charges,status) values (?, ?, ?, ?, ?, ?, ?)", T, strTransDate, StrGuestID, strRoomNo, strLOS, strCharges, "1").Execute()

            'insert hotel archive
            Call check_RS1()
            rs1.Open("select * from archive", Cnn)

            ' This archive row uses T, so the next confirm's probe skips past this number.
            CreateSqlCommand("INSERT INTO archive (room_trans_no, guest_id, room_no, checkin_date) VALUES (?, ?, ?, ?)", T, StrGuestID, strRoomNo, strTransDate).Execute()

            MsgBox("Room Reservation No " & ll.SelectedItem.Text & " has been confirmed", MsgBoxStyle.Information)

            fillShowAll()
            strConfirm = "X"
            ll.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)

        ElseIf strConfirm = "D" Then

            ' Delete mode removes only the room_reservation row after a Yes answer.
            If MsgBox("Are you sure do you want to delete Reservation No. " & ll.SelectedItem.Text, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                CreateSqlCommand("delete from room_reservation where room_res_no = ?", CShort(ll.SelectedItem.Text)).Execute()
                rs.Requery(1)
                MsgBox("Expired Room Reservation No " & ll.SelectedItem.Text & " has been deleted", MsgBoxStyle.Information)
                fillShowAll()
                strConfirm = "X"
                ll.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
            End If

        Else
            MsgBox("Reservation is not in Confirmation Date, Press the button View Confirmation Date to show the list...", MsgBoxStyle.Information)
            Exit Sub
        End If

l0:
    End Sub

    ''' <summary>
    ''' Loads ll with unconfirmed room reservations whose date field, column 4, equals today.
    ''' Columns are read by position, 0 to 6, with 6 being the status.
    ''' </summary>
    Private Sub fillCon()
        Dim iconx As Short
        Dim ll As Object
        Call check_RS()
        rs.Open("select * from room_reservation order by room_res_no asc", Cnn)
        ll.ListItems.Clear()
        ll.Refresh()

        ' ListItems is indexed from 1 and iconx tracks the item just added, so it advances only
        ' when a row passes the filter.
        iconx = 1

        Do While Not rs.EOF
            If rs.Fields(6).Value = "Not Confirmed" AndAlso rs.Fields(4).Value = Today Then
                ll.Refresh()
                ll.ListItems.Add()
                ll.ListItems(iconx).Text = rs.Fields(0).Value
                ll.ListItems(iconx).SubItems(1) = rs.Fields(1).Value
                ll.ListItems(iconx).SubItems(2) = rs.Fields(2).Value
                ll.ListItems(iconx).SubItems(3) = rs.Fields(3).Value
                ll.ListItems(iconx).SubItems(4) = rs.Fields(4).Value
                ll.ListItems(iconx).SubItems(5) = rs.Fields(5).Value
                ll.ListItems(iconx).SubItems(6) = rs.Fields(6).Value
                iconx = iconx + 1
            End If
            rs.MoveNext()
        Loop

    End Sub
    ''' <summary>
    ''' Puts the room list in delete mode "D" and shows only expired unconfirmed reservations, which
    ''' ll_Dblclick can then delete.
    ''' </summary>
    Private Sub Command4_Click()
        Dim ll As Object
        strConfirm = "D"
        fillXfire()
        ll.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red)

    End Sub
    ''' <summary>
    ''' bBanquetOut selects between the reservation-desk layout, which has the banquet and room
    ''' lists, confirm and deposit controls, and the checkout layout, which has the room tab
    ''' removed, the confirm controls hidden, and Frame1 shown.
    ''' </summary>
    Private Sub frmConfirmation_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        If bBanquetOut = False Then
            ReservationStatus = "Confirmed"
            strConfirm = "X"
            Status = "OCCUPIED"
            strCharges = "0"
            Label2.Text = Today
            strBRN = ""
            Call check_RS()
            rs.Open("select * from banquet_reservation order by banquet_res_no asc", Cnn)

            fillBanquetSHOWALL()
            ' The Room tab lists the room reservations, whose deposit Command12 takes.
            fillShowAll()

            Me.Height = 496
            Frame3.Visible = True
            Command11.Visible = True
            cmdDeposit.Visible = True
            Text1.Visible = True
            txtDep.Visible = True
            Label5.Visible = True
            Label6.Visible = True
            Frame1.Visible = False
        Else
            ReservationStatus = "Confirmed"
            strConfirm = "X"
            Status = "OCCUPIED"
            strCharges = "0"
            Label2.Text = Today
            strBRN = ""
            Call check_RS()
            rs.Open("select * from banquet_reservation order by banquet_res_no asc", Cnn)

            ' In checkout mode, only the list from fillBanquetResCON_OUT is shown, and cmdOut acts
            ' on the item chosen from it.
            fillBanquetResCON_OUT()
            SSTab1.TabPages.Remove(_SSTab1_TabPage1)

            Me.Height = 575
            Frame3.Visible = False
            Command11.Visible = False
            cmdDeposit.Visible = False
            Text1.Visible = False
            txtDep.Visible = False
            Label5.Visible = False
            Label6.Visible = False
            Frame1.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Same layout as fillCon, but it keeps every "Not Confirmed" row, whatever the date.
    ''' </summary>
    Private Sub filll()
        Dim iconx As Short
        Dim ll As Object
        Call check_RS()
        rs.Open("select * from room_reservation order by room_res_no asc", Cnn)
        ll.ListItems.Clear()
        ll.Refresh()

        iconx = 1

        Do While Not rs.EOF
            If rs.Fields(6).Value = "Not Confirmed" Then
                ll.Refresh()
                ll.ListItems.Add()
                ll.ListItems(iconx).Text = rs.Fields(0).Value
                ll.ListItems(iconx).SubItems(1) = rs.Fields(1).Value
                ll.ListItems(iconx).SubItems(2) = rs.Fields(2).Value
                ll.ListItems(iconx).SubItems(3) = rs.Fields(3).Value
                ll.ListItems(iconx).SubItems(4) = rs.Fields(4).Value
                ll.ListItems(iconx).SubItems(5) = rs.Fields(5).Value
                ll.ListItems(iconx).SubItems(6) = rs.Fields(6).Value
                iconx = iconx + 1
            End If
            rs.MoveNext()
        Loop

    End Sub
    ''' <summary>
    ''' Keeps only rows whose status column reads "Confirmed".
    ''' </summary>
    Private Sub fill()
        Dim iconx As Short
        Dim ll As Object
        Call check_RS()
        rs.Open("select * from room_reservation order by room_res_no asc", Cnn)
        ll.ListItems.Clear()
        ll.Refresh()

        iconx = 1

        Do While Not rs.EOF
            If rs.Fields(6).Value = "Confirmed" Then
                ll.Refresh()
                ll.ListItems.Add()
                ll.ListItems(iconx).Text = rs.Fields(0).Value
                ll.ListItems(iconx).SubItems(1) = rs.Fields(1).Value
                ll.ListItems(iconx).SubItems(2) = rs.Fields(2).Value
                ll.ListItems(iconx).SubItems(3) = rs.Fields(3).Value
                ll.ListItems(iconx).SubItems(4) = rs.Fields(4).Value
                ll.ListItems(iconx).SubItems(5) = rs.Fields(5).Value
                ll.ListItems(iconx).SubItems(6) = rs.Fields(6).Value
                iconx = iconx + 1
            End If
            rs.MoveNext()
        Loop

    End Sub
    ''' <summary>
    ''' Expired means still "Not Confirmed" with a reservation date before today; these are the rows
    ''' that delete mode offers.
    ''' </summary>
    Private Sub fillXfire()
        Dim iconx As Short
        Dim ll As Object
        Call check_RS()
        rs.Open("select * from room_reservation order by room_res_no asc", Cnn)
        ll.ListItems.Clear()
        ll.Refresh()

        iconx = 1

        Do While Not rs.EOF
            If rs.Fields(6).Value = "Not Confirmed" AndAlso rs.Fields(4).Value < Today Then
                ll.Refresh()
                ll.ListItems.Add()
                ll.ListItems(iconx).Text = rs.Fields(0).Value
                ll.ListItems(iconx).SubItems(1) = rs.Fields(1).Value
                ll.ListItems(iconx).SubItems(2) = rs.Fields(2).Value
                ll.ListItems(iconx).SubItems(3) = rs.Fields(3).Value
                ll.ListItems(iconx).SubItems(4) = rs.Fields(4).Value
                ll.ListItems(iconx).SubItems(5) = rs.Fields(5).Value
                ll.ListItems(iconx).SubItems(6) = rs.Fields(6).Value
                iconx = iconx + 1
            End If
            rs.MoveNext()
        Loop

    End Sub
    ''' <summary>
    ''' Lists every room reservation; appending "" turns a null field into empty text before it
    ''' reaches the list.
    ''' </summary>
    Private Sub fillShowAll()
        Dim iconx As Short
        Call check_RS()
        rs.Open("select * from room_reservation order by room_res_no asc", Cnn)
        ll.ListItems.Clear()
        ll.Refresh()

        iconx = 1

        Do While Not rs.EOF
            ll.Refresh()
            ll.ListItems.Add()
            ll.ListItems(iconx).Text = rs.Fields(0).Value
            ll.ListItems(iconx).SubItems(1) = rs.Fields(1).Value & ""
            ll.ListItems(iconx).SubItems(2) = rs.Fields(2).Value & ""
            ll.ListItems(iconx).SubItems(3) = rs.Fields(3).Value & ""
            ll.ListItems(iconx).SubItems(4) = rs.Fields(4).Value & ""
            ll.ListItems(iconx).SubItems(5) = rs.Fields(5).Value & ""
            ll.ListItems(iconx).SubItems(6) = rs.Fields(6).Value & ""
            iconx = iconx + 1
            rs.MoveNext()
        Loop

    End Sub
    ''' <summary>
    ''' Loads the chosen banquet reservation into strBRN, Text1, CheckinDate and GuestNo, which
    ''' checkout and deposit read later, and then reloads its detail rows.
    ''' </summary>
    Private Sub lv_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lv.ClickEvent

        On Error GoTo l0

        Call check_RS()
        rs.Open("select * from banquet_reservation order by banquet_res_no asc", Cnn)
        Do While Not rs.EOF
            ' The scan compares the item text with each reservation number and stops just past the
            ' first match.
            If lv.SelectedItem.Text = rs.Fields("banquet_res_no").Value Then
                strBRN = rs.Fields("banquet_res_no").Value
                Text1.Text = rs.Fields("banquet_res_no").Value
                CheckinDate.Text = rs.Fields("date_reserved").Value
                ' A null guest is shown as 0, which the checkout archive insert then sends as the
                ' guest ID.
                GuestNo.Text = IIf(IsDBNull(rs.Fields("guest_id").Value), 0, rs.Fields("guest_id").Value)
                rs.MoveLast()
                rs.MoveNext()
            Else
                rs.MoveNext()
            End If
        Loop

        Call check_RS()
        ' If the scan found no match, strBRN keeps its old value. When that value is "", CInt
        ' throws and On Error skips the details refresh.
        rs.Open(CreateSqlCommand("select * from banquet_res_details where banquet_res_details.banquet_res_no = ?", CInt(strBRN)))

        fillBanquetDetails()

l0:
    End Sub

    ''' <summary>
    ''' Builds an unexecuted text command with one unnamed input parameter per value, in order, so
    ''' each value binds to the matching ? mark by position. Callers either Execute the result or
    ''' pass it to rs.Open.
    ''' </summary>
    Friend Function CreateSqlCommand(ByVal sql As String, ByVal ParamArray values() As Object) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Cnn
        cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        cmd.CommandText = sql
        For Each value As Object In values
            ' The parameter type follows the runtime type of each value: Short becomes adSmallInt,
            ' Integer adInteger, Decimal adCurrency, and Double adDouble. For example, CInt("42")
            ' binds as adInteger 42.
            If TypeOf value Is Short Then
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adSmallInt, ADODB.ParameterDirectionEnum.adParamInput, 0, value))
            ElseIf TypeOf value Is Integer Then
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, value))
            ElseIf TypeOf value Is Decimal Then
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adCurrency, ADODB.ParameterDirectionEnum.adParamInput, 0, value))
            ElseIf TypeOf value Is Double Then
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adDouble, ADODB.ParameterDirectionEnum.adParamInput, 0, value))
            Else
                ' Everything else, including dates and booleans, is sent as text; Nothing and
                ' DBNull become empty text, and the size is kept at 1 or more so empty text still
                ' gets a valid length.
                Dim text As String = If(value Is Nothing OrElse IsDBNull(value), "", CStr(value))
                cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, text.Length), text))
            End If
        Next
        Return cmd
    End Function
End Class
