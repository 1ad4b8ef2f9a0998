' The form's save path checks a banquet booking line, looks for a clash with unpaid bookings,
' inserts the detail line and refreshes the line list and total. On the first line for booking
' brn, it also writes the booking header and a deposit row, prints the report and closes. BtnExit
' and BtnUpdate share one handler, which picks its action by the sender's Tag. fill2 must run
' after the detail insert so that Label26 holds the new total before the header insert stores it
' as meal_total. QuoteSql doubles single quotes so text stays inside its quoted SQL literal.
Partial Class frmBanquetRes
    Inherits System.Windows.Forms.Form

#Region "Event Control Procedures"
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click, BtnUpdate.Click
        ' Only the Tags "Cancel" and "Save" are handled; a button with any other Tag does nothing.
        Select Case sender.Tag
            Case "Cancel"
                Me.Dispose()
            Case "Save"

                ' Only the date part of Now is compared, so today's date passes. CDate throws if
                ' the text is not a date.
                If CDate(txtDateReserved.Text) < Now.Date Then
                    MessageBox.Show(Me, "Reservation Date should not be less that current Date")
                    Exit Sub
                End If

                If CDate(txtConfirmDate.Text) < Now.Date Then
                    MessageBox.Show(Me, "Confirmation Date should not be less that current Date")
                    Exit Sub
                End If

                'check that mealprice is in correct format
                If IsNumeric(lblMealPrice.Text) Then
                    ' A numeric price with no decimal point is passed to MyLostFocus with 2. A
                    ' price that already has a point, or is not numeric, is left as it is.
                    If InStr(lblMealPrice.Text, ".") = 0 Then
                        MyLostFocus(lblMealPrice, 2)
                    End If
                End If

                'check for Data Conflict
                check_RS1()
                rs1.Open("select * from banquet_res_details order by banquet_res_no asc", Cnn)

                check_RS()
                rs.Open("select * from banquet_reservation  Where Paid=0 order by banquet_res_no asc", Cnn)
                ' Each unpaid booking is checked against the hall of each of its detail lines.
                While Not rs.EOF And Not rs1.EOF
                    rs1.MoveFirst()
                    Do While Not rs1.EOF
                        ' A clash needs all four to match: the detail row belongs to this booking,
                        ' the day is the same, the start time of day is the same, and the hall
                        ' number is the same. A different start time on the same day and hall is
                        ' not a clash.
                        If rs1("banquet_res_no").Value = rs("banquet_res_no").Value And (CDate(txtDateReserved.Text).Date = CDate(rs("date_reserved").Value).Date And Combo1.Value.TimeOfDay = CDate(rs("time_start").Value).TimeOfDay) And lblBanquetNo.Text = rs1("banquet_no").Value Then
                            MsgBox("1" & "Conflict Detected, Please check your Reservation System", MsgBoxStyle.Information, "Conflict Detected")
                            ' MoveLast then MoveNext leaves rs at EOF before the handler exits.
                            rs.MoveLast()
                            rs.MoveNext()
                            Exit Sub
                        End If
                        rs1.MoveNext()
                    Loop
                    rs1.MoveFirst()
                    rs.MoveNext()
                End While

                If Not ValidData() Then Exit Sub

                check_RStemp()
                rstemp.Open("select * from banquet_res_details", Cnn)
                Cnn.Execute("INSERT INTO banquet_res_details (banquet_res_no, banquet_no, engineering_no, meal_no, quantity, amount) VALUES (" & brn & ", '" & QuoteSql(lblBanquetNo.Text) & "', '" & QuoteSql(lblEngNo.Text) & "', '" & QuoteSql(lblMealNo.Text) & "', '" & QuoteSql(txtQuantity.Text) & "', '" & QuoteSql(lblAmount.Text) & "')")
                ' fill2 resets TotalAmount to 0 and sums it again from the stored rows, so this
                ' running sum is replaced.
                TotalAmount = TotalAmount + amount
                fill2()

                Command1.Text = ">> Proceed >>"
                check_RS1()
                rs1.Open("select * from banquet_reservation where banquet_res_no = " & brn, Cnn)

                ' A booking number with no header row gets its header and deposit here. Later
                ' saves for the same brn add only detail lines and keep the form open.
                If rs1.RecordCount = 0 Then
                    Dim decId = GetDecID()

                    ' The same decId goes on the reservation and the deposit row. txtClient.Tag holds
                    ' the guest id of a client picked from the guest list; a typed client has none (0).
                    Cnn.Execute("INSERT INTO banquet_reservation (banquet_res_no, reservation_date, client_name, address, contact_no, date_reserved, time_start, time_end, function_no, setup_no, backdrop, meal_total, confirmation_date, time_served, status, banquet_res_DeclarationID, banquet_res_PersonID, guest_id) VALUES (" & brn & ", '" & QuoteSql(lblDate.Text) & "', '" & QuoteSql(txtClient.Text) & "', '" & QuoteSql(txtAddress.Text) & "', '" & QuoteSql(txtContactNo.Text) & "', '" & CDate(txtDateReserved.Text).Date & "', '" & CDate(Combo1.Text) & "', '" & CDate(Combo2.Text) & "', '" & QuoteSql(lblFno.Text) & "', '" & QuoteSql(lblSetupNo.Text) & "', '" & QuoteSql(txtBackdrop.Text) & "', '" & QuoteSql(Label26.Text) & "', '" & CDate(txtConfirmDate.Text) & "', '" & CDate(txtTimeServed.Text) & "', '" & QuoteSql(Status) & "', " & decId & ", " & UserID & ", " & Val(txtClient.Tag) & ")")

                    ' Room reference columns are written as 0, and the hall number goes into
                    ' room_no. The split payment amounts come from shared globals. CDec throws if
                    ' txtDep is not numeric.
                    Cnn.Execute("insert into deposit (room_res_no,room_trans_no,guest_id,room_no,date_reserved,deposit,cash,card,cheque,cdebit,deposit_DeclarationID,deposit_PersonID,room_trans_id,room_res_id,banquet_res_no) values (0, " & 0 & ", '" & Val(txtClient.Tag) & "', '" & QuoteSql(lblBanquetNo.Text) & "', '" & QuoteSql(lblDate.Text) & "', " & CDec(txtDep.Text) & ", " & g_SplitCash & ", " & g_SplitCredit & ", " & g_SplitCheque & ", " & g_SplitDebit & ", " & decId & ", " & UserID & ", " & 0 & ", 0," & brn & ")")

                    GenerateReport(brn)

                    Me.Dispose()
                End If
        End Select
    End Sub

