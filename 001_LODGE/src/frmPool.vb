Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
''' <summary>
''' Pool order entry: double-click a swimming-pool item to put it on the order of a stay (or a walk-in) with a
''' quantity, then Proceed writes the pool header and opens Pool2 to settle. Pool2 closes this form
''' after a save and resets Command1, cboGuestType, lvtran, Label99, total and Gtotal when the
''' order is cancelled.
''' </summary>
Friend Class frmPool
    Inherits System.Windows.Forms.Form
    Public Gtotal, total As Decimal
    Dim btn As Integer
    Dim RoomTransNo As String

    Private Sub frmPool_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Gtotal = 0
        total = 0
        lv.ListItems.Clear()
        check_RS()
        rs.Open("select * from swimmingpool order by swimmingpool_no asc", Cnn)
        Do While Not rs.EOF
            lst = lv.ListItems.Add(, , rs.Fields(0).Value)
            lst.SubItems(1) = CStr(rs.Fields(1).Value)
            lst.SubItems(2) = FormatNumber(rs.Fields(2).Value, 2)
            rs.MoveNext()
        Loop
        ' The first pool transaction number with no header row.
        btn = 1
        check_RS1()
        rs1.Open("select * from pool where pool_trans_no = " & btn, Cnn)
        Do Until rs1.RecordCount = 0
            check_RS1()
            btn = btn + 1
            rs1.Open("select * from pool where pool_trans_no = " & btn, Cnn)
        Loop
        Label5.Text = CStr(btn)
        l.ListItems.Clear()
        check_RS2()
        rs2.Open("select * from room_transaction where status<>1 order by room_trans_no", Cnn)
        Do While Not rs2.EOF
            lst = l.ListItems.Add(, , rs2.Fields("room_trans_no").Value)
            lst.SubItems(1) = CStr(rs2.Fields("room_no").Value)
            check_RStemp()
            rstemp.Open("select last_name, first_name from guest where guest_id = " & CLng(rs2.Fields("guest_id").Value), Cnn)
            If rstemp.RecordCount > 0 Then lst.SubItems(2) = rstemp.Fields(0).Value & ", " & rstemp.Fields(1).Value
            rs2.MoveNext()
        Loop
        cboGuestType.SelectedIndex = 0
        Command1.Text = "<< Cancel <<"
        Label99.Text = ""
    End Sub

    Private Sub cboGuestType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboGuestType.SelectedIndexChanged
        ' A walk-in is kept under room transaction 0.
        If cboGuestType.SelectedIndex = 1 Then
            RoomTransNo = "0"
            l.Enabled = False
        Else
            RoomTransNo = ""
            l.Enabled = True
        End If
    End Sub

    Private Sub l_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles l.ClickEvent
        If Not l.SelectedItem Is Nothing Then RoomTransNo = l.SelectedItem.Text
    End Sub

    Private Sub lv_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lv.DblClick
        Dim QTY As String
        If RoomTransNo = "" Then
            MsgBox("Please choose a customer...", MsgBoxStyle.Information)
            Exit Sub
        End If
        If lv.SelectedItem Is Nothing Then Exit Sub
        QTY = InputBox("Please enter the quantity.. ", lv.SelectedItem.SubItems(1))
        If QTY = "" Then Exit Sub
        If Not IsNumeric(QTY) OrElse CDec(QTY) <= 0 Then
            MsgBox("The quantity you entered is invalid...", MsgBoxStyle.Information)
            Exit Sub
        End If
        total = Math.Round(CDec(QTY) * CDec(lv.SelectedItem.SubItems(2)), 2)
        Gtotal = Gtotal + total
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Cnn
        cmd.CommandText = "insert into pool_details values(?,?,?,?)"
        cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adInteger, , , btn))
        cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adInteger, , , CInt(lv.SelectedItem.Text)))
        cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adCurrency, , , CDec(QTY)))
        cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adCurrency, , , total))
        cmd.Execute()
        check_RS()
        rs.Open("select * from pool_details where pool_trans_no = " & btn, Cnn)
        lvtran.ListItems.Clear()
        Do While Not rs.EOF
            lst = lvtran.ListItems.Add(, , rs.Fields(1).Value)
            lst.SubItems(1) = FormatNumber(rs.Fields(2).Value, 2)
            lst.SubItems(2) = FormatNumber(rs.Fields(3).Value, 2)
            rs.MoveNext()
        Loop
        Label99.Text = FormatNumber(Gtotal, 2)
        ' Later items stay on the same customer.
        Command1.Text = ">> Proceed >>"
        cboGuestType.Visible = False
        l.Enabled = False
    End Sub

    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        If Command1.Text = "<< Cancel <<" Then
            Me.Dispose()
        ElseIf Command1.Text = ">> Proceed >>" Then
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = Cnn
            check_RS1()
            rs1.Open("select * from pool where pool_trans_no = " & btn, Cnn)
            If rs1.RecordCount = 0 Then
                cmd.CommandText = "insert into pool (pool_trans_no, room_trans_no, trans_date, total) values (?, ?, ?, ?)"
                cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adInteger, , , btn))
                cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adInteger, , , CInt(RoomTransNo)))
                cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adDBTimeStamp, , , Today))
                cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adCurrency, , , Gtotal))
            Else
                cmd.CommandText = "update pool set total = ? where pool_trans_no = ?"
                cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adCurrency, , , Gtotal))
                cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adInteger, , , btn))
            End If
            cmd.Execute()
            ' Pool2 searches on txtsearch only while the shared rs holds rows (its designer text has
            ' already searched once when it was made), so rs holds this order's lines first.
            Dim settle As Pool2 = My.Forms.Pool2
            check_RS()
            rs.Open("select * from pool_details where pool_trans_no = " & btn, Cnn)
            settle.txtsearch.Text = CStr(btn)
            settle.ShowDialog()
        End If
    End Sub
End Class
