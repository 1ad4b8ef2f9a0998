' Runs the group reservation form: picking the stay dates, selecting or entering a guest,
' splitting the guest count into sharing and non-sharing, and listing rooms for allocation. A
' calendar pair sets the check-in date (datelbl) and the checkout date (txtEndDate) and recomputes
' the night count. The guest-selection panel is opened by several buttons, and each one first sets
' CallInt. A double-click in the guest list then uses CallInt, or GInv when it is True, to decide
' which fields receive the chosen guest. The form depends on shared query objects and the Cnn
' connection, which are reset through the check_RS helpers before each Open.
Option Strict Off
Option Explicit On
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class frmGroupReservation
    Inherits System.Windows.Forms.Form

    Public Shared Property DefInstance() As frmGroupReservation
        Get
            ' Builds a new form when none exists or the old one was closed and disposed, so
            ' callers always receive a usable instance. m_InitializingDefInstance is raised only
            ' while the constructor runs.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmGroupReservation()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmGroupReservation)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    Private Sub cmd_Next_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_Next.Click
        ' The room list is reloaded before the allocation panel opens. The guest, check-in,
        ' checkout and night values are then copied onto that panel so it repeats what was already
        ' chosen.
        fill()
        lblGuestCodeInv.Text = txtGuestID.Text
        lblGuestInvoiceToName.Text = txtGuestName.Text
        lblGrpCheckInDate.Text = datelbl.Text
        txtGroupCheckOutDate.Text = txtEndDate.Text
        lblGrpNights.Text = lblNights.Text
        framRoomAllocation.Visible = True
    End Sub

    Private Sub cmdback_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdback.Click
        framGuest.Visible = False
        ' Only a selection started from the group reservation panel (CallInt 1) hid that panel, so
        ' only that case shows it again. For CallInt 2 or 3 the guest panel simply closes.
        If CallInt = 1 Then
            framGroupReservation.Visible = True
        End If
    End Sub

    Private Sub cmdBackToMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBackToMain.Click
        framRoomAllocation.Visible = False
    End Sub

    Private Sub cmdBM_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdBM.Click
        Me.Close()
    End Sub

    Private Sub cmdGBack_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGBack.Click
        framGuest.Visible = False
        If CallInt = 1 Then
            framGroupReservation.Visible = True
        End If
    End Sub

    Private Sub cmdOut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOut.Click
        MonthView1.Visible = False
        ' Places the checkout calendar 400 twips below the bottom edge of the button. The value is
        ' converted to twips and back because the offset is given in twips.
        MonthView2.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(cmdOut.Top) + VB6.PixelsToTwipsY(cmdOut.Height) + 400)
        MonthView2.Visible = Not MonthView2.Visible
        ' The checkout calendar opens one day after check-in: a check-in on day N opens it on day
        ' N+1. With no check-in date set it opens on today.
        MonthView2.Value = IIf(datelbl.Text = "", Today, Date.FromOADate(CDate(datelbl.Text).ToOADate + 1))
    End Sub

    Private Sub cmdOutDate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOutDate.Click
        MonthView3.Visible = False
        MonthView4.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(cmdOutDate.Top) + VB6.PixelsToTwipsY(cmdOutDate.Height) + 100)
        MonthView4.Visible = Not MonthView4.Visible
        MonthView4.Value = If(datelbl.Text = "", Today, Date.FromOADate(CDate(datelbl.Text).ToOADate + 1))
    End Sub

    Private Sub cmdRes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRes.Click
        MonthView2.Visible = False
        ' The checkout calendar is hidden first so only one calendar is open at a time. Clicking
        ' the button again toggles this calendar closed.
        MonthView1.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(cmdRes.Top) + VB6.PixelsToTwipsY(cmdRes.Height) + 400)
        MonthView1.Visible = Not MonthView1.Visible
    End Sub

    Private Sub cmdResDate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdResDate.Click
        MonthView4.Visible = False
        MonthView3.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(cmdResDate.Top) + VB6.PixelsToTwipsY(cmdResDate.Height) + 100)
        MonthView3.Visible = Not MonthView3.Visible
    End Sub

    Private Sub cmdSelectGroupGuest_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSelectGroupGuest.Click
        ' Option1 is passed as the sender, so the handler sees Option1's real checked state. When
        ' it is checked, the handler clears the guest fields and hides the search list before the
        ' panel opens for the group guest.
        Option1_CheckedChanged(Option1, New System.EventArgs())
        CallInt = 2
        framGuest.Visible = True
    End Sub

    Private Sub cmdSelectGuest_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSelectGuest.Click
        ' CallInt tells l_DblClick where to write the chosen guest: 1 goes to the main guest
        ' fields, 2 to the group guest fields, and 3 to the invoice fields.
        CallInt = 1
        framGroupReservation.Visible = False
        framGuest.Visible = True
    End Sub

    Private Sub Command3_Click()

    End Sub

    Private Sub Command5_Click()

    End Sub

    Private Sub Command2_Click()

    End Sub

    Private Sub cmdSelectGuestInvoice_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSelectGuestInvoice.Click
        Option1.Checked = True
        CallInt = 3
        framGuest.Visible = True
    End Sub

    Private Sub frmGroupReservation_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        G = 10000
        check_RStemp()
        rstemp.Open("select MAX(guest_id) as gID from guest", Cnn)

        ' A guest table with no rows gives a NULL maximum, which is treated as 0, so the first
        ' code shown is 1. Otherwise the code shown is the highest guest_id plus one.
        G = IIf(IsDBNull(rstemp.Fields("gID").Value), 0, rstemp.Fields("gID").Value) + 1

        lblGuestCodeInv.Text = ""
        lblGC.Text = CStr(G)
        Option1.Checked = True
        datelbl.Text = Today

        ' When nCol is 0 the check-in date stays today. Any other value takes the check-in date
        ' from that column of the main form's grid, which holds an OLE Automation date. It also
        ' enables checkout and starts both calendars on that date.
        If nCol = 0 Then

        Else
            datelbl.Text = Date.FromOADate(frmMain.fill.ColData(nCol))
            cmdOut.Enabled = True
            MonthView2.Value = datelbl.Text
            MonthView1.Value = datelbl.Text
        End If

    End Sub

    Public Sub fill()
        lvroom.ListItems.Clear()
        check_RS()
        ' Runs one extra query per room to fetch the type name from room_type, using the room's
        ' column 1 as typeID. The list shows type column 2 and room columns 2 and 5.
        rs.Open("select * from room order by room_no", Cnn)

        Do While Not rs.EOF
            lst = lvroom.ListItems.Add(, , rs.Fields(0))
            check_RS1()
            rs1.Open("select * from room_type where typeID = " & CLng(rs.Fields(1).Value), Cnn)
            lst.SubItems(1) = rs1.Fields(2).Value
            lst.SubItems(2) = rs.Fields(2).Value
            lst.SubItems(3) = rs.Fields(5).Value
            rs.MoveNext()
        Loop
    End Sub

    Private Sub Clear_Text()
        lblGC.Text = CStr(G)
        txtLN.Text = ""
        txtFN.Text = ""
        txtMI.Text = ""
        txtAddress.Text = ""
        txtAge.Text = ""
        txtSex.Text = ""
        txtNationality.Text = ""
        txtTelNo.Text = ""
        txtCompany.Text = ""
        txtCellNo.Text = ""
        txtFaxNo.Text = ""
        txtEmail.Text = ""
    End Sub

    Private Sub Unlock_Text()
        txtLN.ReadOnly = False
        txtFN.ReadOnly = False
        txtMI.ReadOnly = False
        txtAddress.ReadOnly = False
        txtAge.ReadOnly = False
        txtSex.ReadOnly = False
        txtNationality.ReadOnly = False
        txtTelNo.ReadOnly = False
        txtCompany.ReadOnly = False
        txtCellNo.ReadOnly = False
        txtFaxNo.ReadOnly = False
        txtEmail.ReadOnly = False
    End Sub

    Private Sub Lock_Text()
        txtLN.ReadOnly = True
        txtFN.ReadOnly = True
        txtMI.ReadOnly = True
        txtAddress.ReadOnly = True
        txtAge.ReadOnly = True
        txtSex.ReadOnly = True
        txtNationality.ReadOnly = True
        txtTelNo.ReadOnly = True
        txtCompany.ReadOnly = True
        txtCellNo.ReadOnly = True
        txtFaxNo.ReadOnly = True
        txtEmail.ReadOnly = True
    End Sub

    Private Sub l_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles l.DblClick
        ' Any error jumps to L0 and ends the handler without a message. The guest panel then stays
        ' as it was.
        On Error GoTo L0
        check_RS()
        rs.Open("select * from guest order by guest_id asc", Cnn)
        Do While Not rs.EOF
            ' A True GInv takes precedence over CallInt, and the chosen guest goes to the invoice
            ' fields in that case.
            If l.SelectedItem.Text = rs.Fields("guest_id").Value Then
                If GInv = True Then
                    lblGuestCodeInv.Text = rs.Fields("guest_id").Value
                    lblGuestInvoiceToName.Text = rs.Fields("first_name").Value & " " & rs.Fields("last_name").Value
                Else
                    If CallInt = 1 Then
                        txtGuestID.Text = rs.Fields("guest_id").Value
                        lblGC.Text = rs.Fields("guest_id").Value
                        txtGuestName.Text = rs.Fields("first_name").Value & " " & rs.Fields("last_name").Value
                    ElseIf CallInt = 2 Then
                        txtGrGuestID.Text = rs.Fields("guest_id").Value
                        txtGrpGuestName.Text = rs.Fields("first_name").Value & " " & rs.Fields("last_name").Value
                    ElseIf CallInt = 3 Then
                        lblGuestCodeInv.Text = rs.Fields("guest_id").Value
                        lblGuestInvoiceToName.Text = rs.Fields("first_name").Value & " " & rs.Fields("last_name").Value
                    End If
                End If

                txtLN.Text = rs.Fields("last_name").Value
                txtFN.Text = rs.Fields("first_name").Value
                ' MI, fax_no and email may be NULL, so those are turned into empty strings. The
                ' other columns are assigned as they come.
                txtMI.Text = IIf(IsDBNull(rs.Fields("MI").Value), "", rs.Fields("MI").Value)
                txtAddress.Text = rs.Fields("Address").Value
                txtAge.Text = rs.Fields("Age").Value
                txtSex.Text = rs.Fields("Sex").Value
                txtNationality.Text = rs.Fields("Nationality").Value
                txtTelNo.Text = rs.Fields("tel_no").Value
                txtCompany.Text = rs.Fields("company").Value
                txtCellNo.Text = rs.Fields("cell_no").Value
                txtFaxNo.Text = IIf(IsDBNull(rs.Fields("fax_no").Value), "", rs.Fields("fax_no").Value)
                txtEmail.Text = IIf(IsDBNull(rs.Fields("email").Value), "", rs.Fields("email").Value)
                ' Moving to the last row and then one step further puts the cursor at EOF. This
                ' ends the loop right after the first matching guest_id.
                rs.MoveLast()
                rs.MoveNext()
            Else
                rs.MoveNext()
            End If
        Loop
        ' The detail boxes are locked after a lookup, so the shown record is display only.
        Lock_Text()

        framGroupReservation.Visible = True
        framGuest.Visible = False
        Exit Sub
