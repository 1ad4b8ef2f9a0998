' Lists rooms with their type, status and adult capacity in the LV list view, and routes the add,
' edit, delete and close buttons. On load, the shared rs recordset is opened over the room table,
' and fill builds the list from a separate rstemp query. Add and edit both open the modal
' frmRoomData after setting mowd; edit also pre-fills and locks the selected room number. Delete
' runs only when three lookup queries find no rows for the room, then requeries rs and rebuilds
' the list. Each handler logs exceptions through WriteLog instead of raising them.
Option Strict Off
Option Explicit On

Friend Class frmRoom
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds "add" or "edit", set just before frmRoomData is shown.
    ''' </summary>
    Public mowd As String
    Private Sub frmRoom_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call check_RS()
        ' rs stays open for the form's lifetime, and the delete path requeries it after removing a
        ' row.
        rs.Open("select * from room order by room_no asc", Cnn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
        Call fill()
    End Sub
    Sub fill()
        Try
            Dim lvar As ListViewItem
            Dim sql As String
            Call check_RStemp()
            LV.Items.Clear()
            ' The inner join drops any room whose typeID has no row in room_type, so such rooms
            ' never appear; ORDER BY 1 sorts by room_no.
            sql = "SELECT room.room_no, room_type.typeDesc, room.status, room.maxAdult FROM room_type INNER JOIN room ON room_type.typeID = room.typeID ORDER BY 1"
            rstemp.Open(sql, Cnn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
            ' An empty result leaves the list cleared.
            If rstemp.RecordCount <> 0 Then
                rstemp.MoveFirst()
                Do While Not rstemp.EOF
                    ' The subitems follow this order: type description, status, max adults.
                    lvar = New ListViewItem(rstemp.Fields(0).Value.ToString, 0)
                    lvar.SubItems.Add(rstemp.Fields(1).Value)
                    lvar.SubItems.Add(rstemp.Fields("status").Value)
                    lvar.SubItems.Add(rstemp.Fields("maxAdult").Value)
                    rstemp.MoveNext()
                    LV.Items.Add(lvar)
                Loop
            End If
        Catch ex As Exception
            Call WriteLog("There occured some error while Loading data_frmRoom_Fill " + System.Environment.NewLine + ex.Message)
        End Try
    End Sub
    Private Sub lv_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LV.DoubleClick
        Try
            mowd = "edit"
            ' With no row selected, SelectedItems(0) throws; the catch logs it and the dialog is
            ' not opened.
            frmRoomData.data(0).Text = LV.SelectedItems(0).Text
            frmRoomData.data(0).ReadOnly = True
            frmRoomData.Text1.Visible = False
            Call frmRoomData.fillType()
            frmRoomData.ShowDialog(Me)
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmRoom_lv_DblClick " + System.Environment.NewLine + ex.Message)
        End Try
    End Sub
    Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles BtnAdd.Click, BtnClose.Click, Btndelete.Click, BtnEdit.Click
        Try
            ' Buttons are told apart by their Tag string, so a Tag outside these four cases does
            ' nothing.
            Select Case DirectCast(eventSender, Button).Tag
                Case "Add"
                    mowd = "add"
                    mowd = "add"
                    frmRoomData.ShowDialog()
                Case "Edit"
                    lv_DblClick(LV, New System.EventArgs())
                Case "Trash"
                    check_RStemp()
                    ' Replace doubles any single quote so the room number stays one SQL literal,
                    ' e.g. A'1 is sent as 'A''1'.
                    rstemp.Open("select * from room_transaction where room_no = '" + Replace(LV.SelectedItems(0).Text, "'", "''") + "'", Cnn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
                    If rstemp.RecordCount > 0 Then
                        MsgBox("This room cannot be deleted due to reservation-records.", MsgBoxStyle.Critical, "Reservations")
                        Return
                    End If
                    check_RStemp()
                    rstemp.Open("select * from room_reservation where room_no = '" + Replace(LV.SelectedItems(0).Text, "'", "''") + "'", Cnn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
                    If rstemp.RecordCount > 0 Then
                        MsgBox("This room cannot be deleted due to reservation-records.", MsgBoxStyle.Critical, "Reservations")
                        Return
                    End If
                    check_RStemp()
                    rstemp.Open("select * from archive where room_no = '" + Replace(LV.SelectedItems(0).Text, "'", "''") + "'", Cnn, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockUnspecified)
                    If rstemp.RecordCount > 0 Then
                        MsgBox("This room cannot be deleted due to reservation-records.", MsgBoxStyle.Critical, "Transactions")
                        Return
                    End If
                    ' Reached only when room_transaction, room_reservation and archive all return
                    ' no rows for this room.
                    If MsgBox("Are you sure you want to delete Room " + LV.SelectedItems(0).Text, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Cnn.Execute("delete from room where room_no = '" + Replace(LV.SelectedItems(0).Text, "'", "''") + "'")
                        ' The requery drops the deleted room from rs, then fill redraws the list.
                        rs.Requery(1)
                        fill()
                    End If
                Case "Close"
                    ' Dispose closes the form and releases it rather than just hiding it.
                    Me.Dispose()
            End Select
        Catch ex As Exception
            Call WriteLog("There occured some error while Loading data_frmRoom_Toolbar1_ButtonClick " + System.Environment.NewLine + ex.Message)
        End Try
    End Sub
End Class