#End Region

    Private Function QuoteSql(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Lists the detail lines of booking brn in lvtran (hall, engineering, meal, quantity, amount)
    ''' and puts their total in Label26, which the booking header stores as meal_total.
    ''' </summary>
    Private Sub fill2()
        ' The total is reset so that it covers only the rows read below.
        TotalAmount = 0
        lvtran.ListItems.Clear()
        check_RS2()
        rs2.Open("select b.location, e.description, m.description, d.quantity, d.amount from banquet_res_details d left join banquet b on b.banquet_no = d.banquet_no left join engineering e on e.eng_no = d.engineering_no left join meal m on m.meal_no = d.meal_no where d.banquet_res_no = " & brn, Cnn)
        Do While Not rs2.EOF
            ' Appending "" turns a Null field from the left joins into empty text.
            lst = lvtran.ListItems.Add(, , rs2.Fields(0).Value & "")
            lst.SubItems(1) = rs2.Fields(1).Value & ""
            lst.SubItems(2) = rs2.Fields(2).Value & ""
            lst.SubItems(3) = FormatNumber(rs2.Fields(3).Value, 2)
            lst.SubItems(4) = FormatNumber(rs2.Fields(4).Value, 2)
            TotalAmount = TotalAmount + rs2.Fields(4).Value
            rs2.MoveNext()
        Loop
        ' No grouping: the text goes into the header's meal_total as it stands.
        Label26.Text = FormatNumber(TotalAmount, 2, , , TriState.False)
    End Sub

End Class
