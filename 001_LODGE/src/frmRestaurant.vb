' Records restaurant charges against a transaction number held in rtn, either for an open room
' transaction or for a walk-in guest. On load it picks rtn as the first number with no detail
' rows, then fills the food list and the open room transactions. Double-clicking a food asks for a
' quantity, inserts a detail row, adds the amount to TotalAmount and refreshes the order view.
' Finishing, through the Proceed button or by declining another charge, inserts the
' restaurantorder header once per rtn. It then hands the transaction, room and total to
' Restaurant2 and shows that form modally.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmRestaurant
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Today's month and day as four digits, set on load.
    ''' </summary>
    Dim datenow As String
    Public beat, f, d, b, way, seed, sw1, eks, a, c, e, G, X As Object
    Dim TransType As String
    ''' <summary>
    ''' rtn is the key for every order query and insert in this form; it is chosen in
    ''' frmRestaurant_Load.
    ''' </summary>
    Public z, rtn As Short
    ''' <summary>
    ''' TotalAmount is the running sum of line amounts added by lv_DblClick; amount holds only the
    ''' latest line.
    ''' </summary>
    Public TotalAmount, amount As Decimal
    ''' <summary>
    ''' Shared item cursor for fill, fill22 and fillrt; fillt and fill2 declare their own local lst
    ''' instead.
    ''' </summary>
    Private lst As System.Windows.Forms.ListViewItem

#Region "Upgrade Support "
    ''' <summary>
    ''' Default-instance support: DefInstance builds a new form when none exists or the last one was
    ''' disposed, and m_InitializingDefInstance tells the constructor that the getter is doing the
    ''' building.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmRestaurant
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmRestaurant
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmRestaurant()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal value As frmRestaurant)
            m_vb6FormDefInstance = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' The constructor becomes the default instance if DefInstance is creating it or if this form
    ''' is the start-up form; any exception from the entry-point lookup is swallowed.
    ''' </summary>
    Public Sub New()
        MyBase.New()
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

    ''' <summary>
    ''' Index 1 is the walk-in case: room transaction "0" is used and room selection is disabled,
    ''' while Label11 gets text so lv_DblClick's customer check passes; any other index clears the
    ''' labels so a room must be chosen.
    ''' </summary>
    Private Sub cboGuestType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboGuestType.SelectedIndexChanged
        If cboGuestType.SelectedIndex = 1 Then
            Label11.Text = "Walk-In"
            lblRTN.Text = "0"
            l.Enabled = False
            lblRoomNo.Text = ""
        Else
            Label11.Text = ""
            lblRTN.Text = ""
            lblRoomNo.Text = ""
            l.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' The caption decides the action: Cancel only disposes, while Proceed runs the same finishing
    ''' steps as answering No in lv_DblClick.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        If Command1.Text = "<< Cancel <<" Then
            Me.Dispose()
        ElseIf Command1.Text = ">> Proceed >>" Then
            ' When Restaurant2.bar is "back", the stored header total is refreshed from the Label9
            ' text before the form is shown again.
            If My.Forms.Restaurant2.bar = "back" Then
                Cnn.Execute("update restaurantorder set total = " & Label9.Text & " where restaurant_trans_no = " & Label5.Text)
                My.Forms.Restaurant2.txtsearch.Text = rtn
                My.Forms.Restaurant2.LblTotal.Text = Label9.Text
            End If

            cboGuestType.Visible = True

            l.Enabled = True

            check_RS1()
            rs1.Open("select * from restaurantorder where restaurant_trans_no = " & rtn, Cnn)
            Dim DecId As Short = GetDecID()
            ' The header is inserted only when no restaurantorder row exists for rtn, so pressing
            ' Proceed repeatedly does not add duplicates; here the total comes from the Label9
            ' text rather than from TotalAmount.
            If rs1.RecordCount = 0 Then
                ExecuteWithText("INSERT INTO restaurantorder (restaurant_trans_no, room_trans_no, trans_date, total, restaurant_DeclarationID) VALUES (" & rtn & ", ?, ?, ?, " & DecId & ")", lblRTN.Text, Label4.Text, CStr(CDec(Label9.Text)))
            End If

            My.Forms.Restaurant2.Restaurant_Trans_No = rtn
            My.Forms.Restaurant2.Room_Trans_No = lblRTN.Text
            My.Forms.Restaurant2.Room_No = lblRoomNo.Text

            My.Forms.Restaurant2.txtsearch.Text = rtn
            My.Forms.Restaurant2.LblTotal.Text = Label9.Text
            My.Forms.Restaurant2.ShowDialog()
            ' If Restaurant2 hid this form while its dialog was open, the form is disposed once
            ' the dialog returns.
            If Not Visible Then Me.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Reloads the detail rows for rtn, showing field 1 with fields 2 and 3 as subitems; any error
    ''' is reported in a message box.
    ''' </summary>
    Private Sub fillt()
        Dim lst As System.Windows.Forms.ListViewItem
        Dim nr As Short
        Try

            l.Items.Clear()
            check_RStemp()
            rstemp.Open("select * from restaurant_order_details where restaurant_trans_no = " & rtn, Cnn)
            nr = 1
            Do Until rstemp.EOF

                lst = l.Items.Add(rstemp.Fields(1).Value)

                lst.SubItems.AddRange(New String() {rstemp.Fields(2).Value, rstemp.Fields(3).Value})
                nr = nr + 1
                rstemp.MoveNext()
                l.Items.Add("Total Amount ").SubItems.Add(TotalAmount)
            Loop
        Catch ex As Exception
            MsgBox("There occured an error!" & Environment.NewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, the detail rows are deleted before the header for the number in Label5,
    ''' then rs is requeried and the form closes.
    ''' </summary>
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        If MsgBox("Are you sure do you want to cancel this transaction, All details will be deleted. ", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Cnn.Execute("delete from restaurant_order_details where restaurant_trans_no = " & Label5.Text)
            Cnn.Execute("delete from restaurantorder where restaurant_trans_no = " & Label5.Text)
            rs.Requery(1)
            Me.Dispose()
        End If
    End Sub

    Private Sub frmRestaurant_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        TransType = "Restaurant"
        TotalAmount = 0
        amount = 0
        datenow = VB6.Format(Today, "mmdd")
        Dim time As Object
        Dim f As Object

        lvtran.Items.Clear()
        check_RS()
        rs.Open("select * from food order by food_no asc", Cnn)
        fill()

        ' Searches upward from 1 until a number has no detail rows; for example, rows for 1 and 2
        ' give rtn = 3. Trans_No is Nothing, so the first query reads the whole table, and if that
        ' table is empty the loop is skipped and rtn stays 1.
        rtn = 1
        Dim Trans_No As Object
        check_RS1()
        rs1.Open("select * from restaurant_order_details " & Trans_No, Cnn)
        Do Until rs1.RecordCount = 0
            check_RS1()
            rtn = rtn + 1
            rs1.Open("select * from restaurant_order_details where restaurant_trans_no = " & rtn, Cnn)
        Loop
        Label8.Text = "Transaction No."
        Label5.Text = CStr(rtn)
        cboGuestType.SelectedIndex = 0

        check_RS1()
        rs1.Open("select * from guest", Cnn)
        Do While Not rs1.EOF
            rs1.MoveNext()
        Loop
        check_RS2()
        rs2.Open("select * from room_transaction  where status<>1 order by room_trans_no", Cnn)
        fillrt()
        Label4.Text = Today
        time = datenow & f & time
        Command1.Text = "<< Cancel <<"
        ' No room is preselected when there are no open room transactions, nRow is 0, or the
        ' arrData cell is empty or non-numeric; otherwise that room transaction fills the room,
        ' guest and number labels.
        If rs2.RecordCount = 0 Then Exit Sub
        If nRow = 0 Then Exit Sub
        If arrData(nRow, nCol) = "" Or Not IsNumeric(arrData(nRow, nCol)) Then Exit Sub
        check_RStemp()
        rstemp.Open("select * from room_transaction where room_trans_no = " & CInt(arrData(nRow, nCol)) & " order by room_trans_no asc", Cnn)
        If rstemp.RecordCount > 0 Then
            lblRTN.Text = rstemp.Fields("room_trans_no").Value
            Label11.Text = rstemp.Fields("guest_id").Value
            lblRoomNo.Text = rstemp.Fields("room_no").Value
        End If
    End Sub
    ''' <summary>
    ''' Each food row shows field 0, then field 1 unchanged, then field 2 with two decimals;
    ''' lv_DblClick reads that third column as the unit price.
    ''' </summary>
    Sub fill()
        Dim nr As Short
        lv.Items.Clear()
        check_RS()
        rs.Open("select * from food order by food_no asc", Cnn)
        Do While Not rs.EOF
            lst = lv.Items.Add(rs.Fields(0).Value)
            For nr = 1 To 2
                lst.SubItems.Add(IIf(nr = 2, FormatNumber(rs.Fields(2).Value, 2), rs.Fields(nr).Value))
            Next nr
            rs.MoveNext()
        Loop
    End Sub
    ''' <summary>
    ''' Scans every room transaction for the one whose number matches the first column of the
    ''' selected item, copies its fields, and on a match jumps to EOF with MoveLast then MoveNext to
    ''' end the loop. With nothing selected, SelectedItems(0) raises an error that goes to L0.
    ''' </summary>
    Private Sub l_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles l.Click
        On Error GoTo L0
        check_RS()
        rs.Open("select * from room_transaction order by room_trans_no asc", Cnn)
        Do Until rs.EOF
            If l.SelectedItems(0).SubItems(0).Text = rs.Fields("room_trans_no").Value Then
                lblRTN.Text = rs.Fields("room_trans_no").Value
                Label11.Text = rs.Fields("guest_id").Value
                lblRoomNo.Text = rs.Fields("room_no").Value
                rs.MoveLast()
                rs.MoveNext()
            Else
                rs.MoveNext()
            End If
        Loop
