''' <summary>
''' Lists the accounts allocated to one rate-builder combination (rate ID, W type, A type, adult
''' count) with their prices and a grand total, and lets the user add, edit or delete them. fill
''' stores the four keys in fields and rebuilds the list from rate_builder, looking up each
''' description in allocated_acc. The add and edit paths reuse those stored keys to prime
''' frmAccAllocDataSelect before showing it modally, so fill must run before the buttons are used.
''' Delete removes one row by rateBuilderID and calls fill again to refresh the list and total.
''' </summary>
Friend Class frmRoomRateAccAlloc
    ''' <summary>
    ''' Set to "add" or "edit" just before the detail form is shown.
    ''' </summary>
    Public mowd As String 'mowd = Mode Of WORK DONE
    ''' <summary>
    ''' irbAccID holds the account ID picked in frmAccAlloc; 0 means nothing was picked.
    ''' </summary>
    Dim irbID, irbWType, irbAType, irbAdult, irbAccID As Integer

    Private Sub frmRoomRateAccAlloc_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
    Public Sub fill(ByRef rbID As Integer, ByRef rbWType As Integer, ByRef rbAType As Integer, ByRef rbAdult As Integer)

        Try
            irbID = rbID
            irbWType = rbWType
            irbAType = rbAType
            irbAdult = rbAdult

            check_RS()
            ' Each matching rate_builder row is one allocated account, ordered by account ID.
            rs.Open("select * from rate_builder where rateBuilderRateID = " & rbID & " AND rateBuilderWType = " & rbWType & " AND rateBuilderAType = " & rbAType & " AND rateBuilderAdults = " & rbAdult & " order by rateBuilderAllocatedAccID asc", Cnn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
            lv.ListItems.Clear()

            Do While rs.EOF = False

                check_RS1()
                ' One lookup per row fetches the account description; rs1 is checked and reopened
                ' on every pass.
                rs1.Open("select * from allocated_acc where allocated_accID = " & rs.Fields("rateBuilderAllocatedAccID").Value, Cnn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)

                lst = lv.ListItems.Add(, , rs1.Fields("allocated_accDesc"))

                ' Column 1 shows the price to two decimals, with a null price shown as 0. Column 2
                ' keeps rateBuilderID, the key that edit and delete later read.
                lst(1) = IIf(IsDBNull(rs.Fields("rateBuilderAllocatedAccPrice").Value), 0, FormatNumber(rs.Fields("rateBuilderAllocatedAccPrice").Value, 2))
                lst(2) = rs.Fields("rateBuilderID").Value

                rs.MoveNext()

            Loop

            check_RStemp()
            ' The total comes from a separate SUM over the same four filters. With prices 10 and
            ' 2.5 the label shows 12.50. With no rows or only null prices the sum is null, so the
            ' label shows 0.
            rstemp.Open("select Sum([rateBuilderAllocatedAccPrice]) AS Ttotal from rate_builder where rateBuilderRateID = " & rbID & " AND rateBuilderWType = " & rbWType & " AND rateBuilderAType = " & rbAType & " AND rateBuilderAdults = " & rbAdult, Cnn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
            If rstemp.RecordCount > 0 Then
                If Not IsDBNull(rstemp.Fields("Ttotal").Value) Then
                    lblTotal.Text = FormatNumber(rstemp.Fields("Ttotal").Value, 2)
                Else
                    lblTotal.Text = 0
                End If
            Else
                lblTotal.Text = 0
            End If

        Catch ex As Exception
            ' Errors are only logged, so the list may be left partly filled.
            WriteLog("There occured some error while Loading data_frmRoomRateAccAlloc_fill " & Environment.NewLine & ex.Message)
        End Try


    End Sub

    Private Sub lv_DblClick(eventSender As Object, eventArgs As EventArgs) Handles lv.DblClick
        Try
            mowd = "edit"
            ' In edit mode data(3) receives the rateBuilderID, whereas the add path puts the
            ' allocated account ID there.
            frmAccAllocDataSelect.data(3).Text = lv.SelectedItem(2)
            frmAccAllocDataSelect.txtFCost.Text = FormatNumber(lv.SelectedItem(1), 2)
            frmAccAllocDataSelect.data(0).Text = lv.SelectedItem.Text
            frmAccAllocDataSelect.data(0).ReadOnly = True
            frmAccAllocDataSelect.Text1.Visible = False
            check_RS1()
            ' Fetches the fixed cost of the account behind the selected row. A positive cost locks
            ' the cost field. This code never sets ReadOnly back to False.
            rs1.Open("SELECT allocated_acc.allocated_accFixCost FROM allocated_acc INNER JOIN rate_builder ON allocated_acc.allocated_accID = rate_builder.rateBuilderAllocatedAccID WHERE (((rate_builder.rateBuilderID)= " & lv.SelectedItem(2) & "));", Cnn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
            If rs1.Fields("allocated_accFixCost").Value > 0 Then
                frmAccAllocDataSelect.txtFCost.ReadOnly = True
            End If
            frmAccAllocDataSelect.fillType(True, irbID, irbWType, irbAType, irbAdult)
            frmAccAllocDataSelect.ShowDialog(frmMain)

        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmRoomRateAccAlloc_lv_DblClick " & Environment.NewLine & ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click, BtnAdd.Click, Btndelete.Click, BtnEdit.Click
        Try
            ' One handler serves all four buttons and dispatches on each button's Tag, not on its
            ' name.
            Select Case sender.Tag

                Case "Add"
                    irbAccID = 0
                    ' 0 is returned when no account is chosen, and the add is then dropped.
                    irbAccID = frmAccAlloc.fillType(True, irbID, irbWType, irbAType, irbAdult)

                    If irbAccID = 0 Then Exit Sub

                    check_RS1()
                    ' Any existing row for this account under the same four keys blocks a
                    ' duplicate allocation.
                    rs1.Open("select * from rate_builder where rateBuilderAllocatedAccID = " & irbAccID & " AND rateBuilderRateID = " & irbID & " AND rateBuilderWType = " & irbWType & " AND rateBuilderAType = " & irbAType & " AND rateBuilderAdults = " & irbAdult & " order by rateBuilderAllocatedAccID asc", Cnn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
                    If rs1.RecordCount <> 0 Then
                        MsgBox("This Account is already allocated!", MsgBoxStyle.OkOnly + vbInformation, "4LODGE")
                        Exit Sub
                    End If

                    mowd = "add"
                    frmAccAllocDataSelect.data(3).Text = irbAccID

                    check_RS1()
                    rs1.Open("select * from allocated_acc where allocated_accID = " & irbAccID, Cnn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
                    frmAccAllocDataSelect.data(0).Text = rs1.Fields("allocated_accDesc").Value
                    frmAccAllocDataSelect.data(0).ReadOnly = True
                    frmAccAllocDataSelect.Text1.Visible = False

                    ' A positive fixed cost is filled in and locked. Otherwise txtFCost keeps
                    ' whatever text it already holds.
                    If rs1.Fields("allocated_accFixCost").Value > 0 Then
                        frmAccAllocDataSelect.txtFCost.Text = FormatNumber(rs1.Fields("allocated_accFixCost").Value, 2)
                        frmAccAllocDataSelect.txtFCost.ReadOnly = True
                    End If

                    frmAccAllocDataSelect.fillType(True, irbID, irbWType, irbAType, irbAdult)
                    frmAccAllocDataSelect.ShowDialog(frmMain)

                Case "Edit"
                    ' Edit follows exactly the double-click path for the selected row.
                    lv_DblClick(lv, New System.EventArgs())

                Case "Trash"

                    If MsgBox("Are you sure do you want to delete Account Allocation " & lv.SelectedItem.Text, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' The delete uses the rateBuilderID from column 2. fill then rebuilds both
                        ' the list and the total.
                        Cnn.Execute("delete from rate_builder where rateBuilderID = " & lv.SelectedItem(2))
                        rs.Requery(1)
                        fill(irbID, irbWType, irbAType, irbAdult)
                    End If


                Case "Close" : Me.Dispose()

            End Select

        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmRoomRateAccAlloc_Toolbar1_ButtonClick" & Environment.NewLine & ex.Message)
        End Try
    End Sub
End Class
