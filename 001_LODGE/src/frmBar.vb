Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
''' <summary>
''' Bar order entry: double-click a liquor item to put it on the order of a stay (or a walk-in) with a
''' quantity, then Proceed writes the bar header and opens Bar2 to settle. Bar2 closes this form
''' after a save and resets Command1, cboGuestType, lvtran, Label8, amount and TotalAmount when the
''' order is cancelled. frmPool is this form over the swimming pool's items and order tables.
''' </summary>
Friend Class frmBar
    Inherits System.Windows.Forms.Form
    Public TotalAmount, amount As Decimal
    Dim btn As Integer
    Dim RoomTransNo As String
    ' The outlet: its items (the price in field PriceField) and its order tables Outlet and
    ' Outlet_details, keyed on Outlet_trans_no.
    Protected ItemTable As String = "liquor"
    Protected PriceField As Integer = 4
    Protected Outlet As String = "bar"

    Private Sub frmBar_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        TotalAmount = 0
        amount = 0
        lv.ListItems.Clear()
        check_RS()
        rs.Open("select * from " & ItemTable & " order by " & ItemTable & "_no asc", Cnn)
        Do While Not rs.EOF
            lst = lv.ListItems.Add(, , rs.Fields(0).Value)
            lst.SubItems(1) = CStr(rs.Fields(1).Value)
            lst.SubItems(2) = FormatNumber(rs.Fields(PriceField).Value, 2)
            rs.MoveNext()
        Loop
        ' The first transaction number with no header row.
        btn = 1
        check_RS1()
        rs1.Open("select * from " & Outlet & " where " & Outlet & "_trans_no = " & btn, Cnn)
        Do Until rs1.RecordCount = 0
            check_RS1()
            btn = btn + 1
            rs1.Open("select * from " & Outlet & " where " & Outlet & "_trans_no = " & btn, Cnn)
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
        Label8.Text = ""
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
        amount = Math.Round(CDec(QTY) * CDec(lv.SelectedItem.SubItems(2)), 2)
        TotalAmount = TotalAmount + amount
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Cnn
        cmd.CommandText = "insert into " & Outlet & "_details values(?,?,?,?)"
        cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adInteger, , , btn))
        cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adInteger, , , CInt(lv.SelectedItem.Text)))
        cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adCurrency, , , CDec(QTY)))
        cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adCurrency, , , amount))
        cmd.Execute()
        check_RS()
        rs.Open("select * from " & Outlet & "_details where " & Outlet & "_trans_no = " & btn, Cnn)
        lvtran.ListItems.Clear()
        Do While Not rs.EOF
            lst = lvtran.ListItems.Add(, , rs.Fields(1).Value)
            lst.SubItems(1) = FormatNumber(rs.Fields(2).Value, 2)
            lst.SubItems(2) = FormatNumber(rs.Fields(3).Value, 2)
            rs.MoveNext()
        Loop
        Label8.Text = FormatNumber(TotalAmount, 2)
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
            rs1.Open("select * from " & Outlet & " where " & Outlet & "_trans_no = " & btn, Cnn)
            If rs1.RecordCount = 0 Then
                cmd.CommandText = "insert into " & Outlet & " (" & Outlet & "_trans_no, room_trans_no, trans_date, total) values (?, ?, ?, ?)"
                cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adInteger, , , btn))
                cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adInteger, , , CInt(RoomTransNo)))
                cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adDBTimeStamp, , , Today))
                cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adCurrency, , , TotalAmount))
            Else
                cmd.CommandText = "update " & Outlet & " set total = ? where " & Outlet & "_trans_no = ?"
                cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adCurrency, , , TotalAmount))
                cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adInteger, , , btn))
            End If
            cmd.Execute()
            ' Bar2 (Pool2) searches on txtsearch only while the shared rs holds rows (its designer
            ' text has already searched once when it was made), so rs holds this order's lines first.
            Dim settle As Object
            If Outlet = "pool" Then settle = My.Forms.Pool2 Else settle = My.Forms.Bar2
            check_RS()
            rs.Open("select * from " & Outlet & "_details where " & Outlet & "_trans_no = " & btn, Cnn)
            settle.txtsearch.Text = CStr(btn)
            settle.ShowDialog()
        End If
    End Sub
End Class