L0:
    End Sub

    Public Sub fillg()
        Dim x As Short
        check_RS()
        ' Loads at most 50 guest rows. Columns 1 through 9 become subitems, with NULL shown as an
        ' empty string.
        rs.Open("select TOP 50 * from guest", Cnn)
        l.ListItems.Clear()
        Do While Not rs.EOF
            lst = l.ListItems.Add(, , rs.Fields(0))
            For x = 1 To 9
                lst.SubItems(x) = IIf(IsDBNull(rs.Fields(x).Value), "", rs.Fields(x).Value)
            Next
            rs.MoveNext()
        Loop
    End Sub

    Private Sub Label23_Click()

    End Sub

    Private Sub MonthView1_DateClick(ByVal eventSender As System.Object, ByVal eventArgs As AxMSComCtl2.DMonthViewEvents_DateClickEvent) Handles MonthView1.DateClick
        On Error GoTo L0
        ' A date before today is rejected, which clears the check-in date and disables the
        ' checkout button. Today itself is accepted.
        If MonthView1.Value < Today Then
            MsgBox("Date reserved must be higher than date today...", MsgBoxStyle.Information)
            datelbl.Text = ""
            cmdOut.Enabled = False
        Else
            datelbl.Text = MonthView1.Value
            cmdOut.Enabled = True
            MonthView1.Visible = False
            ' The night count is the day difference, with a same-day stay counted as 1. For
            ' example, check-in on day 10 and checkout on day 13 gives 3. If the checkout text is
            ' not a valid date, CDate raises an error, Resume Next skips this line, and the old
            ' count stays.
            lblNights.Text = IIf(DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)) = 0, 1, DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)))
        End If
        Exit Sub
