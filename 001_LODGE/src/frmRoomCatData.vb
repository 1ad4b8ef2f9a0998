' Shows and saves one room category, a row of room_type, in a dialog. In edit mode, loading reads
' the row for lngRoomCatID into the text boxes and the disabled check box. Saving goes through
' AddEdit, which validates, inserts or updates with parameters from NewRoomTypeCommand, writes
' audit entries and clears blnAdd. The close button saves and then refreshes the category list
' and, by CallInt, a caller's combo. The rates button saves and then opens the rate form on a
' found or newly inserted room_rate row.
Option Strict Off
Option Explicit On
Imports ADODB
Friend Class frmRoomCatData
	Inherits System.Windows.Forms.Form
	Dim RoomCode As Short
	''' <summary>
	''' Last loaded or saved type code; CheckChanges compares the text box against it before AddEdit
	''' overwrites it.
	''' </summary>
	Public strCode As String
	Public RoomCate As String
    ''' <summary>
    ''' Selects which caller's combo is reloaded on close (1 for frmRoomData, 2 for
    ''' frmRoomRateData), and is passed on to the rate form.
    ''' </summary>
    Public CallInt As Integer
    ''' <summary>
    ''' True until the category is first saved; AddEdit sets it False after saving, so a second save
    ''' updates the row instead of inserting again.
    ''' </summary>
    Public blnAdd As Boolean
    ''' <summary>
    ''' Result of the last validation; AddEdit resets it to False on any exception, and click
    ''' handlers check it after AddEdit to decide whether to go on.
    ''' </summary>
    Dim blnValid As Boolean
    ''' <summary>
    ''' typeID of the row loaded when the form opens in edit mode.
    ''' </summary>
    Public lngRoomCatID As Integer

    Private Sub gigamit_nana_choi()
        MsgBox("Room Number Already Exist! Please enter another Room Number", MsgBoxStyle.Critical)
    End Sub

    Private Sub Command2_Click()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the row whose typeID is in _data_0 and checks the box when type_disbaled is true,
    ''' clearing it otherwise; errors are only logged.
    ''' </summary>
    Sub fillType()
        Try
            check_RS2()
            rs2.Open("select * from room_type where typeID = " & Val(_data_0.Text), Cnn)

            Dim typeID As Object
            typeID = rs2.Fields("typeID").value
            chkDisabled.CheckState = IIf(rs2.Fields("type_disbaled").value, 1, 0)
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmRoomCatData_fillType" & Environment.NewLine & ex.Message)
        End Try
    End Sub

    Private Sub cmdAccomodationRates_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAccomodationRates.Click
        Try
            ' Saving first means _data_0 holds a typeID before any rate lookup or insert.
            AddEdit()
            If blnValid Then
                Dim lngRateID As Integer
                Dim RateDesc As String
                If Not blnAdd Then
                    If rs2.State = 1 Then rs2.Close()
                    ' The first matching row's first and sixth columns are taken as the rate ID
                    ' and its description.
                    rs2.Open("SELECT * FROM room_Rate Where TypeID = " & Val(_data_0.Text), Cnn)
                    If rs2.RecordCount <> 0 Then
                        lngRateID = rs2(0).Value
                        RateDesc = rs2(5).Value
                    Else
                        ' With no rate for this category, a default rate is created, valid from
                        ' today to tomorrow (Today.ToOADate + 1) and usable on all seven days. Its
                        ' ID is then read back from the insert.
                        Cnn.Execute("INSERT INTO room_rate (rateFromDate,rateToDate,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue,rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat) VALUES ('" & Today & "', '" & System.Date.FromOADate(Today.ToOADate + 1) & "'," & 1 & ", " & 1 & ", " & 1 & ", " & 1 & ", " & 1 & ", " & 1 & ", " & 1 & ")")
                        check_RStemp()
                        ' @@IDENTITY gives the last identity value generated on this connection,
                        ' here the inserted room_rate row's ID.
                        rstemp.Open("SELECT @@IDENTITY AS id", Cnn) 'UPDATE Rate ID HERE
                        lngRateID = rstemp.Fields("id").value
                    End If
                Else
                    Cnn.Execute("INSERT INTO room_rate (rateFromDate,rateToDate,rateAvailToUseSun,rateAvailToUseMon,rateAvailToUseTue,rateAvailToUseWed,rateAvailToUseThu,rateAvailToUseFri,rateAvailToUseSat) VALUES ('" & Today & "', '" & System.Date.FromOADate(Today.ToOADate + 1) & "'," & 1 & ", " & 1 & ", " & 1 & ", " & 1 & ", " & 1 & ", " & 1 & ", " & 1 & ")")
                    check_RStemp()
                    rstemp.Open("SELECT @@IDENTITY AS id", Cnn) 'UPDATE Rate ID HERE
                    lngRateID = rstemp.Fields("id").value
                End If

                ' The rate form is loaded and its combo filled before the room type is selected,
                ' receives the rate ID in _data_3, and has its description locked to this
                ' category's description.
                With frmRoomRateData
                    .Loading = True
                    .LoadCombo()
                    ._data_3.Text = lngRateID
                    .CallInt = CallInt
                    .ComboRoomType.SelectedValue = Val(Me._data_0.Text)
                    .rNo = Val(Me._data_0.Text)
                    .fillType()
                    ._data_0.Text = Me._data_1.Text
                    .blnAdd = False
                    .Text = "Update Rate Information: " & _data_2.Text
                    .TxtDesctiption.Text = _data_2.Text
                    .TxtDesctiption.Enabled = False
                    .cmdLoadRoomCategories.Visible = False
                    ' Shown modally over frmMain, so this handler waits until the rate form
                    ' closes.
                    .ShowDialog(frmMain)
                End With
            End If
        Catch ex As Exception
            MsgBox("There occured some error while loading!" & Environment.NewLine & ex.Message)
            WriteLog("There occured some error while Loading data_frmRoomCatData_cmdAccomodationRates_Click" & Environment.NewLine & ex.Message)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        ' If validation fails or the save throws, the form stays open and nothing is refreshed.
        AddEdit()
        If Not blnValid Then Exit Sub
        frmRoomCat.fill()
        If CallInt = 1 Then frmRoomData.LoadCombo()
        If CallInt = 2 Then frmRoomRateData.LoadCombo()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Builds a command whose three positional ? markers take the code, description and disabled
    ''' state in that order, so the SQL passed in must list them the same way. Math.Max keeps each
    ''' text parameter's size at least 1, e.g. an empty description gives size 1 rather than 0.
    ''' </summary>
    Private Function NewRoomTypeCommand(ByVal sql As String) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Cnn
        cmd.CommandText = sql
        cmd.Parameters.Append(cmd.CreateParameter("typeCode", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(Me._data_1.Text)), Me._data_1.Text))
        cmd.Parameters.Append(cmd.CreateParameter("typeDesc", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, Len(Me._data_2.Text)), Me._data_2.Text))
        ' CheckState becomes 1 when checked and 0 when unchecked.
        cmd.Parameters.Append(cmd.CreateParameter("typeDisabled", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 4, CInt(Me.chkDisabled.CheckState)))
        Return cmd
    End Function

    ''' <summary>
    ''' Saves only when ValidData passes; any exception is logged and clears blnValid so callers
    ''' stop. Afterward strCode and RoomCate hold the saved text, which the next CheckChanges
    ''' compares against.
    ''' </summary>
    Private Sub AddEdit()
        Try
            If ValidData() = True Then
                If blnAdd Then
                    'HANDLE ADD
                    check_RStemp()
                    rstemp.Open("select * from room_type", Cnn)
                    NewRoomTypeCommand("INSERT INTO room_type (typeCode,typeDesc,type_disbaled) VALUES (?, ?, ?)").Execute()
                    AuditTrack(userLogin & " has created room category '" & _data_2.Text & "'")
                Else
                    'HANDLE EDIT and UPDATE
                    NewRoomTypeCommand("update room_type set typeCode = ?, typeDesc = ?, type_disbaled = ? where typeID = " & Val(Me._data_0.Text)).Execute()
                    ' Runs before strCode and RoomCate are overwritten below, so it still compares
                    ' with the previous values.
                    CheckChanges()
                End If
                If blnAdd Then
                    check_RS2()
                    ' The highest typeID is taken as the new row's ID and written to _data_0, so
                    ' later updates and the rate lookup target it.
                    rs2.Open("select Max(typeID) as MaxTypeID from room_type ", Cnn)
                    Me._data_0.Text = rs2(0).Value
                End If
                ' From here on, every save from this form updates the same row.
                blnAdd = False
                strCode = _data_1.Text
                RoomCate = _data_2.Text
            End If
            Exit Sub
        Catch ex As Exception
            blnValid = False
            WriteLog("There occured some error while Loading data_frmRoomCatData_AddEdit" & Environment.NewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the code, then the description; the first empty one gets a message and focus.
    ''' blnValid and the result are True only when both are filled.
    ''' </summary>
    Private Function ValidData() As Boolean
        blnValid = False
        ValidData = False
        If Me._data_1.Text = "" Then
            MsgBox("Please enter the Type Code...", MsgBoxStyle.Information)
            Me._data_1.Focus()
        ElseIf Me._data_2.Text = "" Then
            MsgBox("Please enter the Type Description...", MsgBoxStyle.Information)
            Me._data_2.Focus()
        Else
            blnValid = True
            ValidData = blnValid
        End If
        Exit Function
    End Function

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Dispose()
    End Sub

    Private Sub frmRoomCatData_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' In add mode nothing is read, so the fields stay as they are.
        If blnAdd = False Then
            DisplayForEdit()
        End If
    End Sub

    ''' <summary>
    ''' Takes the first three columns as ID, code and description; with no matching row the fields
    ''' stay unchanged. Setting strCode and RoomCate here makes later audit entries compare against
    ''' the loaded values.
    ''' </summary>
    Private Sub DisplayForEdit()
        Try
            check_RStemp()
            rstemp.Open("SELECT * FROM room_type Where TypeID = " & lngRoomCatID, Cnn)
            If rstemp.RecordCount <> 0 Then
                _data_0.Text = rstemp(0).Value
                strCode = rstemp(1).Value
                RoomCate = rstemp(2).Value
                _data_1.Text = strCode
                _data_2.Text = RoomCate
                fillType()
            End If
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmRoomCatData_DisplayForEdit" & Environment.NewLine & ex.Message)
        End Try
    End Sub

    Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged
        ' Copies Text1 into _data_0, which the SQL statements read as the typeID.
        _data_0.Text = Text1.Text
    End Sub

    ''' <summary>
    ''' Accepts digit keys and characters with code 8 or below, such as backspace; the rest are
    ''' marked handled so they are not typed. E.g. '5' (53) falls within 48 to 57 and passes, while
    ''' 'a' (97) is blocked.
    ''' </summary>
    Private Sub Text1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If KeyAscii >= Keys.D0 And KeyAscii <= Keys.D9 Or KeyAscii <= 8 Then
        Else
            KeyAscii = 0
        End If

        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    ''' <summary>
    ''' Saves without AddEdit: it repeats ValidData's checks, picks insert or update from
    ''' frmRoomCat.mowd instead of blnAdd, and writes no audit entry.
    ''' </summary>
    Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxMSComctlLib.IToolbarEvents_ButtonClickEvent)
        Select Case eventArgs.button.Key
            Case "Cancel"
                Me.Close()
            Case "Update"
                If Me._data_1.Text = "" Then
                    MsgBox("Please enter the Type Code...", MsgBoxStyle.Information)
                    Me._data_1.Focus()
                    Exit Sub
                End If
                If Me._data_2.Text = "" Then
                    MsgBox("Please enter the Type Description...", MsgBoxStyle.Information)
                    Me._data_2.Focus()
                    Exit Sub
                End If
                If frmRoomCat.mowd = "add" Then
                    check_RStemp()
                    rstemp.Open("select * from room_type", Cnn)
                    NewRoomTypeCommand("INSERT INTO room_type (typeCode,typeDesc,type_disbaled) VALUES (?, ?, ?)").Execute()
                ElseIf frmRoomCat.mowd = "edit" Then
                    NewRoomTypeCommand("update room_type set typeCode = ?, typeDesc = ?, type_disbaled = ? where typeID = " & Val(Me._data_0.Text)).Execute()
                End If
                ' Requeries the shared rs recordset before the category list is refilled.
                rs.Requery(1)
                frmRoomCat.fill()
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Writes one audit entry per changed field, code first and then description, comparing the
    ''' text boxes with strCode and RoomCate; an edit that changes neither logs nothing.
    ''' </summary>
    Private Sub CheckChanges()
        Dim ival As Integer = 0
        Dim changes As String
        Dim user_changes As String
        With Me
            If strCode <> _data_1.Text Then
                changes = " Room Category Code : from " & strCode & " to  " & _data_1.Text
                user_changes = userLogin & " has  changed " & changes
                AuditTrack(user_changes)
            End If
            If RoomCate <> _data_2.Text Then
                changes = " Category Description : from " & RoomCate & " to  " & _data_2.Text
                user_changes = userLogin & " has changed " & changes
                AuditTrack(user_changes)
            End If
        End With
    End Sub
End Class
