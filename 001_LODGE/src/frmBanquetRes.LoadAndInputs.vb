' Collects a banquet reservation and, in view-only mode, shows a saved one read-only. On load, the
' form sets its date and time pickers to now, picks the next reservation number, fills its
' drop-down lists from lookup tables and, when showOnly is set, loads reservation ResId. The time
' pickers will not take focus until the reserved date holds a valid date. Leaving the end-time
' picker builds TimeEnd and checks it against TimeStart. Command1's caption sets what it does: it
' either closes the form or inserts the reservation row under the number chosen at load.
Partial Friend Class frmBanquetRes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Start time depends on the reserved date, so focus goes back to the date field until IsDate
    ''' accepts its text.
    ''' </summary>
    Private Sub Combo1_Enter(sender As Object, e As EventArgs) Handles Combo1.Enter
        If IsDate(txtDateReserved.Text) = True Then
        Else
            MsgBox("Please select date first.")
            txtDateReserved.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Wired to Leave, not SelectedIndexChanged. The end time is the reserved date plus Combo2's
    ''' text. When the start is PM and the end is AM, the end moves to the next day: with date 3/10,
    ''' start "9:00 PM" and end "1:00 AM", tEnd becomes 3/11 1:00 AM, so it stays later than the
    ''' start.
    ''' </summary>
    Private Sub Combo2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combo2.Leave
        Dim tEnd As Object = CDate(txtDateReserved.Text) & " " & Combo2.Text
        If Combo1.Text <> "" Then
            If Microsoft.VisualBasic.Right(Combo1.Text, 2) = "PM" And Microsoft.VisualBasic.Right(Combo2.Text, 2) = "AM" Then
                ' Adding 1 to the OLE Automation value adds exactly one day.
                tEnd = Date.FromOADate(CDate(txtDateReserved.Text).ToOADate + 1) & " " & Combo2.Text
            End If

        End If
        ' hrs is the end time's hour on a 24-hour clock, with the half hour dropped and midnight
        ' counted as 24; "1:30 PM" gives 13 and "12:00 AM" gives 24. Text that matches no branch
        ' leaves hrs unset.
        Dim hrs As Object
        If Combo2.Text = "1:00 AM" Or Combo2.Text = "1:30 AM" Then
            hrs = 1
        ElseIf Combo2.Text = "2:00 AM" Or Combo2.Text = "2:30 AM" Then
            hrs = 2
        ElseIf Combo2.Text = "3:00 AM" Or Combo2.Text = "3:30 AM" Then
            hrs = 3
        ElseIf Combo2.Text = "4:00 AM" Or Combo2.Text = "4:30 AM" Then
            hrs = 4
        ElseIf Combo2.Text = "5:00 AM" Or Combo2.Text = "5:30 AM" Then
            hrs = 5
        ElseIf Combo2.Text = "6:00 AM" Or Combo2.Text = "6:30 AM" Then
            hrs = 6D
        ElseIf Combo2.Text = "7:00 AM" Or Combo2.Text = "7:30 AM" Then
            hrs = 7D
        ElseIf Combo2.Text = "8:00 AM" Or Combo2.Text = "8:30 AM" Then
            hrs = 8D
        ElseIf Combo2.Text = "9:00 AM" Or Combo2.Text = "9:30 AM" Then
            hrs = 9D
        ElseIf Combo2.Text = "10:00 AM" Or Combo2.Text = "10:30 AM" Then
            hrs = 10D
        ElseIf Combo2.Text = "11:00 AM" Or Combo2.Text = "11:30 AM" Then
            hrs = 11D
        ElseIf Combo2.Text = "12:00 PM" Or Combo2.Text = "12:30 PM" Then
            hrs = 12D
        ElseIf Combo2.Text = "1:00 PM" Or Combo2.Text = "1:30 PM" Then
            hrs = 13D
        ElseIf Combo2.Text = "2:00 PM" Or Combo2.Text = "2:30 PM" Then
            hrs = 14D
        ElseIf Combo2.Text = "3:00 PM" Or Combo2.Text = "3:30 PM" Then
            hrs = 15D
        ElseIf Combo2.Text = "4:00 PM" Or Combo2.Text = "4:30 PM" Then
            hrs = 16D
        ElseIf Combo2.Text = "5:00 PM" Or Combo2.Text = "5:30 PM" Then
            hrs = 17D
        ElseIf Combo2.Text = "6:00 PM" Or Combo2.Text = "6:30 PM" Then
            hrs = 18D
        ElseIf Combo2.Text = "7:00 PM" Or Combo2.Text = "7:30 PM" Then
            hrs = 19D
        ElseIf Combo2.Text = "8:00 PM" Or Combo2.Text = "8:30 PM" Then
            hrs = 20D
        ElseIf Combo2.Text = "9:00 PM" Or Combo2.Text = "9:30 PM" Then
            hrs = 21D
        ElseIf Combo2.Text = "10:00 PM" Or Combo2.Text = "10:30 PM" Then
            hrs = 22D
        ElseIf Combo2.Text = "11:00 PM" Or Combo2.Text = "11:30 PM" Then
            hrs = 23D
        ElseIf Combo2.Text = "12:00 AM" Or Combo2.Text = "12:30 AM" Then
            hrs = 24D
        End If
        TimeEnd = CDate(tEnd)
        Label14.Text = hrs
        ' An end equal to or before the start clears both the picker and the hour label, so no bad
        ' end time is kept.
        If TimeEnd <= TimeStart Then
            MsgBox("Time End must be higher than Time Start")
            Combo2.Text = ""
            Label14.Text = ""
            Exit Sub
        End If
    End Sub

    Private Sub Combo2_Click_OLD()
        Dim tEnd As Object = CDate(txtDateReserved.Text) & " " & Combo2.Text

        If Combo2.Text = "6:00 AM" Then
            TimeEnd = Date.FromOADate(6.0)
        ElseIf Combo2.Text = "7:00 AM" Then
            TimeEnd = Date.FromOADate(7.0)
        ElseIf Combo2.Text = "8:00 AM" Then
            TimeEnd = Date.FromOADate(8.0)
        ElseIf Combo2.Text = "9:00 AM" Then
            TimeEnd = Date.FromOADate(9.0)
        ElseIf Combo2.Text = "10:00 AM" Then
            TimeEnd = Date.FromOADate(10.0)
        ElseIf Combo2.Text = "11:00 AM" Then
            TimeEnd = Date.FromOADate(11.0)
        ElseIf Combo2.Text = "12:00 PM" Then
            TimeEnd = Date.FromOADate(12.0)
        ElseIf Combo2.Text = "1:00 PM" Then
            TimeEnd = Date.FromOADate(13.0)
        ElseIf Combo2.Text = "2:00 PM" Then
            TimeEnd = Date.FromOADate(14.0)
        ElseIf Combo2.Text = "3:00 PM" Then
            TimeEnd = Date.FromOADate(15.0)
        ElseIf Combo2.Text = "4:00 PM" Then
            TimeEnd = Date.FromOADate(16.0)
        ElseIf Combo2.Text = "5:00 PM" Then
            TimeEnd = Date.FromOADate(17.0)
        ElseIf Combo2.Text = "6:00 PM" Then
            TimeEnd = Date.FromOADate(18.0)
        ElseIf Combo2.Text = "7:00 PM" Then
            TimeEnd = Date.FromOADate(19.0)
        ElseIf Combo2.Text = "8:00 PM" Then
            TimeEnd = Date.FromOADate(20.0)
        ElseIf Combo2.Text = "9:00 PM" Then
            TimeEnd = Date.FromOADate(21.0)
        ElseIf Combo2.Text = "10:00 PM" Then
            TimeEnd = Date.FromOADate(22.0)
        ElseIf Combo2.Text = "11:00 PM" Then
            TimeEnd = Date.FromOADate(23.0)
        ElseIf Combo2.Text = "12:00 AM" Then
            TimeEnd = Date.FromOADate(24.0)
        End If
        TimeEnd = CDate(tEnd)

        ' Shows the full end date and time, unlike the Leave handler, which shows only the hour
        ' number.
        Label14.Text = CStr(TimeEnd)
        If TimeEnd <= TimeStart Then
            MsgBox("Time End must be higher than Time Start")
            Combo2.Text = ""
            Label14.Text = ""
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same guard as Combo1: the end time also needs the reserved date.
    ''' </summary>
    Private Sub Combo2_Enter(sender As Object, e As EventArgs) Handles Combo2.Enter
        If IsDate(txtDateReserved.Text) = True Then
        Else
            MsgBox("Please select date first.")
            txtDateReserved.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The button caption works as a mode flag. "&lt;&lt; Cancel &lt;&lt;" disposes the form;
    ''' "&gt;&gt; Proceed &gt;&gt;" saves the reservation.
    ''' </summary>
    Private Sub Command1_Click(sender As Object, e As EventArgs) Handles Command1.Click
        If Command1.Text = "<< Cancel <<" Then
            Me.Dispose()
        ElseIf Command1.Text = ">> Proceed >>" Then

            Call check_RS1()
            ' The insert runs only when no banquet_reservation row has number brn yet. If one
            ' exists, nothing is written and the form stays open.
            rs1.Open("select * from banquet_reservation where banquet_res_no = " & brn, Cnn)
            If rs1.RecordCount = 0 Then
                ' Text values double their single quotes so they fit inside SQL literals. Dates
                ' and times are re-cast with CDate and written as short date or time strings, so
                ' text that is not a date throws here before any insert.
                Cnn.Execute("INSERT INTO banquet_reservation (banquet_res_no, reservation_date, client_name, address, contact_no, date_reserved, time_start, time_end, function_no, setup_no, backdrop, meal_total, confirmation_date, time_served, status) VALUES (" & brn & ", '" & CDate(txtDateReserved.Text).ToShortDateString & "', '" & Replace(txtClient.Text, "'", "''") & "', '" & Replace(txtAddress.Text, "'", "''") & "', '" & Replace(txtContactNo.Text, "'", "''") & "', '" & txtDateReserved.Text & "', '" & CDate(Combo1.Text).ToShortTimeString & "', '" & CDate(Combo2.Text).ToShortTimeString & "', '" & Replace(lblFno.Text, "'", "''") & "', '" & Replace(lblSetupNo.Text, "'", "''") & "', '" & Replace(txtBackdrop.Text, "'", "''") & "', '" & Replace(Label26.Text, "'", "''") & "', '" & CDate(txtConfirmDate.Text).ToShortDateString & "', '" & CDate(txtTimeServed.Text).ToShortTimeString & "', '" & Status & "')")
                Me.Dispose()
            End If
        End If
    End Sub

    Private Sub DTPicker1_Change(sender As Object, e As EventArgs)

    End Sub

    Private Sub txtConfirmDate_valueChange(sender As Object, e As EventArgs) Handles txtConfirmDate.ValueChanged

    End Sub

    Private Sub frmBanquetRes_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Every picker starts at the current moment, and the reservation starts as "Not Confirmed"
        ' until changed elsewhere.
        Me.txtDateReserved.Value = Now
        Me.txtConfirmDate.Value = Now
        Me.Combo1.Value = Convert.ToDateTime(Now)
        Me.Combo2.Value = Convert.ToDateTime(Now)
        Me.txtTimeServed.Value = Convert.ToDateTime(Now)
        Status = "Not Confirmed"

        Command1.Text = "<< Cancel <<"

        ' Running totals start at zero for the new reservation.
        amount = 0
        TotalAmount = 0
        ' No deposit is taken yet: the shared tender totals may still hold an earlier tender's.
        g_SplitCash = 0 : g_SplitCredit = 0 : g_SplitCheque = 0 : g_SplitDebit = 0

        ' Picks the reservation number. If banquet_res_details is empty, brn stays 1. Otherwise it
        ' counts up from 2 until a number has no detail rows: with details for 1, 2 and 3 it
        ' checks 2, 3, 4 and stops at 4; with only 1 and 3 it stops at 2.
        brn = 1

        Call check_RS()
        rs.Open("select * from banquet_res_details", Cnn)

        While rs.RecordCount <> 0
            Call check_RS()
            brn = brn + 1
            rs.Open("select * from banquet_res_details where banquet_res_no = " & brn, Cnn)
        End While



        Me.Label20.Text = "Reservation No. " & brn

        ' Each list shows the second column of its lookup table, in that table's key order (setup
        ' goes by description).
        Me.cboFunc.Items.Clear()
        Call check_RS1()
        rs1.Open("select * from [function] order by function_no asc", Cnn)
        While Not rs1.EOF
            Me.cboFunc.Items.Add(rs1(1).Value)
            rs1.MoveNext()
        End While

        Me.cboLoc.Items.Clear()
        Call check_RS1()
        rs1.Open("select * from banquet order by banquet_no asc", Cnn)
        While Not rs1.EOF
            ' A location shows as "name(capacity)"; view mode builds the same text so its value
            ' matches a list item.
            Me.cboLoc.Items.Add(rs1(1).Value + "(" + rs1(2).Value + ")")
            rs1.MoveNext()
        End While

        Me.cboSetup.Items.Clear()
        Call check_RS1()
        rs1.Open("select * from setup order by description asc", Cnn)
        While Not rs1.EOF
            Me.cboSetup.Items.Add(rs1(1).Value)
            rs1.MoveNext()
        End While


        Call check_RS1()
        rs1.Open("select * from engineering order by eng_no asc", Cnn)
        While Not rs1.EOF
            Me.cboEng.Items.Add(rs1(1).Value)
            rs1.MoveNext()
        End While

        Me.cboMealType.Items.Clear()
        Call check_RS1()
        rs1.Open("select * from meal_type order by mealtype_no asc", Cnn)
        ' lblMTNo takes the key of the first meal type, read before the loop moves the cursor.
        Me.lblMTNo.Text = rs1(0).Value
        While Not rs1.EOF
            Me.cboMealType.Items.Add(rs1(1).Value)
            rs1.MoveNext()
        End While

        Call check_RS2()
        ' rs2 stays open with every existing booking's date and times, ordered by reservation
        ' number.
        rs2.Open("select date_reserved, time_start, time_end from banquet_reservation order by banquet_res_no", Cnn)
        Me.lblDate.Text = Today
        ' The earliest allowed date is shown as today plus 15 days, so 3/1 gives 3/16.
        Label1.Text = "Date must be Higher or Equal to " & Date.FromOADate(Today.ToOADate + 15)

        Try
            ' View mode loads reservation ResId joined to its detail row and to the setup,
            ' function, engineering, location, meal and meal-type descriptions. LEFT JOINs keep
            ' the reservation even when a lookup is missing, but only the first joined row fills
            ' the form.
            If showOnly = True Then
                ' This local recordset hides the form-level rs for the rest of the block.
                Dim rs As New ADODB.Recordset
                Dim s As String = "SELECT R.*, " & _
                " R1.quantity, R1.amount, S.description AS SDesc, F.description AS FDesc, E.description AS EDesc, " & _
                " M.description AS MDesc, B.location, B.pax, MT.description AS MTDesc " & _
                " FROM banquet_reservation R " & _
                " LEFT JOIN banquet_res_details R1 ON R1.banquet_res_no=R.banquet_res_no " & _
                " LEFT JOIN Setup S ON S.setup_no=R.setup_no " & _
                " LEFT JOIN [Function] F ON F.function_no=R.function_no " & _
                " LEFT JOIN Engineering E ON E.eng_no=R1.engineering_no " & _
                " LEFT JOIN Banquet B ON B.banquet_no=R1.banquet_no " & _
                " LEFT JOIN meal m ON M.meal_no=R1.meal_no " & _
                " LEFT JOIN Meal_Type MT ON MT.mealtype_no=M.mealtype_no Where R.banquet_res_no=" & ResId & ""

                rs.Open(s, Cnn)
                Try
                If rs.RecordCount > 0 Then
                    txtClient.Text = rs("client_name").Value
                    txtAddress.Text = rs("address").Value
                    txtContactNo.Text = rs("Contact_No").Value
                    txtDateReserved.Text = CDate(rs("date_reserved").Value).ToShortDateString
                    Combo1.Value = Convert.ToDateTime(rs("Time_Start").Value)
                    Combo2.Value = Convert.ToDateTime(rs("Time_End").Value)
                    txtTimeServed.Value = Convert.ToDateTime(rs("time_Served").Value)
                    txtConfirmDate.Text = CDate(rs("confirmation_date").Value).ToShortDateString
                    cboMealType.Text = rs("MTDesc").Value
                    cboMealDes.Text = rs("MDesc").Value
                    txtQuantity.Text = rs("quantity").Value
                    ' Unit price is recovered as detail amount over quantity: 5000 for 50 gives
                    ' 100.00.
                    lblMealPrice.Text = FormatNumber(rs("amount").Value / rs("quantity").Value, 2)
                    lblAmount.Text = FormatNumber(rs("meal_Total").Value, 2)
                    cboEng.Text = rs("EDesc").Value
                    cboSetup.Text = rs("SDesc").Value
                    cboFunc.Text = rs("FDesc").Value
                    lblCap.Text = rs("pax").Value
                    cboLoc.Text = rs("location").Value.ToString & "(" & rs("pax").Value.ToString & ")"
                    txtBackdrop.Text = rs("Backdrop").Value


                    ' With the data loaded, every input group and action is disabled so the
                    ' reservation can only be viewed.
                    Frame1.Enabled = False
                    Frame2.Enabled = False
                    Frame3.Enabled = False
                    txtDep.Enabled = False
                    cmdDeposit.Enabled = False
                    txtConfirmDate.Enabled = False
                    BtnUpdate.Enabled = False
                End If
                Finally
                    ' Finally closes the recordset even when a field assignment throws, for
                    ' example on a database null.
                    rs.Close()
                End Try
            End If
        Catch ex As Exception
            ' After an error the message is shown and, in view mode, the form is still locked. A
            ' partly filled reservation therefore cannot be edited.
            MsgBox(ex.Message)
            If showOnly = True Then
                Frame1.Enabled = False
                Frame2.Enabled = False
                Frame3.Enabled = False
                txtDep.Enabled = False
                cmdDeposit.Enabled = False
                txtConfirmDate.Enabled = False
                BtnUpdate.Enabled = False
            End If
        End Try
    End Sub

    Private Sub lblMealPrice_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblMealPrice.Enter
        ' The focus helper runs only when the price has text.
        If lblMealPrice.Text <> "" Then
            GotFocusNumeric(lblMealPrice)
        End If
    End Sub

    Private Sub lblMealPrice_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles lblMealPrice.KeyPress
        ' Only character code 0 is swallowed; every other key passes to the field.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub lblMealPrice_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblMealPrice.Leave
        ' Leaving a price that has text passes it to MyLostFocus with 2, the same decimal count
        ' the price uses when loaded.
        If lblMealPrice.Text <> "" Then
            MyLostFocus(lblMealPrice, 2)
        End If
    End Sub
End Class
