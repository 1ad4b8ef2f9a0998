' Settles one restaurant order: Load lists the order's lines, picks the next charge number and the
' transaction code for "Restaurant", and selects a settlement mode. The mode is held in bar; the
' option handlers switch it, and Command1_Click acts on it by inserting a payment row, or by
' inserting a charge row and raising the room stay's total_charges. Every query runs on the shared
' Cnn, reusing the shared recordsets rs, rs1, rs2 and rstemp, each reset by its check_RS routine
' before it is reopened. Restaurant_Trans_No must be set before the form loads, because Load
' queries with it. Command2 deletes the whole order, and Command3 or a double-click voids one line
' and recomputes the totals.
Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.VisualBasic.Compatibility
Friend Class Restaurant2
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Default instance handed out by DefInstance; the constructor fills it for the start-up form
    ''' or while DefInstance is building one.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As Restaurant2
    ''' <summary>
    ''' True only while DefInstance runs New, so the constructor records the form being built as the
    ''' default.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Settlement mode that Command1_Click branches on: "payment", "charge" or "c" (a charge under
    ''' a reference name); any other value inserts nothing.
    ''' </summary>
    Public bar As String
    Public dept As String
    Public o As Short
    ''' <summary>
    ''' Charge number for a new charges row, set in Load to the lowest number that has no charges
    ''' row.
    ''' </summary>
    Public c As Short
    Dim ar, tp As Short
    Dim Change As Decimal
    ''' <summary>
    ''' Sum of the room stay's column 5 from room_transaction and this order's total, shown in
    ''' totalcharj.
    ''' </summary>
    Dim totcharj As Decimal
    Dim datenow As String
    Dim TransType As String
    Public Room_Trans_No As String
    Public Room_No As String
    Public Restaurant_Trans_No As String
    Public txtGID As String
    Public Trans_Code As String
    ''' <summary>
    ''' Command3_Click and lvtran_DblClick carry no Handles clause, so they are attached here after
    ''' InitializeComponent has created the controls.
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
        AddHandler Command3.Click, AddressOf Command3_Click
        AddHandler lvtran.DblClick, AddressOf lvtran_DblClick
    End Sub
    ''' <summary>
    ''' A disposed default instance is replaced, so after the form closes the next call builds a new
    ''' one.
    ''' </summary>
    Public Shared Property DefInstance() As Restaurant2
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New Restaurant2()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As Restaurant2)
            m_vb6FormDefInstance = Value
        End Set
    End Property
    ''' <summary>
    ''' Reloads the stay row and adds the order total in lblTP to column 5, e.g. 500 plus 150 shows
    ''' 650.
    ''' </summary>
    Private Sub cboRoomNo_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        check_RS()
        rs.Open("select * from room_transaction where  room_trans_no=" & Val(Room_Trans_No) & " ", Cnn)
        tot.Text = rs.Fields(5).Value
        totcharj = rs.Fields(5).Value + lblTP.Text
        totalcharj.Text = totcharj
        Command1.Enabled = True
    End Sub
    ''' <summary>
    ''' Same sum as the room handler, but the order total comes from frmRestaurant.LblTotal and is
    ''' also copied into lblTP.
    ''' </summary>
    Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim s As Decimal
        check_RS()
        rs.Open("select * from room_transaction where room_trans_no=" & Val(Room_Trans_No) & " ", Cnn)
        tot.Text = rs.Fields(5).Value
        s = CDec(frmRestaurant.LblTotal.Text)
        totcharj = rs.Fields(5).Value + s
        lblTP.Text = s
        totalcharj.Text = totcharj
        Command1.Enabled = True
    End Sub
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        ' The GetDecID value goes into the DeclarationID column, while UserID fills the PersonID
        ' column.
        Dim PersonID As Short = GetDecID()
        If bar = "payment" Then
            check_RStemp()
            rstemp.Open("select * from payment", Cnn)
            ' The official receipt number in lblORNo becomes OR_no; the paid total and the date
            ' come from the labels as shown on the form.
            Cnn.Execute("INSERT INTO payment (OR_no, trans_code, trans_no, date_paid, total, payment_DeclarationID, payment_PersonID,NightAuditID) VALUES (" & lblORNo.Text & ", '" & Trans_Code & "', '" & Restaurant_Trans_No & "', '" & lbldate.Text & "', '" & lblTP.Text & "', " & PersonID & ", " & UserID & ", " & GetNewNightAuditID & " )")
            ' This form is disposed and the order form that opened it hidden; the order form disposes
            ' itself once this form's modal loop has ended (under Mono a modal loop whose form is disposed
            ' inside another modal loop never returns).
            Me.Dispose()
            frmRestaurant.Hide()
        ElseIf bar = "charge" Then
            check_RS()
            rs.Open("select * from charges", Cnn)
            ' The number in lblGNo is stored as room_trans_no, and the charge number c comes from
            ' Load's probe.
            Cnn.Execute("INSERT INTO charges (charge_no, room_trans_no, trans_code, trans_no, amount, charge_date, charges_DeclarationID, charges_PersonID,NightAuditID) VALUES (" & c & ", '" & lblGNo.Text & "', '" & Trans_Code & "', '" & Restaurant_Trans_No & "', '" & lblTP.Text & "', '" & lbldate.Text & "', " & PersonID & ", " & UserID & ", " & GetNewNightAuditID & ")")
            check_RS1()
            rs1.Open("select * from room_transaction", Cnn)
            ' total_charges is incremented in SQL by this order's total.
            ' For example, 500 already charged plus a 150 order gives 650.
            Cnn.Execute("update room_transaction set total_charges = total_charges + " & Str(CDec(lblTP.Text)) & " where  room_trans_no=" & Val(Room_Trans_No) & "")
            Me.Dispose()
            frmRestaurant.Hide()
        ElseIf bar = "c" Then
            If txtName.Text = "" Then
                ' Command1 stays disabled until txtName_TextChanged sees non-blank text.
                MsgBox("Please enter the Reference Name of the person who charges...", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "4LODGE")
                Command1.Enabled = False
            Else
                check_RS()
                rs.Open("select * from charges", Cnn)
                Cnn.Execute("INSERT INTO charges (charge_no, room_trans_no, trans_code, trans_no, reference_name, amount, charge_date, charges_DeclarationID, charges_PersonID,NightAuditID) VALUES (" & c & ", '" & lblGNo.Text & "', '" & Trans_Code & "', '" & Restaurant_Trans_No & "', '" & Replace(txtName.Text, "'", "''") & "', '" & lblTP.Text & "', '" & lbldate.Text & "', " & PersonID & ", " & UserID & ", " & GetNewNightAuditID & ")")
                check_RS1()
                rs1.Open("select * from room_transaction", Cnn)
                ' Unlike the "charge" branch, this writes the on-screen total from totalcharj as
                ' an absolute value instead of adding to the stored one.
                Cnn.Execute("update room_transaction set total_charges = " & totalcharj.Text & " where  room_trans_no=" & Val(Room_Trans_No) & "")
                Me.Dispose()
                frmRestaurant.Hide()
            End If
        End If
        ' Runs after every branch, including the blank-name case, so rs must be open here.
        rs.Requery(1)
    End Sub
    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        Dim result As Short
        result = MsgBox("Are you sure do you want to cancel this transaction, All details will be deleted. ", MsgBoxStyle.YesNo)
        If result = MsgBoxResult.Yes Then
            ' Detail lines are deleted before the order header; the text in txtsearch is used as
            ' the restaurant transaction number.
            Cnn.Execute("delete from restaurant_order_details where restaurant_trans_no = " & txtsearch.Text & "")
            Cnn.Execute("delete from restaurantorder where restaurant_trans_no = " & txtsearch.Text & "")
            rs.Requery(1)
            Me.Dispose()
            ' Returns the order form to its empty state so a new order can be entered.
            frmRestaurant.Command1.Text = "<< Cancel <<"
            frmRestaurant.cboGuestType.Visible = True
            frmRestaurant.lvtran.Items.Clear()
            frmRestaurant.LblTotal.Text = ""
            frmRestaurant.Command2.Visible = False
            frmRestaurant.amount = 0.0
            frmRestaurant.TotalAmount = 0.0
        End If
    End Sub
    Private Sub Restaurant2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        TransType = "Restaurant"

        ' Month and day only, e.g. 15 March gives "0315".
        datenow = VB6.Format(Today, "mmdd")
        ar = 0
        tp = 0
        Change = 0.0
        totcharj = 0.0
        check_RS()
        rs.Open("Select * from restaurant_order_details where restaurant_trans_no=" & Restaurant_Trans_No, Cnn)
        fill2()
        ' The probe starts at 1. An empty charges table leaves c at 1; otherwise numbers are tried
        ' upward until one has no row, e.g. rows 1, 2 and 4 give c = 3.
        c = 1
        check_RS2()
        rs2.Open("select * from charges", Cnn)
        While rs2.RecordCount <> 0
            check_RS2()
            c = c + 1
            rs2.Open("select * from charges where charge_no = " & c & "", Cnn)
        End While
        lblChargeNo.Text = c
        check_RS()
        rs.Open("select * from transaction_type", Cnn)
        ' MoveLast then MoveNext forces EOF, which ends the scan at the first matching
        ' description; if none matches, Trans_Code keeps its previous value.
        Do While Not rs.EOF
            If TransType = rs.Fields("Description").Value Then
                Trans_Code = rs.Fields("trans_code").Value
                rs.MoveLast()
                rs.MoveNext()
            Else
                rs.MoveNext()
            End If
        Loop

        ' Checking this option raises Option2_CheckedChanged, which reads lblTP and txtGID. Both
        ' must already be filled from the order before this line runs. A walk-in (guest number
        ' "0") has no stay to charge and is charged for confirmation under a reference name.
        If lblGNo.Text = "0" Then
            ' A walk-in has no stay balance, so the grand total is just the order total.
            totalcharj.Text = lblTP.Text
            Option3.Checked = True
        Else
            Option2.Checked = True
        End If
        Command1.Enabled = True
        ' lbldate supplies the date written by every insert in Command1_Click.
        lbldate.Text = Today
        ' Walk-ins keep the "c" mode set by Option3's handler.
        If lblGNo.Text <> "0" Then bar = "charge"

    End Sub
    Private Sub fill22()
        Dim i As Short
        Dim lvList As Object
        lvList.ListItems.Clear()
        lvList.Refresh()
        i = 1
        While Not rs.EOF
            lvList.Refresh()
            lvList.ListItems.Add()
            lvList.ListItems(i).Text = rs.Fields(0).Value
            lvList.ListItems(i).SubItems(1) = rs.Fields(1).Value
            lvList.ListItems(i).SubItems(2) = rs.Fields(2).Value
            lvList.ListItems(i).SubItems(3) = rs.Fields(3).Value
            i = i + 1
            rs.MoveNext()
        End While
    End Sub
    ''' <summary>
    ''' Payment mode clears any reference name typed under the "c" mode.
    ''' </summary>
    Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option1.CheckedChanged
        If eventSender.Checked Then
            bar = "payment"
            Frame1.Visible = True
            Command1.Enabled = True
            txtName.Text = ""

        End If
    End Sub
    ''' <summary>
    ''' Ignored for walk-ins, so a guest number of "0" can never enter "charge" mode through this
    ''' option.
    ''' </summary>
    Private Sub Option2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option2.CheckedChanged
        If eventSender.Checked And lblGNo.Text <> "0" Then
            bar = "charge"
            Frame4.Visible = True
            Frame1.Visible = False
            Dim chargeMode As Object = True
            check_RS1()
            Dim Guestno As Integer = CInt(txtGID)
            Command1.Enabled = True

            check_RS()
            rs.Open("select * from room_transaction where room_trans_no=" & Val(Room_Trans_No) & "", Cnn)
            ' Column 5 of the stay row is the balance that the order total is added to.
            tot.Text = rs.Fields(5).Value
            totcharj = rs.Fields(5).Value + lblTP.Text
            totalcharj.Text = totcharj
            Command1.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Command1 is disabled on entry, so a reference name must be typed before confirming.
    ''' </summary>
    Private Sub Option3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Option3.CheckedChanged
        If eventSender.Checked Then
            bar = "c"
            Frame2.Visible = True
            Frame1.Visible = False
            Frame4.Visible = False
            Command1.Enabled = False
        End If
    End Sub
    Private Sub txtName_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtName.TextChanged
        ' The empty string and any text of only whitespace count as blank here.
        If txtName.Text.Trim() = "" Then
            Command1.Enabled = False
        Else
            Command1.Enabled = True
        End If
    End Sub
    Private Sub txtsearch_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtsearch.TextChanged
        ' The text "tno" leaves the form unchanged.
        If txtsearch.Text = "tno" Then
        Else
            Try
                ' Or evaluates both sides, so rs must be open even when the text is empty; either
                ' case lists every order detail.
                If txtsearch.Text = "" Or rs.RecordCount = 0 Then
                    check_RS()
                    rs.Open("select * from restaurant_order_details", Cnn)
                    fill2()
                Else
                    check_RS()
                    ' The queries filter on Restaurant_Trans_No, not on the typed text; the text
                    ' only chooses this branch.
                    rs.Open("select * from restaurant_order_details where restaurant_trans_no = " & Restaurant_Trans_No, Cnn)
                    fill2()
                    check_RS1()
                    rs1.Open("select * from restaurantorder where restaurant_trans_no = " & Restaurant_Trans_No, Cnn)
                    If rs1.RecordCount <> 0 Then
                        ' restaurantorder columns by position: 3 is the order total, 1 the guest
                        ' number, 0 the receipt number.
                        lblTP.Text = rs1.Fields(3).Value
                        lblGNo.Text = rs1.Fields(1).Value
                        LblTotal.Text = FormatNumber(rs1.Fields(3).Value, 2)
                        lblORNo.Text = rs1.Fields(0).Value

                        ' A guest number of "0" can only be charged under a reference name; any
                        ' other can only be charged to its room.
                        If lblGNo.Text = "0" Then
                            Option2.Enabled = False
                            Option3.Enabled = True
                        Else
                            Option2.Enabled = True
                            Option3.Enabled = False
                        End If

                        check_RS2()
                        rs2.Open("select * from room_transaction where room_trans_no = " & Room_Trans_No, Cnn)
                        If rs2.RecordCount <> 0 Then
                            txtGID = rs2.Fields(2).Value
                            Dim guest_id As Object = rs2.Fields(3).Value
                            tot.Text = rs2.Fields(5).Value
                            ' E.g. a stay balance of 500 and an order of 150 give 650.
                            totalcharj.Text = CDec(rs2.Fields(5).Value) + CDec(lblTP.Text)
                        End If
                    End If
                End If
            Catch ex As Exception
                ' Any failure while loading blocks confirmation until the form is reloaded.
                MsgBox("There occured an error! " & ex.Message)
                Command1.Enabled = False
            End Try
        End If
    End Sub
    Private Sub fill2()
        ' Each caller opens rs on order detail rows just before this call.
        FillLines(lvtran)
    End Sub
    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' A negative return means no line was voided, and all totals are then left as they are.
        Dim s As Decimal = VoidSelectedLine(lvtran, "restaurantorder", "restaurant_order_details", "restaurant_trans_no", "food_no", Val(Restaurant_Trans_No))
        If s < 0 Then Exit Sub
        lblTP.Text = s
        LblTotal.Text = FormatNumber(s, 2)
        ' The grand total is rebuilt from the stay balance in tot, e.g. 500 plus a new order total
        ' of 120 gives 620; the order form's TotalAmount is updated to match.
        totcharj = Val(tot.Text) + s
        totalcharj.Text = totcharj
        frmRestaurant.TotalAmount = s
    End Sub
    Private Sub lvtran_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' A double-click on a line voids it exactly as Command3 does.
        Command3_Click(Command3, New System.EventArgs())
    End Sub
End Class
