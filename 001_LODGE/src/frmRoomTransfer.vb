' This form moves an open guest stay to another vacant room. On load it lists the open stays of
' room_transaction in lvtran and every room in lvroom, works out the counter c from the charges
' table, and finds the transaction code for "Room". A stay is chosen through cmbsearch and Combo1,
' by double-clicking lvtran, or from arrData when the form opens; that fills RTNo and the labels.
' Double-clicking a room in lvroom then runs the transfer through commands built by
' TransferCommand, and both lists are refreshed. fill and fillt read whatever rs1 and rs currently
' hold, so each caller opens the recordset with the needed query before calling them.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmRoomTransfer
	Inherits System.Windows.Forms.Form
	Dim totcharj As Short
	Dim ar As Short
	Dim tp As Short
	Dim Change As Short
	''' <summary>
	''' Title of the confirmation and result message boxes of the transfer, set to "Transfer" in
	''' Load.
	''' </summary>
	Dim ZenteBex As String 
	Dim TransType As String 
    ''' <summary>
    ''' Status ("OCCUPIED") is written to the target room, and StatusV ("VACANT") to the vacated
    ''' one; the target room must already read StatusV, compared in upper case.
    ''' </summary>
    Dim Status As String
Dim StatusV As String
	Public dept As String
	''' <summary>
	''' c holds the charge number found by the loop in Load.
	''' </summary>
	Public o As Short
	Public c As Short
	
	Public Sub New()
		MyBase.New()
		InitializeComponent()
		' lvroom_DblClick has no Handles clause, so this line is what connects it to the list.
		AddHandler lvroom.DblClick, AddressOf lvroom_DblClick
	End Sub
	
	
	''' <summary>
	''' The selected index picks which column of every room_transaction row fills Combo1: 0 takes
	''' field 2 (guest id), 1 field 3 (room no.), 2 field 0 (room trans. no.). Rows are not filtered
	''' by status or deduplicated, so checked-out stays and repeated values appear too.
	''' </summary>
	Private Sub cmbsearch_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbsearch.SelectedIndexChanged
        
        Try
            If cmbsearch.SelectedIndex = 0 Then
                'combo1
                Combo1.Items.Clear()
                lblRoomNo.Text = ""
                Call check_RS1()
                rs1.Open("select * from room_transaction", Cnn)
                
                Do While rs1.EOF = False
                    Combo1.Items.Add(rs1.Fields(2).Value)
                    rs1.MoveNext()
                Loop
            ElseIf cmbsearch.SelectedIndex = 1 Then
                Combo1.Items.Clear()
                lblRoomNo.Text = ""
                Call check_RS1()
                rs1.Open("select * from room_transaction", Cnn)
                
                Do While rs1.EOF = False
                    Combo1.Items.Add(rs1.Fields(3).Value)
                    rs1.MoveNext()
                Loop
            ElseIf cmbsearch.SelectedIndex = 2 Then
                Combo1.Items.Clear()
                lblRoomNo.Text = ""
                Call check_RS1()
                rs1.Open("select * from room_transaction", Cnn)
                
                Do While rs1.EOF = False
                    Combo1.Items.Add(rs1.Fields(0).Value)
                    rs1.MoveNext()
                Loop
            End If
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmRoomTransfer->cmbsearch_SelectedIndexChanged() !.. " & vbCrLf & ex.Message)
        End Try
    End Sub
	
	
	''' <summary>
	''' The branch is chosen by cmbsearch.Text, not by index, so the texts "Guest ID", "Room No."
	''' and "Room Trans. No." must match the combo items exactly. For guest id and trans. no., CLng
	''' throws on non-numeric text and the Catch reports it.
	''' </summary>
	Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged
        
        Try
            If cmbsearch.Text = "Guest ID" Then
                Call check_RS()                    
                rs.Open("Select * from room_transaction where room_transaction.guest_id = " & CLng(Combo1.Text), Cnn)
                
                ' Only the first matching row fills the labels, while fillt then lists every
                ' matching open row. With no match, the labels and lvtran keep their previous
                ' contents.
                If rs.RecordCount > 0 Then
                    RTNo.Text = VB.IIf(IsDbNull(rs.Fields(0).Value), "", rs.Fields(0).Value) 'Roomtransno
                    lblRoomNo.Text = VB.IIf(IsDbNull(rs.Fields(3).Value), "", rs.Fields(3).Value) 'roomno
                    TransDate.Text = VB.IIf(IsDbNull(rs.Fields(1).Value), "", rs.Fields(1).Value)
                    lblGNo.Text = VB.IIf(IsDbNull(rs.Fields(2).Value), "", rs.Fields(2).Value) 'guestid
                    Call fillt()
                End If
            ElseIf cmbsearch.Text = "Room No." Then
                Call check_RS()                    
                ' Room numbers are text, so apostrophes are doubled before quoting, e.g. 12'A
                ' becomes '12''A'.
                rs.Open("Select * from room_transaction where room_transaction.room_no = '" & Replace(Combo1.Text, "'", "''") & "'", Cnn)
                
                If rs.RecordCount > 0 Then
                    RTNo.Text = VB.IIf(IsDbNull(rs.Fields(0).Value), "", rs.Fields(0).Value) 'Roomtransno
                    lblRoomNo.Text = VB.IIf(IsDbNull(rs.Fields(3).Value), "", rs.Fields(3).Value) 'roomno
                    TransDate.Text = VB.IIf(IsDbNull(rs.Fields(1).Value), "", rs.Fields(1).Value)
                    lblGNo.Text = VB.IIf(IsDbNull(rs.Fields(2).Value), "", rs.Fields(2).Value) 'guestid
                    Call fillt()
                End If
            ElseIf cmbsearch.Text = "Room Trans. No." Then
                Call check_RS()                    
                rs.Open("Select * from room_transaction where room_transaction.room_trans_no = " & CLng(Combo1.Text), Cnn)
                
                If rs.RecordCount > 0 Then
                    RTNo.Text = VB.IIf(IsDbNull(rs.Fields(0).Value), "", rs.Fields(0).Value) 'Roomtransno
                    lblRoomNo.Text = VB.IIf(IsDbNull(rs.Fields(3).Value), "", rs.Fields(3).Value) 'roomno
                    TransDate.Text = VB.IIf(IsDbNull(rs.Fields(1).Value), "", rs.Fields(1).Value)
                    lblGNo.Text = VB.IIf(IsDbNull(rs.Fields(2).Value), "", rs.Fields(2).Value) 'guestid
                    Call fillt()                    
                End If
            End If
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmRoomTransfer->Combo1_SelectedIndexChanged() !.. " & vbCrLf & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Lists rs1 from its current position to the end: field 0 becomes the item text and fields 1-3
    ''' the subitems. lvroom_DblClick uses the item text as the room number, so rs1 must be opened
    ''' on the room table.
    ''' </summary>
    Sub fill()
        Try
            Dim i As Short
            lvroom.ListItems.Clear()
            Do While rs1.EOF = False
                lst = lvroom.ListItems.Add(, , rs1.Fields(0))
                For i = 1 To 3
                    lst.SubItems(i) = rs1.Fields(i).Value
                Next
                rs1.MoveNext()
            Loop
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmRoomTransfer->fill() !.. " & vbCrLf & ex.Message)
        End Try
    End Sub
	
	
	''' <summary>
	''' Reloads every open stay into lvtran, undoing a narrower list left by Combo1, lvtran or
	''' arrData.
	''' </summary>
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Try
            Call check_RS()        
            rs.Open("Select * from room_transaction ", Cnn)
            
            Call fillt()
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmRoomTransfer->Command1_Click() !.. " & vbCrLf & ex.Message)
        End Try
    End Sub

	
	Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		Me.Dispose()
	End Sub
	
	
	''' <summary>
	''' Order matters here: rs is opened before fillt, and rs1 before fill. Each Open is preceded by
	''' its check_ call.
	''' </summary>
	Private Sub frmRoomTransfer_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            TransType = "Room"
            Status = "OCCUPIED"
            StatusV = "VACANT"
            ZenteBex = "Transfer"
            Call check_RS()
            rs.Open("Select * from room_transaction ", Cnn)
            
            Call fillt()
            Call check_RS1()        
            rs1.Open("select * from room order by room_no asc", Cnn)
            Call fill()
            ' c ends as the first charge_no from 2 upward with no row, or stays 1 if charges is
            ' empty. For example, rows 1, 2 and 3 give c = 4, and a lone row 5 gives c = 2.
            c = 1
            Call check_RS2()        
            rs2.Open("select * from charges", Cnn)
            
            Do While rs2.RecordCount <> 0

                Call check_RS2()
                c = c + 1
                rs2.Open("select * from charges where charge_no = " & c, Cnn)
                
            Loop
            
            '-  Get the transaction name
            Call check_RS()        
            rs.Open("select * from transaction_type", Cnn)
            
            ' On the first row whose Description equals TransType exactly, MoveLast then MoveNext
            ' put rs at EOF, which ends the loop. If no row matches, Label12 is left unchanged.
            Do While rs.EOF = False
                If TransType = rs.Fields("Description").Value Then
                    Label12.Text = rs.Fields("trans_code").Value
                    rs.MoveLast()
                    rs.MoveNext()
                Else
                    rs.MoveNext()
                End If
            Loop
            Label7.Text = Today
            dept = "Room Transaction"

            ' A value at arrData(nRow, nCol) is taken as a room trans. no. and preselects that
            ' stay. Setting index 1 first runs cmbsearch_SelectedIndexChanged, which fills Combo1
            ' with room numbers.
            If Not arrData Is Nothing Then
                If arrData(nRow, nCol) <> "" Then
                    cmbsearch.SelectedIndex = 1
                    If cmbsearch.Text = "Room No." Then 
                        Call check_RS()
                        ' CLng raises an error on non-numeric text, and the Catch below reports
                        ' it.
                        rs.Open("Select * from room_transaction where room_transaction.room_trans_no = " & CLng(arrData(nRow, nCol)),
                        Cnn)
                        ' The DataTable gives the first row's values by column name. Non-null
                        ' values are assumed, since these lines have no IsDBNull checks.
                        With RsToDataTable(rs, "temp")
                            If .Rows.Count > 0 Then
                                Combo1.Text = .Rows(0).Item("room_no")
                                Dim rTransNo As Integer = .Rows(0).Item("room_trans_no")
                                RTNo.Text = rTransNo.ToString : TransDate.Text = .Rows(0).Item("room_trans_date")
                                lblGNo.Text = .Rows(0).Item("guest_id") : lblRoomNo.Text = .Rows(0).Item("room_no")
                            End If
                        End With
                        ' fillt reads rs from its current position, so the same query is opened
                        ' again before listing that stay.
                        Call check_RS()
                        rs.Open("Select * from room_transaction where room_transaction.room_trans_no = " & CLng(arrData(nRow, nCol)),
                        Cnn)
                        Call fillt()
                    End If
                    End If
                End If
            Exit Sub
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmRoomTransfer->frmRoomTransfer_Load() !.. " & vbCrLf & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Loads the stay double-clicked in lvtran. Its item text is the trans. no. and subitem 3 is
    ''' the room no., which goes into Combo1 after cmbsearch is switched to room numbers.
    ''' </summary>
    Private Sub lvtran_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvtran.DblClick
        Try
            ' OrElse keeps CLng from running on a missing selection or empty text. Non-numeric
            ' text still throws, and the Catch reports it.
            If lvtran.SelectedItem Is Nothing OrElse lvtran.SelectedItem.Text = "" OrElse CLng(lvtran.SelectedItem.Text) <= 0 Then
                MsgBox("Select Room to Transfer...", MsgBoxStyle.Information)
            Else
                cmbsearch.SelectedIndex = 1
                If cmbsearch.Text = "Room No." Then
                    Combo1.Text = lvtran.SelectedItem.SubItems(3)
                    Call check_RS()
                    rs.Open("Select * from room_transaction where room_transaction.room_trans_no = " & CLng(lvtran.SelectedItem.Text), Cnn)
                    ' Unlike the Combo1 lookup, these fields are read without IsDBNull checks.
                    If Not rs.EOF Then
                        RTNo.Text = rs.Fields(0).Value 'Roomtransno
                        TransDate.Text = rs.Fields(1).Value
                        lblGNo.Text = rs.Fields(2).Value 'guestid
                        lblRoomNo.Text = rs.Fields(3).Value 'roomno
                    End If
                    Call fillt()
                End If
            End If
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmRoomTransfer->lvtran_DblClick() !.. " & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Lists the open stays of rs (fields 0-3: trans. no., date, guest id, room no., then the
    ''' charges so far) in lvtran; a stay already checked out cannot be transferred and is left out.
    ''' </summary>
    Sub fillt()
        Try
            Dim i As Short
            lvtran.ListItems.Clear()
            Do While rs.EOF = False
                If rs.Fields("status").Value <> 1 Then
                    lst = lvtran.ListItems.Add(, , rs.Fields(0))
                    For i = 1 To 3
                        lst.SubItems(i) = VB.IIf(IsDBNull(rs.Fields(i).Value), "", rs.Fields(i).Value)
                    Next
                    ' total_charges is shown with two decimals, e.g. 1500 becomes 1,500.00 where
                    ' commas group thousands.
                    lst.SubItems(4) = FormatNumber(rs.Fields("total_charges").Value, 2)
                End If
                rs.MoveNext()
            Loop
            ' Label4 copies lblRoomNo, so callers set lblRoomNo before fillt to show the current
            ' room.
            Label4.Text = lblRoomNo.Text
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmRoomTransfer->fillt() !.. " & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The transfer: the stay in RTNo leaves its room for the vacant room double-clicked in lvroom.
    ''' The stay, its rates and its nights not yet audited take the new room; the old room becomes
    ''' VACANT, the new one OCCUPIED, and room_transfer keeps the stay's number. Charges hang on the
    ''' stay number and so move with it.
    ''' </summary>
    Private Sub lvroom_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Try
            If lvroom.SelectedItem Is Nothing Then Exit Sub
            ' RTNo is filled only by the Combo1 lookup, the lvtran double-click or arrData in
            ' Load, so a stay must be chosen first.
            If Not IsNumeric(RTNo.Text) Then
                MsgBox("Select the guest to transfer first...", MsgBoxStyle.Information)
                Exit Sub
            End If
            Dim newRoom As String = lvroom.SelectedItem.Text
            Dim oldRoom As String
            Call check_RStemp()
            ' The stay's status and room are read again from the database rather than from the
            ' labels. An unknown number is treated as checked out.
            rstemp.Open("select * from room_transaction where room_trans_no = " & CLng(RTNo.Text), Cnn)
            If rstemp.RecordCount = 0 OrElse rstemp.Fields("status").Value = 1 Then
                MsgBox("This guest has already checked out...", MsgBoxStyle.Information)
                Exit Sub
            End If
            oldRoom = rstemp.Fields("room_no").Value
            If newRoom = oldRoom Then
                MsgBox("The guest is already in room " & newRoom & "...", MsgBoxStyle.Information)
                Exit Sub
            End If
            Call check_RStemp()
            ' A null status becomes "" through & "", so it fails the VACANT test, as does a room
            ' number with no row.
            rstemp.Open(TransferCommand("select status from room where room_no = ?", newRoom))
            If rstemp.RecordCount = 0 OrElse UCase(rstemp.Fields("status").Value & "") <> StatusV Then
                MsgBox("Room " & newRoom & " is not vacant...", MsgBoxStyle.Information)
                Exit Sub
            End If
            If MsgBox("Transfer the guest in room " & oldRoom & " to room " & newRoom & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, ZenteBex) = MsgBoxResult.No Then Exit Sub

            ' The six statements run one after another on Cnn. If one throws, those before it stay
            ' applied and the Catch reports the error.
            TransferCommand("update room_transaction set room_no = ? where room_trans_no = ?", newRoom, CLng(RTNo.Text)).Execute()
            TransferCommand("update room_transaction_rate set room_no = ? where room_trans_no = ?", newRoom, CLng(RTNo.Text)).Execute()
            ' Only nights not yet audited (room_night_audit_done = 0) move to the new room;
            ' audited nights keep the old one.
            TransferCommand("update room_transaction_night_audit set room_no = ? where room_trans_no = ? and room_night_audit_done = 0", newRoom, CLng(RTNo.Text)).Execute()
            TransferCommand("update room set status = ? where room_no = ?", StatusV, oldRoom).Execute()
            TransferCommand("update room set status = ? where room_no = ?", Status, newRoom).Execute()
            TransferCommand("insert into room_transfer (room_trans_no) values (?)", CLng(RTNo.Text)).Execute()
            ' Label6.Text is the text placed between the two rooms, e.g. "101" & Label6.Text &
            ' "205 (12)".
            AuditTrack(oldRoom & Label6.Text & newRoom & " (" & RTNo.Text & ")")

            ' Set before fillt so Label4 shows the new room. Both lists are reloaded so the old
            ' room shows as vacant and the stay under its new room.
            lblRoomNo.Text = newRoom
            Call check_RS()
            rs.Open("Select * from room_transaction ", Cnn)
            Call fillt()
            Call check_RS1()
            rs1.Open("select * from room order by room_no asc", Cnn)
            Call fill()
            MsgBox("Room " & oldRoom & Label6.Text & newRoom, MsgBoxStyle.Information, ZenteBex)
            frmMain.fillCal()
        Catch ex As Exception
            MsgBox("There occured an error!.. " & ex.Message)
            WriteLog("There occured an error in frmRoomTransfer->lvroom_DblClick() !.. " & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A text command on Cnn whose "?" markers take the values in order (text or number).
    ''' </summary>
    Private Function TransferCommand(ByVal sql As String, ByVal ParamArray values() As Object) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Cnn
        cmd.CommandText = sql
        For Each value As Object In values
            If TypeOf value Is String Then
                ' Text goes as adVarWChar sized to its length, but never below 1: "205" gives 3,
                ' and "" gives 1, since ADO needs a positive size for this type.
                cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(value), 1), value))
            Else
                ' Every other value goes as adInteger, a 4-byte signed integer, so a Long from
                ' CLng must fit in that range.
                cmd.Parameters.Append(cmd.CreateParameter(, ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , value))
            End If
        Next
        ' The command is returned unexecuted, so callers either call Execute or pass it to
        ' rstemp.Open.
        Return cmd
    End Function

End Class
