' Creates and edits room rate records. On load in add mode it fills the room-type list, sets a
' default date range, inserts a starting room_rate row and shows that row's identity in _data_3.
' The option buttons record the chosen rate type in iRType. The toolbar handler checks the
' entries, adds or updates a room row depending on frmRoom.mowd, then refreshes frmRoom and
' closes. The Loading flag keeps combo events from changing rNo until setup has finished.
Option Strict Off
Option Explicit On

Partial Friend Class frmRoomRateData
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' While Loading is True, nothing happens, so binding the list during load does not overwrite
    ''' rNo. After that, rNo takes the typeID of the selected item.
    ''' </summary>
    Private Sub Combo2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComboRoomType.SelectedIndexChanged
        Dim dtbl As DataTable
        If Loading = True Then Exit Sub
        If IsNothing(ComboRoomType.SelectedItem) Then Exit Sub
        rNo = ComboRoomType.SelectedValue
    End Sub

    Private Sub frmRoomRateData_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            If blnAdd = True Then
                Me.Text = "Create Rate Information"
                LoadCombo()
                rNo = ComboRoomType.SelectedValue
                _data_0.TabIndex = 0
                ComboRoomType.TabIndex = 1
                dtFrom.Value() = Today
                dtTo.Value() = DateAdd(DateInterval.Year, 1, Today)
                chkVat.Checked = True
                ' The new row runs from today to the next day (OLE date plus 1), not the one-year
                ' range shown in dtFrom and dtTo. All seven weekday availability flags are set to
                ' 1.
                Cnn.Execute("INSERT INTO room_rate (rateFromDate,rateToDate,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue,rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat)" & " VALUES ('" & Today & "', '" & System.Date.FromOADate(Today.ToOADate + 1) & "', " & 1 & ", " & 1 & ", " & 1 & ", " & 1 & ", " & 1 & ", " & 1 & ", " & 1 & ")")

                Call check_RStemp()
                ' The identity of the row just inserted above on this connection is read back,
                ' and it is shown in _data_3.
                rstemp.Open("SELECT @@IDENTITY AS id", Cnn)
                _data_3.Text = rstemp("id").Value
            Else
                _data_0.TabIndex = 0
                ComboRoomType.TabIndex = 1
            End If
            ' Loading is cleared only after setup succeeds. If an exception is caught first,
            ' Loading keeps its earlier value.
            Loading = False
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmRoomRateData_Load" & Environment.NewLine & ex.Message)
            MsgBox("There occured some error while loading the rate data." & Environment.NewLine & ex.Message)
        End Try
	End Sub
    ''' <summary>
    ''' Reads room types ordered by typeID and binds them as a DataTable. Each item shows typeDesc
    ''' and carries typeID as its value, which the SelectedIndexChanged handler stores in rNo.
    ''' </summary>
    Public Sub LoadCombo()
        Dim dtbl As DataTable
        ComboRoomType.DataSource = Nothing
        Call check_RS2()
        rs2.Open("select typeID, typeDesc from room_type order by typeID", Cnn)
        dtbl = RsToDataTable(rs2, "temp")
        ComboRoomType.DataSource = Nothing
        ComboRoomType.DataSource = dtbl
        ComboRoomType.DisplayMember = "typeDesc"
        ComboRoomType.ValueMember = "typeID"

    End Sub
    ''' <summary>
    ''' Rate type codes are daily 0, weekly 1, monthly 2 and package 3. Only the button that becomes
    ''' checked writes a code, because CheckedChanged also fires on the button being unchecked.
    ''' </summary>
    Private Sub optDaily_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optDaily.CheckedChanged
        If eventSender.Checked Then
            iRType = 0
        End If
    End Sub
	
	
	Private Sub optMonthly_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optMonthly.CheckedChanged
		If eventSender.Checked Then
			iRType = 2
		End If
	End Sub
	
	Private Sub optPackage_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optPackage.CheckedChanged
		If eventSender.Checked Then
			iRType = 3
		End If
	End Sub
	
	Private Sub optWeekly_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optWeekly.CheckedChanged
		If eventSender.Checked Then
			iRType = 1
		End If
	End Sub

    Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TxtDesctiption.TextChanged
        ' The description is copied into _data_0, the field the Update action checks and saves as
        ' room_no.
        _data_0.Text = TxtDesctiption.Text

    End Sub

    Private Sub Text1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles TxtDesctiption.KeyPress
        ' Only a NUL character (code 0) is swallowed; every other key passes through.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub
	Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxMSComctlLib.IToolbarEvents_ButtonClickEvent)
		Dim tempAdoData As Object
		Dim tempRS As Object
		Dim strPic As String

		
		' With errors resumed, a failing statement is skipped, so a failed insert or update still
		' reaches Requery, fill and Dispose.
		On Error Resume Next
		
		'Select Case
		Select Case eventArgs.button.Key
			Case "Cancel"
				Me.Dispose()
            ' Requires _data_0 and Combo1 to be non-empty. In add mode a room is inserted only if
            ' no row already has that room_no. In edit mode only the room's typeID is changed.
            Case "Update"
                RoomCode = 0
                If _data_0.Text = "" Then

                    MsgBox("Please enter the room number...")
                    TxtDesctiption.Focus()
                    Exit Sub
                ElseIf Combo1.Text = "" Then

                    MsgBox("Please select the room type...")
                    TxtDesctiption.Focus()
                    Exit Sub
                ElseIf _data_0.Text = "" Then
                End If
                If frmRoom.mowd = "add" Then
                    Call check_RStemp()
                    ' Single quotes are doubled, so a number typed as A'1 is matched as the
                    ' literal A'1.
                    rstemp.Open("select * from room where room_no = '" & Replace(Me._data_0.Text, "'", "''") & "'", Cnn)
                    If rstemp.RecordCount > 0 Then
                    Else
                        Cnn.Execute("INSERT INTO room (room_no,typeID,rate,status)" & " VALUES ('" & Replace(_data_0.Text, "'", "''") & "', " & sNo & ", '" & 0 & "', '" & Replace(_data_3.Text, "'", "''") & "')")
                    End If
                ElseIf frmRoom.mowd = "edit" Then
                    Cnn.Execute("update room set typeID = " & sNo & " where room_no = '" & Replace(Me._data_0.Text, "'", "''") & "'")
                End If
                ' The shared recordset and frmRoom's display are refreshed before this form is
                ' disposed.
                rs.Requery(1)
                frmRoom.fill()

                Me.Dispose()
            Case Else
        End Select
		
	End Sub
	Private Sub txtDateTo_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs)
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)


		' Only backspace (8) survives; any other key becomes 0 and is then marked handled, so
		' typed characters never reach the box.
		If KeyAscii <> 8 Then
			KeyAscii = 0
		End If


		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

	End Sub
End Class