L0:
    End Sub

    Private Sub lv_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lv.DoubleClick
        If Label11.Text = "" Then
            MsgBox("Please choose a customer...", MsgBoxStyle.Information)
            GoTo L0
        End If
        Dim QTY As String
        QTY = "0"
        ' Cancel returns an empty string, which leaves without saving. Any other entry is asked
        ' again until it is numeric and not zero.
        Do Until IsNumeric(QTY) AndAlso Val(QTY) >= 0 AndAlso CDec(QTY) <> 0
            QTY = InputBox("Please enter the quantity.. ", lv.SelectedItems(0).SubItems(1).Text)
            If QTY = "" Then GoTo L0
            If IsNumeric(CStr(QTY)) Then
                QTY = FormatNumber(QTY, 2)
            End If
        Loop
        ' The line amount is the quantity times the unit price, e.g. 2 × 150.00 = 300.00, which is
        ' then added to TotalAmount; the formatted strings convert back to Decimal because Option
        ' Strict is Off.
        amount = FormatNumber(CDec(QTY) * CDec(lv.SelectedItems(0).SubItems(2).Text), 2)
        TotalAmount = FormatNumber(TotalAmount + amount, 2)
        ' The values follow the table's column order: rtn, then the food number bound as a
        ' parameter, then quantity and amount, matching the fields 1–3 that fill2 reads back.
        ExecuteWithText("insert into restaurant_order_details values(" & rtn & ",?," & CDec(QTY) & "," & amount & ")", lv.SelectedItems(0).SubItems(0).Text)
        fill2()
        rs.Requery(1)
        fill()

        ' Once one line exists, the caption switches to Proceed and room selection is locked, so
        ' every line stays on the same room.
        Command1.Text = ">> Proceed >>"
        l.Enabled = False
        cboGuestType.Visible = False

        ' Answering No finishes the order the same way Proceed does, but the header total comes
        ' from TotalAmount, and the guest id and Option2 are also passed to Restaurant2.
        If MsgBox("Would you like to add another charge to the same room? ", MsgBoxStyle.YesNo, "Extra Charges") = MsgBoxResult.No Then

            If My.Forms.Restaurant2.bar = "back" Then
                Cnn.Execute("update restaurantorder set total = " & Label9.Text & " where restaurant_trans_no = " & Label5.Text)
                My.Forms.Restaurant2.txtsearch.Text = rtn
                My.Forms.Restaurant2.LblTotal.Text = Label9.Text
            End If

            cboGuestType.Visible = True

            l.Enabled = True

            check_RS1()
            rs1.Open("select * from restaurantorder where restaurant_trans_no = " & rtn, Cnn)
            Dim DecId As Short = GetDecID()
            If rs1.RecordCount = 0 Then
                ExecuteWithText("INSERT INTO restaurantorder (restaurant_trans_no, room_trans_no, trans_date, total, restaurant_DeclarationID) VALUES (" & rtn & ", ?, ?, ?, " & DecId & ")", lblRTN.Text, Label4.Text, CStr(TotalAmount))
            End If

            My.Forms.Restaurant2.Restaurant_Trans_No = rtn
            My.Forms.Restaurant2.Room_Trans_No = lblRTN.Text
            My.Forms.Restaurant2.Room_No = lblRoomNo.Text

            My.Forms.Restaurant2.txtsearch.Text = rtn
            My.Forms.Restaurant2.LblTotal.Text = Label9.Text
            My.Forms.Restaurant2.txtGID = Label11.Text
            My.Forms.Restaurant2.Option2.Checked = True

            My.Forms.Restaurant2.ShowDialog()
            If Not Visible Then Me.Dispose()
        End If
