' Handles the banquet reservation form's selection lists and buttons. Each lookup combo box, when
' changed, finds the chosen description in its database table and copies the matching key into a
' label, and ValidData checks those labels before a reservation is accepted. Buttons that open
' maintenance dialogs reload their combo box after the modal dialog closes, so new entries show at
' once. The handlers share the recordsets rs and rs1 on the connection Cnn, calling check_RS or
' check_RS1 before each reopen, and most lookups do nothing while showOnly is set. Picking a meal
' type refills the meal list, and picking a meal sets its price and clears quantity and amount.
Partial Friend Class frmBanquetRes
	Inherits System.Windows.Forms.Form

    Public Shared Property DefInstance() As frmBanquetRes
        Get
            ' The shared instance is created on first access, and again if the previous one was
            ' disposed, so callers can keep using DefInstance after the form is closed.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' The flag is raised only while the constructor runs and is lowered right after,
                ' so code that runs during construction can tell that the default instance is
                ' being built.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmBanquetRes()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmBanquetRes)
            ' Assigning Nothing makes the next Get build a fresh form.
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' Checks the required fields in a fixed order and stops at the first empty one, which gets
    ''' focus and has its message shown. The result is True only when every check passes.
    ''' </summary>
    Private Function ValidData() As Boolean
        check_RS2()
        rs2.Open("select * from banquet_reservation", Cnn)
        ' tag1 starts False and is set True only after the last check, so any GoTo find jump
        ' returns False.
        Dim msg As String, tag1 As Boolean

        If txtDateReserved.Text = "" Then
            txtDateReserved.Focus()
            msg = "Please Enter Date Reserved..."
            GoTo find
        End If
        If txtClient.Text = "" Then
            txtClient.Focus()
            msg = "Please Enter Client Name..."
            GoTo find
        End If
        If txtAddress.Text = "" Then
            txtAddress.Focus()
            msg = "Please Enter Client's Address..."
            GoTo find
        End If
        If txtContactNo.Text = "" Then
            txtContactNo.Focus()
            msg = "Please Enter Contact Number..."
            GoTo find
        End If
        If Combo1.Text = "" Then
            Combo1.Focus()
            msg = "Please Enter Time Start..."
            GoTo find
        End If
        If Combo2.Text = "" Then
            Combo2.Focus()
            msg = "Please Enter Time End..."
            GoTo find
        End If
        If txtTimeServed.Text = "" Then
            txtTimeServed.Focus()
            msg = "Please Enter Time Served..."
            GoTo find
        End If
        ' The number labels are filled only by the combo handlers below, so an empty label means
        ' no selection matched a table row, even if the combo box shows some text.
        If lblFno.Text = "" Then
            cboFunc.Focus()
            msg = "Please Enter Function..."
            GoTo find
        End If
        If lblSetupNo.Text = "" Then
            cboSetup.Focus()
            msg = "Please Enter Setup..."
            GoTo find
        End If
        If txtBackdrop.Text = "" Then
            txtBackdrop.Focus()
            msg = "Please Enter Backrop..."
            GoTo find
        End If
        If lblBanquetNo.Text = "" Then
            cboLoc.Focus()
            msg = "Please Enter Location..."
            GoTo find
        End If
        If lblEngNo.Text = "" Then
            cboEng.Focus()
            msg = "Please Enter Engineering..."
            GoTo find
        End If
        If lblMealNo.Text = "" Then
            cboMealDes.Focus()
            msg = "Please Enter Meal Description..."
            GoTo find
        End If
        If txtQuantity.Text = "" Then
            txtQuantity.Focus()
            msg = "Please Enter Meal Quantity..."
            GoTo find
        End If
        If txtQuantity.Text = "" Then
            txtQuantity.Focus()
            msg = "Please Enter Meal Quantity..."
            GoTo find
        End If
        If txtConfirmDate.Text = "" Then
            txtConfirmDate.Focus()
            msg = "Please Enter Confirmation Date..."
            GoTo find
        End If
        ' Reached only when no check jumped to find, so the message box below is skipped and the
        ' function returns True.
        tag1 = True