L0:
        Resume Next
    End Sub

    Private Sub MonthView2_DateClick(ByVal eventSender As System.Object, ByVal eventArgs As AxMSComCtl2.DMonthViewEvents_DateClickEvent) Handles MonthView2.DateClick
        On Error GoTo L0
        ' Checkout may equal check-in, which counts as one night. Only an earlier date is refused,
        ' and that clears txtEndDate.
        If MonthView2.Value < CDate(datelbl.Text) Then
            MsgBox("Checkout date must be higher than reserved date...", MsgBoxStyle.Information)
            txtEndDate.Text = ""
        Else
            txtEndDate.Text = MonthView2.Value
            MonthView2.Visible = False
            lblNights.Text = IIf(DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)) = 0, 1, DateDiff(DateInterval.Day, CDate(datelbl.Text), CDate(txtEndDate.Text)))
        End If
        Exit Sub
L0:
        Resume Next
    End Sub

    Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged
        ' eventSender is late bound, which works because Option Strict is Off. Unchecking Option1
        ' changes nothing here.
        If eventSender.Checked Then
            Option1.Checked = True
            Clear_Text()
            framSearchGuest.Visible = False
        End If
    End Sub

    Private Sub Option2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option2.CheckedChanged
        If eventSender.Checked Then
            fillg()
            framSearchGuest.Visible = True
        End If
    End Sub

    Private Sub txtnoOfGuest_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtnoOfGuest.TextChanged
        On Error Resume Next
        ' Sharing is the total minus non-sharing: 10 guests with 4 non-sharing gives 6. A blank or
        ' non-numeric box raises an error that Resume Next skips, leaving the old value in place.
        txtNoofSharing.Text = CDbl(txtnoOfGuest.text) - CDbl(txtNoOfNonSharing.Text)
    End Sub

    Private Sub txtNoOfNonSharing_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNoOfNonSharing.TextChanged
        On Error Resume Next
        ' When non-sharing exceeds the total, it is set back to the total minus the current
        ' sharing count. With 10 guests and 6 sharing, typing 12 resets it to 4. Each write fires
        ' the other box's handler, and the pair settles once both values agree.
        If Val(txtNoOfNonSharing.Text) <= Val(txtnoOfGuest.text) Then
            txtNoofSharing.Text = CDbl(txtnoOfGuest.text) - CDbl(txtNoOfNonSharing.Text)
        Else
            txtNoOfNonSharing.Text = CDbl(txtnoOfGuest.text) - CDbl(txtNoofSharing.Text)
        End If
    End Sub

    Private Sub txtNoofSharing_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtNoofSharing.TextChanged
        On Error Resume Next
        ' This mirrors the non-sharing handler. A sharing count up to the total fixes non-sharing
        ' as the remainder, and a larger count is reset to the total minus non-sharing.
        If Val(txtNoofSharing.Text) <= Val(txtnoOfGuest.text) Then
            txtNoOfNonSharing.Text = CDbl(txtnoOfGuest.text) - CDbl(txtNoofSharing.Text)
        Else
            txtNoofSharing.Text = CDbl(txtnoOfGuest.text) - CDbl(txtNoOfNonSharing.Text)
        End If
    End Sub

    Private Sub uNoOfSharing_DownClick()

    End Sub

    Private Sub uNoOfSharing_UpClick()

    End Sub

    Private Sub upNonSharing_UpClick()

    End Sub
End Class