L0:
    End Sub
    ''' <summary>
    ''' Rebuilds lvtran for rtn, looking up each food's description and price, then showing the
    ''' quantity and amount with two decimals. The total labels are set only while rows exist, and
    ''' any error after the first query skips straight to the end.
    ''' </summary>
    Private Sub fill2()
        check_RS()
        rs.Open("select * from restaurant_order_details where restaurant_trans_no = " & rtn, Cnn)
        On Error GoTo DivByZero
        lvtran.Items.Clear()
        Dim lst As System.Windows.Forms.ListViewItem
        Dim nr As Short
        nr = 1
        Do While Not rs.EOF
            lst = lvtran.Items.Add(rs.Fields(1).Value)

            check_RStemp()
            rstemp.Open("select description from food where food_no = " & rs.Fields(1).Value, Cnn)
            lst.SubItems.Add(rstemp.Fields(0).Value)
            'price
            check_RStemp()
            rstemp.Open("select price from food where food_no = " & rs.Fields(1).Value, Cnn)
            lst.SubItems.Add(FormatNumber(rstemp.Fields(0).Value, 2))

            lst.SubItems.Add(FormatNumber(rs.Fields(2).Value, 2))

            lst.SubItems.Add(FormatNumber(rs.Fields(3).Value, 2))

            LblTotal.Text = FormatCurrency(TotalAmount, 2)
            Label9.Text = FormatCurrency(TotalAmount, 2)
            nr = nr + 1
            rs.MoveNext()
        Loop
DivByZero:
    End Sub
    ''' <summary>
    ''' Lists every detail row's fields 0–3, then a closing row that carries TotalAmount.
    ''' </summary>
    Sub fill22()
        l.Items.Clear()
        Dim nr As Short

        check_RStemp()
        rstemp.Open("select * from restaurant_order_details where restaurant_trans_no = " & rtn, Cnn)
        Do While Not rstemp.EOF
            lst = l.Items.Add(rstemp.Fields(0).Value) 'transnumber
            For nr = 1 To 3
                lst.SubItems.Add(rstemp.Fields(nr).Value)
            Next
            rstemp.MoveNext()
        Loop

        l.Items.Add("").SubItems.AddRange({"Total ", TotalAmount})

    End Sub

    ''' <summary>
    ''' Each string value becomes a positional adVarWChar input parameter filling the ? marks in
    ''' order, with size at least 1 so an empty string still gives a valid parameter; numbers are
    ''' already concatenated into sql.
    ''' </summary>
    Private Sub ExecuteWithText(ByVal sql As String, ByVal ParamArray values() As String)
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Cnn
        cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        cmd.CommandText = sql
        For Each value As String In values
            cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(value), 1), value))
        Next
        cmd.Execute()
    End Sub

    ''' <summary>
    ''' Keeps the clock label current on each tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Label1.Text = TimeOfDay()
    End Sub
    Private Sub txtQTY_Change()
        Dim txtQty As Object
        Dim LblPrice As Object
        Dim lblAmount As Object
        Dim qtyValue, priceValue As Object
        qtyValue = Val(txtQty.Text)
        priceValue = Val(LblPrice.Caption)
        amount = qtyValue * LblPrice.Caption
        lblAmount.Caption = amount
        TotalAmount = Val(lblAmount.Caption)
        TotalAmount = lblAmount + amount

    End Sub
    ''' <summary>
    ''' Lists room transactions whose status is not 1, with fields 3 and 2 shown as empty when null.
    ''' The guest name is looked up by field 2 in the form "Last, First M. "; a null id queries
    ''' NULL, which matches no row, so the name column is left off.
    ''' </summary>
    Private Sub fillrt()
        Dim nr As Short
        check_RS2()
        rs2.Open("select * from room_transaction where status<>1", Cnn)
        l.Items.Clear()
        nr = 1
        Do While Not rs2.EOF
            lst = l.Items.Add(rs2.Fields(0).Value)
            lst.SubItems.AddRange(New String() {IIf(IsDBNull(rs2.Fields(3).Value), "", rs2.Fields(3).Value), IIf(IsDBNull(rs2.Fields(2).Value), "", rs2.Fields(2).Value)})
            check_RStemp()
            rstemp.Open("select last_name, first_name, mi from guest where guest_id = " & IIf(IsDBNull(rs2.Fields(2).Value), "NULL", rs2.Fields(2).Value), Cnn)
            If rstemp.RecordCount = 0 Then
            Else
                lst.SubItems.Add(rstemp.Fields(0).Value & ", " & rstemp.Fields(1).Value & " " & rstemp.Fields(2).Value & ". ")
            End If
            nr = nr + 1
            rs2.MoveNext()
        Loop
    End Sub

    ''' <summary>
    ''' Moves seed back and forth in steps of 10, with sw1 as the direction: 0 rises until seed
    ''' reaches 800 and 1 falls until it reaches 65. For example, 795 becomes 805, and the next tick
    ''' flips sw1 to 1.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer2.Tick
        If sw1 = 0 Then
            If seed >= 800 Then
                sw1 = 1
            Else
                seed = seed + 10
            End If
        ElseIf sw1 = 1 Then
            If seed <= 65 Then
                sw1 = 0
            Else
                seed = seed - 10
            End If
        End If
    End Sub
End Class
