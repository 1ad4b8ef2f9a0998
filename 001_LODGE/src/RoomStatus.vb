Option Strict Off
Option Explicit On
''' <summary>
''' Room Status (menu action rptroomstatus): every room with its type and state (VACANT, OCCUPIED,
''' ...), and for an occupied room the guest and departure date of its current stay.
''' </summary>
Friend Class RoomStatus
    Inherits System.Windows.Forms.Form

    Private Sub RoomStatus_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        LoadRooms()
    End Sub

    Private Sub cmdRefresh_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRefresh.Click
        LoadRooms()
    End Sub

    Private Sub LoadRooms()
        Dim rsRooms As ADODB.Recordset
        Dim dt As New DataTable("RoomStatus")
        dt.Columns.Add("Room", GetType(String))
        dt.Columns.Add("Type", GetType(String))
        dt.Columns.Add("Status", GetType(String))
        dt.Columns.Add("Guest", GetType(String))
        dt.Columns.Add("Departure", GetType(String))
        rsRooms = getRSL("SELECT room.room_no, room_type.typeCode, room.status, guest.first_name, guest.last_name, room_transaction.lenght_of_stay FROM room LEFT JOIN room_type ON room_type.typeID = room.typeID LEFT JOIN room_transaction ON room_transaction.room_no = room.room_no AND room_transaction.status <> 1 LEFT JOIN guest ON guest.guest_id = room_transaction.guest_id ORDER BY room.room_no")
        Do While Not rsRooms.EOF
            dt.Rows.Add(rsRooms.Fields("room_no").Value, rsRooms.Fields("typeCode").Value & "", rsRooms.Fields("status").Value & "", Trim(rsRooms.Fields("first_name").Value & " " & rsRooms.Fields("last_name").Value), If(IsDBNull(rsRooms.Fields("lenght_of_stay").Value), "", Format(rsRooms.Fields("lenght_of_stay").Value, "yyyy/MM/dd")))
            rsRooms.MoveNext()
        Loop
        grdRooms.DataSource = dt
    End Sub

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