find:
        If Not tag1 Then
            MsgBox(msg)
        End If
        ValidData = tag1

    End Function

    ''' <summary>
    ''' Scans the engineering table for the row whose Description equals the chosen text and puts
    ''' its eng_no into lblEngNo. If nothing matches, the label keeps its old value.
    ''' </summary>
    Private Sub cboEng_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboEng.SelectedIndexChanged
        ' While showOnly is set, the labels keep the values already loaded and no lookup runs.
        If showOnly Then Exit Sub
        check_RS()
        rs.Open("select * from engineering order by eng_no asc", Cnn)
        While Not rs.EOF
            If cboEng.Text = rs("Description").Value Then
                lblEngNo.Text = rs.Fields("eng_no").Value
                ' MoveLast followed by MoveNext moves the cursor past the last row, so EOF becomes
                ' true and the loop ends after the first match.
                rs.MoveLast()
                rs.MoveNext()
            Else
                rs.MoveNext()
            End If
        End While
    End Sub

    Private Sub cboFunc_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboFunc.SelectedIndexChanged
        If showOnly Then Exit Sub
        check_RS()
        rs.Open("select * from [function] order by function_no asc", Cnn)
        While Not rs.EOF
            If cboFunc.Text = rs("Description").Value Then
                lblFno.Text = rs.Fields("function_no").Value
                rs.MoveLast()
                rs.MoveNext()
            Else
                rs.MoveNext()
            End If
        End While
    End Sub

    Private Sub cboLoc_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboLoc.SelectedIndexChanged
        If showOnly Then Exit Sub
        check_RS()
        rs.Open("select * from banquet order by banquet_no asc", Cnn)
        While Not rs.EOF
            ' The text compared here is built in the same form that cmdLoc_Click uses to fill the
            ' list: field 1, then field 2 in brackets, with no space. A value "A" with "B" becomes
            ' "A(B)".
            If cboLoc.Text = rs.Fields(1).Value + "(" + rs.Fields(2).Value + ")" Then
                lblBanquetNo.Text = rs.Fields("banquet_no").Value
                ' The pax value of the matching room goes into lblCap together with its key.
                lblCap.Text = rs.Fields("pax").Value
                rs.MoveLast()
                rs.MoveNext()
            Else
                rs.MoveNext()
            End If
        End While
    End Sub

    ''' <summary>
    ''' Sets the meal key and price (formatted to two decimals) from the matching row of the meal
    ''' table.
    ''' </summary>
    Private Sub cboMealDes_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboMealDes.SelectedIndexChanged
        If showOnly Then Exit Sub
        check_RS()
        rs.Open("select * from meal", Cnn)
        While Not rs.EOF
            If cboMealDes.Text = rs("Description").Value Then
                lblMealNo.Text = rs.Fields("meal_no").Value
                lblMealPrice.Text = FormatNumber(rs.Fields("price").Value, 2)
                rs.MoveLast()
                rs.MoveNext()
            Else
                rs.MoveNext()
            End If
        End While
        ' Quantity and amount are cleared, and quantity gets focus, so no amount from the previous
        ' meal stays next to the new price.
        txtQuantity.Text = ""
        lblAmount.Text = ""
        txtQuantity.Focus()
    End Sub
    ''' <summary>
    ''' This lookup has no showOnly guard, so it runs even in show-only mode. It stores the matching
    ''' mealtype_no in lblMTNo before any list is rebuilt.
    ''' </summary>
    Private Sub cboMealType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboMealType.SelectedIndexChanged
        check_RS()
        rs.Open("select * from meal_type order by mealtype_no asc", Cnn)
        While Not rs.EOF
            If cboMealType.Text = rs("Description").Value Then
                lblMTNo.Text = rs.Fields("mealtype_no").Value
                rs.MoveLast()
                rs.MoveNext()
            Else
                rs.MoveNext()
            End If
        End While
        ' Only the exact texts "Buffet" and "Plate-In" rebuild the meal list. Any other text
        ' leaves cboMealDes as it was.
        cboMealDes.Focus()
        If cboMealType.Text = "Buffet" Then
            cboMealDes.Items.Clear()
            check_RS1()
            ' Val turns an empty or non-numeric label into 0, so the query still runs when no meal
            ' type matched.
            rs1.Open("Select * from meal where meal.mealtype_no = " & Val(lblMTNo.Text), Cnn)
            While Not rs1.EOF
                ' The meal list shows field 2 of each meal row.
                cboMealDes.Items.Add(rs1.Fields(2).Value)
                rs1.MoveNext()
            End While
            ' Price, quantity and amount are cleared because the meal that set them may no longer
            ' be in the list.
            lblMealPrice.Text = ""
            txtQuantity.Text = ""
            lblAmount.Text = ""
        ElseIf cboMealType.Text = "Plate-In" Then
            cboMealDes.Items.Clear()
            check_RS1()
            rs1.Open("Select * from meal where meal.mealtype_no = " & Val(lblMTNo.Text), Cnn)
            While Not rs1.EOF
                cboMealDes.Items.Add(rs1.Fields(2).Value)
                rs1.MoveNext()
            End While
            lblMealPrice.Text = ""
            txtQuantity.Text = ""
            lblAmount.Text = ""
        End If
    End Sub


    Private Sub cboSetup_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSetup.SelectedIndexChanged
        If showOnly Then Exit Sub
        check_RS()
        rs.Open("select * from Setup order by setup_no asc", Cnn)
        While Not rs.EOF
            If cboSetup.Text = rs("Description").Value Then
                lblSetupNo.Text = rs.Fields("setup_no").Value
                rs.MoveLast()
                rs.MoveNext()
            Else
                rs.MoveNext()
            End If
        End While
    End Sub

    ''' <summary>
    ''' Computes the deposit from the four split-tender globals once frmSplitTenderDep.depEmpty
    ''' returns. pyEmptyDeposit is True only for the length of that call.
    ''' </summary>
    Private Sub cmdDeposit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDeposit.Click
        Dim tag As Decimal
        pyEmptyDeposit = True

        frmSplitTenderDep.depEmpty()
        tag = g_SplitCash + g_SplitDebit + g_SplitCheque + g_SplitCredit
        ' A total of zero or below is shown as "0.00". A positive total, such as 1500 cash plus
        ' 250.5 by card, is shown as 1,750.50.
        If tag > 0 Then
            txtDep.Text = FormatNumber(tag, 2)
        Else
            txtDep.Text = "0.00"
        End If
        pyEmptyDeposit = False
    End Sub

    Private Sub cmdEng_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEng.Click
        ' Tab 2 of frmOthers is opened for engineering. After the modal dialog closes, the list is
        ' rebuilt from field 1 of the engineering table, so changes made in the dialog appear.
        frmOthers.SSTab1.SelectedIndex = 2
        frmOthers.ShowDialog()
        cboEng.Items.Clear()
        check_RS1()
        rs1.Open("select * from engineering order by eng_no asc", Cnn)
        While Not rs1.EOF
            cboEng.Items.Add(rs1.Fields(1).Value)
            rs1.MoveNext()
        End While
    End Sub

    Private Sub cmdFunc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFunc.Click
        ' Tab 0 is selected before the modal dialog opens.
        frmOthers.SSTab1.SelectedIndex = 0
        frmOthers.ShowDialog()
        ' The list is cleared before reloading, so rows already shown are not added twice.
        cboFunc.Items.Clear()
        check_RS1()
        rs1.Open("select * from [function] order by function_no asc", Cnn)
        While Not rs1.EOF
            cboFunc.Items.Add(rs1.Fields(1).Value)
            rs1.MoveNext()
        End While
    End Sub


    Private Sub cmdGuest_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGuest.Click
        Dim guestNo2 As Integer, nm As String, add As String, ContactNo As String

        ' The existing frmGuestData instance is disposed first, so getGuest works on a new form.
        frmGuestData.Dispose()
        Call frmGuestData.getGuest(guestNo2, nm, add, ContactNo)
        ' An empty name means no guest was returned, and the client fields are left untouched.
        If nm = "" Then Exit Sub
        ' The guest number is kept in the client box's Tag, apart from the name that is shown.
        txtClient.Tag = guestNo2
        txtClient.Text = nm
        txtAddress.Text = add
        txtContactNo.Text = ContactNo

    End Sub

    Private Sub cmdLoc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLoc.Click

        ' Room items are built as field 1 plus field 2 in brackets, in the same form that
        ' cboLoc_SelectedIndexChanged matches against.
        frmFuncRoom.ShowDialog()
        cboLoc.Items.Clear()
        check_RS1()
        rs1.Open("select * from banquet order by banquet_no asc", Cnn)
        While Not rs1.EOF
            cboLoc.Items.Add(rs1.Fields(1).Value + "(" + rs1.Fields(2).Value + ")")
            rs1.MoveNext()
        End While
    End Sub

    Private Sub cmdMealDes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMealDes.Click

        frmMeal.ShowDialog()
        ' The meal list stays empty until a meal type is chosen again, because
        ' cboMealType_SelectedIndexChanged is the handler that refills it.
        cboMealDes.Items.Clear()

    End Sub

    Private Sub cmdSetup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSetup.Click

        ' Tab 1 of frmOthers is used for setups. Unlike the other reloads, this list is sorted by
        ' description, not by key.
        frmOthers.SSTab1.SelectedIndex = 1
        frmOthers.ShowDialog()
        cboSetup.Items.Clear()
        check_RS1()
        rs1.Open("select * from setup order by description asc", Cnn)
        While Not rs1.EOF
            cboSetup.Items.Add(rs1.Fields(1).Value)
            rs1.MoveNext()
        End While

    End Sub

    ''' <summary>
    ''' Runs when Combo1 loses focus, not when its selection changes. CDate fails if txtDateReserved
    ''' does not hold a date.
    ''' </summary>
    Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.Leave
        Dim mydate2, mytime2 As Object
        mydate2 = CDate(txtDateReserved.Text) & " " & Combo1.Text

        ' Each hour and its half hour map to the same hour number, on a 24-hour scale. For
        ' example, "1:30 PM" gives 13.
        If Combo1.Text = "1:00 AM" Or Combo1.Text = "1:30 AM" Then mytime2 = 1
        If Combo1.Text = "2:00 AM" Or Combo1.Text = "2:30 AM" Then mytime2 = 2
        If Combo1.Text = "3:00 AM" Or Combo1.Text = "3:30 AM" Then mytime2 = 3
        If Combo1.Text = "4:00 AM" Or Combo1.Text = "4:30 AM" Then mytime2 = 4
        If Combo1.Text = "5:00 AM" Or Combo1.Text = "5:30 AM" Then mytime2 = 5
        If Combo1.Text = "6:00 AM" Or Combo1.Text = "6:30 AM" Then mytime2 = 6
        If Combo1.Text = "7:00 AM" Or Combo1.Text = "7:30 AM" Then mytime2 = 7
        If Combo1.Text = "8:00 AM" Or Combo1.Text = "8:30 AM" Then mytime2 = 8
        If Combo1.Text = "9:00 AM" Or Combo1.Text = "9:30 AM" Then mytime2 = 9
        If Combo1.Text = "10:00 AM" Or Combo1.Text = "10:30 AM" Then mytime2 = 10
        If Combo1.Text = "11:00 AM" Or Combo1.Text = "11:30 AM" Then mytime2 = 11
        If Combo1.Text = "12:00 PM" Or Combo1.Text = "12:30 PM" Then mytime2 = 12
        If Combo1.Text = "1:00 PM" Or Combo1.Text = "1:30 PM" Then mytime2 = 13
        If Combo1.Text = "2:00 PM" Or Combo1.Text = "2:30 PM" Then mytime2 = 14
        If Combo1.Text = "3:00 PM" Or Combo1.Text = "3:30 PM" Then mytime2 = 15
        If Combo1.Text = "4:00 PM" Or Combo1.Text = "4:30 PM" Then mytime2 = 16
        If Combo1.Text = "5:00 PM" Or Combo1.Text = "5:30 PM" Then mytime2 = 17
        If Combo1.Text = "6:00 PM" Or Combo1.Text = "6:30 PM" Then mytime2 = 18
        If Combo1.Text = "7:00 PM" Or Combo1.Text = "7:30 PM" Then mytime2 = 19
        If Combo1.Text = "8:00 PM" Or Combo1.Text = "8:30 PM" Then mytime2 = 20
        If Combo1.Text = "9:00 PM" Or Combo1.Text = "9:30 PM" Then mytime2 = 21
        If Combo1.Text = "10:00 PM" Or Combo1.Text = "10:30 PM" Then mytime2 = 22
        If Combo1.Text = "11:00 PM" Or Combo1.Text = "11:30 PM" Then mytime2 = 23
        ' Midnight maps to 24, not 0, so it sorts after 11 PM. Text that matches no entry leaves
        ' mytime2 as Nothing, and Label15 then shows an empty string.
        If Combo1.Text = "12:00 AM" Or Combo1.Text = "12:30 AM" Then mytime2 = 24
        ' TimeStart is the reserved date joined with the chosen time. For example, a reserved date
        ' with "1:30 PM" gives that day at 13:30.
        TimeStart = CDate(mydate2)
        Me.Label15.Text = CStr(mytime2)
    End Sub

    ''' <summary>
    ''' Builds the same date-and-time string as the Leave handler. TimeStart ends as that combined
    ''' value, and Label15 shows it as text instead of an hour number.
    ''' </summary>
    Private Sub Combo1_Click_OLD()
        Dim mydate2 As Object
        mydate2 = CDate(txtDateReserved.Text) & " " & Combo1.Text

        If Combo1.Text = "1:00 AM" Then
        ElseIf Combo1.Text = "2:00 AM" Then
            TimeStart = DateTime.FromOADate(2)
        ElseIf Combo1.Text = "3:00 AM" Then
            TimeStart = DateTime.FromOADate(3)
        ElseIf Combo1.Text = "4:00 AM" Then
            TimeStart = DateTime.FromOADate(4)
        ElseIf Combo1.Text = "5:00 AM" Then
            TimeStart = DateTime.FromOADate(5)
        ElseIf Combo1.Text = "6:00 AM" Then
            TimeStart = DateTime.FromOADate(6)
        ElseIf Combo1.Text = "7:00 AM" Then
            TimeStart = DateTime.FromOADate(7)
        ElseIf Combo1.Text = "8:00 AM" Then
            TimeStart = DateTime.FromOADate(8)
        ElseIf Combo1.Text = "9:00 AM" Then
            TimeStart = DateTime.FromOADate(9)
        ElseIf Combo1.Text = "10:00 AM" Then
            TimeStart = DateTime.FromOADate(10)
        ElseIf Combo1.Text = "11:00 AM" Then
            TimeStart = DateTime.FromOADate(11)
        ElseIf Combo1.Text = "12:00 PM" Then
            TimeStart = DateTime.FromOADate(12)
        ElseIf Combo1.Text = "1:00 PM" Then
            TimeStart = DateTime.FromOADate(13)
        ElseIf Combo1.Text = "2:00 PM" Then
            TimeStart = DateTime.FromOADate(14)
        ElseIf Combo1.Text = "3:00 PM" Then
            TimeStart = DateTime.FromOADate(15)
        ElseIf Combo1.Text = "4:00 PM" Then
            TimeStart = DateTime.FromOADate(16)
        ElseIf Combo1.Text = "5:00 PM" Then
            TimeStart = DateTime.FromOADate(17)
        ElseIf Combo1.Text = "6:00 PM" Then
            TimeStart = DateTime.FromOADate(18)
        ElseIf Combo1.Text = "7:00 PM" Then
            TimeStart = DateTime.FromOADate(19)
        ElseIf Combo1.Text = "8:00 PM" Then
            TimeStart = DateTime.FromOADate(20)
        ElseIf Combo1.Text = "9:00 PM" Then
            TimeStart = DateTime.FromOADate(21)
        ElseIf Combo1.Text = "10:00 PM" Then
            TimeStart = DateTime.FromOADate(22)
        ElseIf Combo1.Text = "11:00 PM" Then
            TimeStart = DateTime.FromOADate(23)
        ElseIf Combo1.Text = "12:00 AM" Then
            TimeStart = DateTime.FromOADate(24)
        End If
        TimeStart = CDate(mydate2)
        Me.Label15.Text = TimeStart
    End Sub

End Class
