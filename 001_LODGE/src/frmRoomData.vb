' Adds or edits one row of the room table and can link that room to a customer. fillType reads the
' row for the room number held in data(0), fills the controls, and saves the loaded values in the
' strRoom* fields. cmdClose_Click checks the input, then inserts or updates the row depending on
' frmRoom.mowd. In edit mode, CheckChanges compares the saved values with the current controls and
' writes an audit entry for each one that differs. The link and unlink buttons write to the room
' row straight away, without waiting for the main save.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb


Friend Class frmRoomData
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Set to 0 at the start of each save.
	''' </summary>
	Dim RoomCode As Short
	Dim arrR As Object
	''' <summary>
	''' Holds the typeID read by fillType, with DBNull read as 0, and is used to select the matching
	''' entry in Combo1.
	''' </summary>
	Dim rNo As Object
	Dim sNo As String
    ''' <summary>
    ''' Index into cmbHKType as loaded from HKType: 0 Per Stay, 1 Per Night, 2 Per Week, in the
    ''' order LoadCombo inserts them.
    ''' </summary>
    Dim iHKType As Short
    ''' <summary>
    ''' Room kind stored in roomType: 0 guest room, 1 function room, 2 parking bay. fillType sets
    ''' it, and the three option button handlers update it when the user changes the choice.
    ''' </summary>
    Dim iRType As Short
    Dim fLoading As Boolean
    ''' <summary>
    ''' The strRoom* fields hold the values shown when the room was loaded. CheckChanges compares
    ''' them with the controls after an edit, so they must be set by fillType before the user makes
    ''' changes.
    ''' </summary>
    Dim strRoomNo As String
    Dim strRoomType As String
    Dim strRoomHSSCD As String
    Dim strRoomHAAmt As String
    Dim strRoomAggreementType As String
    Dim strRoomCategory As String
    Dim strRoomMaxAdults As String
    Dim strRoomOwner As String

    Dim Roomtype As String
	
	Private Sub Command2_Click()
		Dispose()
	End Sub
	
	
	''' <summary>
	''' Loads the room whose number is in data(0) into the form. LoadCombo has to run first, because
	''' Combo1 needs its data source before SelectedValue can select the room's type.
	''' </summary>
	Sub fillType()
        Try
            LoadCombo()
            check_RS2()
            rs2.Open(RoomCommand("select * from room where room_no = ?", data.Item(0).Text))
            rNo = IIf(IsDBNull(rs2.Fields("typeID").Value), 0, rs2.Fields("typeID").Value)

            ' Combo1.Text is read right after the value is set, so the category name saved for
            ' auditing is the description bound to that typeID.
            Combo1.SelectedValue = rNo
            strRoomCategory = Combo1.Text
            If rs2.Fields("CustomerLinked").Value = True Then
                lblLink.Text = "Linked"
            End If
            ' Text2 holds the linked CustomerID, with 0 when none is set. The link code below and
            ' the link buttons read it from there.
            Text2.Text = IIf(IsDBNull(rs2.Fields("CustomerID").Value), 0, rs2.Fields("CustomerID").Value)

            txtMaxAdult.Text = IIf(IsDBNull(rs2.Fields("maxAdult").Value), 1, rs2.Fields("maxAdult").Value)
            txtLocation.Text = IIf(IsDBNull(rs2.Fields("Location").Value), "", rs2.Fields("Location").Value)

            strRoomMaxAdults = txtMaxAdult.Text

            strRoomNo = data.Item(0).Text

            ' roomColor holds an OLE colour number. When it is missing, black is used, converted
            ' to OLE form and back so both branches give the same type.
            lblColor.BackColor = ColorTranslator.FromOle(IIf(IsDBNull(rs2.Fields("roomColor").Value), ColorTranslator.ToOle(System.Drawing.Color.Black), rs2.Fields("roomColor").Value))

            ' The labels start with a space so that they match, character for character, the
            ' labels CheckChanges builds from the option buttons. Otherwise every edit would log a
            ' room type change.
            If rs2.Fields("roomType").Value = 0 Then
                optGR.Checked = True
                strRoomType = " Guest Room"
            End If
            If rs2.Fields("roomType").Value = 1 Then
                optFR.Checked = True
                strRoomType = " Function Room"
            End If
            If rs2.Fields("roomType").Value = 2 Then
                optPB.Checked = True
                strRoomType = " Parking Bay"
            End If
            iRType = CShort(rs2.Fields("roomType").Value)
            ' When ownerID is 0, the label shows 0 as well, so in every case the label holds the
            ' stored owner ID. The saves convert it back with CShort.
            lblOwner.Text = IIf(rs2.Fields("ownerID").Value = 0, 0, rs2.Fields("ownerID").Value)

            chkDisabled.CheckState = IIf(rs2.Fields("room_disabled").Value, 1, 0)

            'Housing Keeping ********************************************

            'Setting HKSheetChangeDays

            txtHKSheetDay.Text = IIf(IsDBNull(rs2.Fields("HKSheetChangeDays").Value), 0, rs2.Fields("HKSheetChangeDays").Value)
            strRoomHSSCD = txtHKSheetDay.Text

            txtHKAmount.Text = FormatNumber(IIf(IsDBNull(rs2.Fields("HKAmount").Value), 0, rs2.Fields("HKAmount").Value), 2)
            strRoomHAAmt = txtHKAmount.Text

            ' The stored HKType is used directly as the combo index, so it must be 0, 1 or 2 to
            ' match the three items LoadCombo inserts.
            iHKType = IIf(IsDBNull(rs2.Fields("HKType").Value), 0, rs2.Fields("HKType").Value)
            cmbHKType.SelectedIndex = iHKType
            strRoomAggreementType = cmbHKType.Text

            'Housing Keeping ********************************************

            If openConnection_Pricing() And lblLink.Text = "Linked" Then

                ' The customer name is shown only when the row is flagged as linked and the
                ' pricing connection can be opened. The name is then looked up through the main
                ' connection by the room's CustomerID. If no customer is found, or that connection
                ' fails, the label shows an error text instead of the name.
                If openConnection() Then
                    check_RStemp()

                    rstemp = getRS("select * from Customer WHERE CustomerID = " & rs2.Fields("CustomerID").Value)

                    If rstemp.RecordCount <> 0 Then
                        lblLink.Text = "Linked to " & rstemp.Fields("Customer_InvoiceName").Value
                    Else
                        lblLink.Text = "Error in Link : Couldn't find Customer."
                    End If
                Else
                    lblLink.Text = "Error in Link : Cannot connect to 4POS."
                End If
            End If
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmRoomData_fillType " & Environment.NewLine & ex.Message)
        End Try
	End Sub
	
	''' <summary>
	''' Saves the form. Room number, room type and the three numeric boxes are checked in order, and
	''' the first failure shows a message, moves focus there and stops. After a successful add or
	''' edit, the room list is refreshed and the form closes.
	''' </summary>
	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Dim strSql As String

        Try
            RoomCode = 0
            If data.Item(0).Text = "" Then
                MsgBox("Please enter the room number...")
                Text1.Focus()
                Exit Sub
            End If
            If Combo1.Text = "" Then
                MsgBox("Please select the room type...")
                Combo1.Focus()
                Exit Sub
            End If
            If data.Item(0).Text <> "" Then

            End If
            '------------------
            If Not IsNumeric(txtMaxAdult.Text) Then
                MsgBox("Please enter the valid number for Max Adult(s).", MsgBoxStyle.Information, "4LODGE")
                txtMaxAdult.Focus()
                Exit Sub
            End If
            If Not IsNumeric(txtHKSheetDay.Text) Then
                MsgBox("Please enter the valid number for House Keeping Sheet Change Days.", MsgBoxStyle.Information, "4LODGE")
                txtHKSheetDay.Focus()
                Exit Sub
            End If
            If Not IsNumeric(txtHKAmount.Text) Then
                MsgBox("Please enter the valid House Keeping Agreement Amount.", MsgBoxStyle.Information, "4LODGE")
                txtHKAmount.Focus()
                Exit Sub
            End If

            Dim HKType As Integer
            ' When nothing is selected, type 0 is used.
            If Combo1.SelectedValue = Nothing Then
                Roomtype = CStr(0)
            Else
                Roomtype = CStr(Combo1.SelectedValue)
            End If

            ' SelectedIndex is copied as it is, so the saved HKType is the position of the chosen
            ' item.
            If cmbHKType.SelectedIndex = 0 Then
                HKType = 0
            Else
                HKType = cmbHKType.SelectedIndex

            End If

            '---------------------------------------------------------------
            '---------------------------------------------------------------
            If frmRoom.mowd = "add" Then
                ' Adding is refused if a row with this room number already exists. The same
                ' parameterised lookup is used as in fillType.
                check_RStemp()
                rstemp.Open(RoomCommand("select * from room where room_no = ?", data.Item(0).Text))
                If rstemp.RecordCount > 0 Then
                    MsgBox("Room Number " & data.Item(0).Text & " Already Exist! Please enter another Room Number", MsgBoxStyle.Critical)
                    data.Item(0).Focus()
                    Exit Sub
                End If
                ' The room number, the status from data(3) and the trimmed location are bound to
                ' the three ? markers in that order. The other values are written into the SQL
                ' text. The colour is stored as its OLE number inside quotes.
                RoomCommand("INSERT INTO room (room_no,typeID,status,maxAdult,HKSheetChangeDays,HKAmount,HKType,ownerID,roomColor,roomType,room_disabled,Location)  VALUES (?, " &
                            Roomtype & ", ?, " & CShort(txtMaxAdult.Text) & ", " & CShort(txtHKSheetDay.Text) & ", " & CDec(txtHKAmount.Text) & ", " & HKType & ", " & CShort(IIf(lblOwner.Text = "", 0, lblOwner.Text)) & ", '" & ColorTranslator.ToOle(lblColor.BackColor) & "', " & iRType & ", " & chkDisabled.CheckState & ",?)",
                            data.Item(0).Text, data.Item(3).Text, Trim(txtLocation.Text)).Execute()

                AuditTrack((userLogin & " has created room No '" & data.Item(0).Text & "'"))
            ElseIf frmRoom.mowd = "edit" Then

                ' Location is the first ? and room_no is the second, matching the order of the
                ' RoomCommand arguments. CustomerID and CustomerLinked are not changed here; only
                ' the link and unlink actions change them.
                RoomCommand("update room set Location=?, typeID = " & Roomtype & ", maxAdult = " & CShort(txtMaxAdult.Text) & ", HKSheetChangeDays = " & CShort(txtHKSheetDay.Text) & ", HKAmount = " & CDec(txtHKAmount.Text) & ", HKType = " & HKType & ", ownerID = " & CShort(IIf(lblOwner.Text = "", 0, lblOwner.Text)) & ", roomColor = '" & ColorTranslator.ToOle(lblColor.BackColor) & "', roomType = " & iRType & ", room_disabled = " & chkDisabled.CheckState & " where room_no = ?",
                            Trim(txtLocation.Text), data.Item(0).Text).Execute()

                ' Runs after the update so that audit entries are written only once the save has
                ' succeeded. Add mode writes a single creation entry instead.
                CheckChanges()

            End If
            ' rs and frmRoom.fill refresh the room list before this form is disposed, so the list
            ' shows the saved row.
            rs.Requery(1)
            frmRoom.fill()
            Dispose()
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmRoomData_cmdClose_Click " & Environment.NewLine & ex.Message)
        End Try
    End Sub
    Private Sub cmdColor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdColor.Click
        ' If the dialog is cancelled or raises an error, the current colour is kept.
        On Error Resume Next
        If CD.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        If Err.Number Then Exit Sub
        'Set GP color to backcolor
        lblColor.BackColor = CD.Color
    End Sub
	
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Dispose()
    End Sub
	
    ''' <summary>
    ''' Links the room to a customer picked from frmCustomerList. It needs the pricing connection.
    ''' If Text2 still reads 0 after the list call, nothing is written. The room row is updated at
    ''' once, and the customer name is then read through the pricing connection for the label.
    ''' </summary>
    Private Sub cmdLink_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLink.Click
        Try
            If openConnection_Pricing() Then
                frmCustomerList.loadItem(0)
                If Text2.Text = 0 Then
                    Exit Sub
                End If

                ' CShort limits the customer ID to the Short range; a larger ID throws, and the
                ' Catch reports and logs it.
                RoomCommand("update room set CustomerID = " & CShort(Text2.Text) & ", CustomerLinked = 1 where room_no = ?", data.Item(0).Text).Execute()

                check_RStemp()
                rstemp = getRS_Pricing("select * from Customer WHERE CustomerID = " & Text2.Text)

                lblLink.Text = "Linked to " & rstemp.Fields("Customer_InvoiceName").Value
            Else
                MsgBox("You are not connected to the 4LODGE server! This task can only be performed if you are connected to the server. Please contact your System Administrator.", MsgBoxStyle.Exclamation, "4POS Connection Error")
            End If
        Catch ex As Exception
            MsgBox("There occured some error while Linking Debtor!.." & ex.Message)
            WriteLog("There occured some error while Linking customer_frmRoomData_cmdLink_Click " & Environment.NewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the room category form modally, with frmMain as owner and CallInt set to 1 before it
    ''' is shown.
    ''' </summary>
    Private Sub cmdLoadRoomTypes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLoadRoomTypes.Click
        With frmRoomCat
            .CallInt = 1
            .ShowDialog(frmMain)
        End With
    End Sub

    Private Sub cmdUnlink_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUnlink.Click
        On Error Resume Next
        ' Writes immediately. The label only changes if the update succeeded.
        RoomCommand("update room set CustomerID = 0, CustomerLinked = 0 where room_no = ?", data.Item(0).Text).Execute()
        If Err.Number Then
            MsgBox("There occured some error while Un-Linking Debtor!.." & Err.Description)
            WriteLog("There occured some error while Un-Linking customer_frmRoomData_cmdUnlink_Click " & Environment.NewLine & Err.Description)
            Exit Sub
        End If
        lblLink.Text = "Not Linked"
    End Sub

    ''' <summary>
    ''' In add mode, the form starts with the type list and default values: one adult, a sheet
    ''' change every 1 day, 0.00 amount, Per Stay. In edit mode, only the tab order is set here; the
    ''' values come from fillType.
    ''' </summary>
    Private Sub frmRoomData_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            If frmRoom.mowd = "add" Then
                LoadCombo()
                Text1.TabIndex = 0
                Combo1.TabIndex = 1
                txtMaxAdult.Text = 1
                txtHKSheetDay.Text = 1
                txtHKAmount.Text = "0.00"
                cmbHKType.SelectedIndex = 0
            ElseIf frmRoom.mowd = "edit" Then
                data(0).TabIndex = 0
                Combo1.TabIndex = 1
            End If

            ' Shows whether the pricing database can be reached, and from which path. The link
            ' actions depend on this connection.
            If openConnection_Pricing() Then
                lblDB.Text = "Connected!"
                lblDBLoc.Text = serverPathPricing
            End If
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmRoomData_Load" & Environment.NewLine & ex.Message)
        End Try
	End Sub
	
	''' <summary>
	''' Binds Combo1 to the room_type table through rs2, showing typeDesc and using typeid as the
	''' value that is saved as typeID. The item count check stops fillType from adding the three
	''' cmbHKType items a second time when LoadCombo runs again.
	''' </summary>
	Sub LoadCombo()
        check_RS2()
        Dim sqlDA As New OleDbDataAdapter
        Dim dataS As New DataSet
        rs2.Open("select * from room_type Order by typeid", Cnn)
        dataS.Tables.Add(RsToDataTable(rs2, "room_type"))
        Combo1.DataSource = dataS.Tables("room_type")
        Combo1.DisplayMember = "typeDesc"
        Combo1.ValueMember = "typeid"

        If cmbHKType.Items.Count = 0 Then
        cmbHKType.Items.Insert(0, "Per Stay")
        cmbHKType.Items.Insert(1, "Per Night")
        cmbHKType.Items.Insert(2, "Per Week")
        End If

    End Sub

    ''' <summary>
    ''' The three option handlers keep iRType in step with the chosen room kind, and the saves write
    ''' iRType to roomType. The Checked test skips the event raised for the button being unchecked.
    ''' </summary>
    Private Sub optFR_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFR.CheckedChanged
        If eventSender.Checked Then
            iRType = 1
        End If
    End Sub
	
	Private Sub optGR_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optGR.CheckedChanged
		If eventSender.Checked Then
            iRType = 0
        End If
	End Sub
	
	Private Sub optPB_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optPB.CheckedChanged
		If eventSender.Checked Then
            iRType = 2
        End If
	End Sub

    ''' <summary>
    ''' Every query uses data(0) as the room number, so this keeps it equal to what is typed in
    ''' Text1.
    ''' </summary>
    Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged
        data.Item(0).Text = Text1.Text
    End Sub

    ''' <summary>
    ''' Typed spaces are ignored by marking the key as handled, so a room number cannot be typed
    ''' with spaces.
    ''' </summary>
    Private Sub Text1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Space
                KeyAscii = 0
            Case Else
        End Select

        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
	
	''' <summary>
	''' Toolbar version of Cancel and Update. Update runs only the room number and type checks,
	''' inserts only room_no, typeID, a rate of '0' and status, or updates only typeID. In add mode,
	''' an existing room number ends the handler without a message.
	''' </summary>
	Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxMSComctlLib.IToolbarEvents_ButtonClickEvent)
        Try
            Select Case eventArgs.button.Key
                Case "Cancel"
                    Dispose()
                Case "Update"
                    RoomCode = 0

                    If data.Item(0).Text = "" Then
                        MsgBox("Please enter the room number...")
                        Text1.Focus()
                        Exit Sub
                    End If
                    If Combo1.Text = "" Then
                        MsgBox("Please select the room type...")
                        Text1.Focus()
                        Exit Sub
                    End If
                    If data.Item(0).Text <> "" Then

                    End If
                    '-------------------------
                    '---------------------------------------------------------------
                    '---------------------------------------------------------------
                    If frmRoom.mowd = "add" Then
                        check_RStemp()
                        rstemp.Open(RoomCommand("select * from room where room_no = ?", data.Item(0).Text))
                        If rstemp.RecordCount > 0 Then
                            Exit Sub
                        End If
                        RoomCommand("INSERT INTO room (room_no,typeID,rate,status) VALUES (?, " & Combo1.SelectedValue & ", '" & 0 & "', ?)", _
                                    data.Item(0).Text, data.Item(3).Text).Execute()

                    ElseIf frmRoom.mowd = "edit" Then


                        RoomCommand("update room set typeID = " & Combo1.SelectedValue & " where room_no = ?", data.Item(0).Text).Execute()

                    End If
                    rs.Requery(1)
                    frmRoom.fill()
                    Dispose()
                    Exit Sub
            End Select
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmRoomData_Toolbar1_ButtonClick" & Environment.NewLine & ex.Message)
        End Try
	End Sub
	
	''' <summary>
	''' Toolbar version of linking a debtor. It works like cmdLink_Click but does not check the
	''' pricing connection first, and it reads the customer name through getRS instead of
	''' getRS_Pricing.
	''' </summary>
	Private Sub Toolbar2_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxMSComctlLib.IToolbarEvents_ButtonClickEvent)
        Try
            Select Case eventArgs.button.Key
                Case "Link Debtor"
                    frmCustomerList.loadItem(0)
                    If Text2.Text = 0 Then
                        Exit Select
                    End If

                    RoomCommand("update room set CustomerID = " & CShort(Text2.Text) & ", CustomerLinked = 1 where room_no = ?", data.Item(0).Text).Execute()

                    check_RStemp()
                    rstemp = getRS("select * from Customer WHERE CustomerID = " & Text2.Text)

                    lblLink.Text = "Linked to " & rstemp.Fields("Customer_InvoiceName").Value
            End Select
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmRoomData_Toolbar2_ButtonClick" & Environment.NewLine & ex.Message)
        End Try
	End Sub
	
	''' <summary>
	''' Toolbar version of unlinking. Err is not checked after the update, so the label changes to
	''' Not Linked whether or not the update succeeded.
	''' </summary>
	Private Sub Toolbar3_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxMSComctlLib.IToolbarEvents_ButtonClickEvent)
        On Error Resume Next
        Select Case eventArgs.button.Key
            Case "Un-Link"
                RoomCommand("update room set CustomerID = 0, CustomerLinked = 0 where room_no = ?", data.Item(0).Text).Execute()
                lblLink.Text = "Not Linked"
        End Select
	End Sub
	
    ''' <summary>
    ''' MyGotFocus and MyLostFocus are called only when the box holds text. The 2 passed on leave
    ''' matches the two decimals fillType uses when showing the amount.
    ''' </summary>
    Private Sub txtHKAmount_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtHKAmount.Enter
        If txtHKAmount.Text <> "" Then MyGotFocus(txtHKAmount)
    End Sub

    Private Sub txtHKAmount_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtHKAmount.Leave
        If txtHKAmount.Text <> "" Then MyLostFocus(txtHKAmount, 2)
    End Sub

    ''' <summary>
    ''' Writes one audit entry for each edited field whose current value differs from the value
    ''' fillType saved. For example, if Max Adults goes from "2" to "3" for room 101, the entry
    ''' reads "... has changed Maximum Adults : from 2 to 3 for room '101'". The comparisons are on
    ''' text, so "5" and "5.00" count as different.
    ''' </summary>
    Private Sub CheckChanges()
        Dim strNewCat As String
        Dim strNChange As String
        Dim strNewHSSCD As String
        Dim strNewHAAmt As String
        Dim strNewAggreementType As String
        Dim strNewMaxAdults As String
        Dim strNewOwner As String
        Dim strRType As String

        Try
            'Check category-------------------------------------------------------------------------------------
            If strRoomCategory <> Combo1.Text Then
                strNewCat = " Room Category : from " & strRoomCategory & " to  " & Combo1.Text & " for room '" & data.Item(0).Text & "'"
                AuditTrack((userLogin & " has changed " & strNewCat))
            End If
            '----------------------------------------------------------------------------------------------------

            If strRoomHSSCD <> txtHKSheetDay.Text Then
                strNewHSSCD = " Housing Keeping Agreement Sheet Change Days  : from " & strRoomHSSCD & " to  " & txtHKSheetDay.Text & " for room '" & data.Item(0).Text & "'"
                AuditTrack((userLogin & " has changed " & strNewHSSCD))
            End If

            If strRoomHAAmt <> txtHKAmount.Text Then
                strNewHAAmt = " Housing Keeping Aggreement Amount : from " & strRoomHAAmt & " to  " & txtHKAmount.Text & " for room '" & data.Item(0).Text & "'"
                AuditTrack((userLogin & " has changed " & strNewHAAmt))
            End If

            If strRoomAggreementType <> cmbHKType.Text Then
                strNewAggreementType = " Housing Keeping Agreement Type  : from " & strRoomAggreementType & " to  " & cmbHKType.Text & " for room '" & data.Item(0).Text & "'"
                AuditTrack((userLogin & " has changed " & strNewAggreementType))
            End If

            If strRoomMaxAdults <> txtMaxAdult.Text Then
                strNewMaxAdults = " Maximum Adults  : from " & strRoomMaxAdults & " to  " & txtMaxAdult.Text & " for room '" & data.Item(0).Text & "'"
                AuditTrack((userLogin & " has changed " & strNewMaxAdults))
            End If

            ' The room type label is rebuilt from the option buttons, using the same leading-space
            ' labels as fillType, so an unchanged type compares equal.
            If optGR.Checked Then strRType = " Guest Room"
            If optFR.Checked Then strRType = " Function Room"
            If optPB.Checked Then strRType = " Parking Bay"

            If strRoomType <> strRType Then
                strNewCat = " room Type  : from " & strRoomType & " to  " & strRType & " for room '" & data.Item(0).Text & "'"
                AuditTrack((userLogin & " has changed " & strNewCat))
            End If
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmRoomData_CheckChanges" & Environment.NewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds an ADO command on Cnn and adds each value as a text input parameter named p0, p1 and
    ''' so on, with a size of 255. ADO fills the ? markers by position, so the values must be passed
    ''' in the order the markers appear in the SQL. With no values, UBound is -1 and no parameters
    ''' are added. The command is either run with Execute or passed to a recordset's Open as its
    ''' source.
    ''' </summary>
    Private Function RoomCommand(ByVal strSql As String, ByVal ParamArray values() As Object) As ADODB.Command
        Dim cmd As New ADODB.Command
        Dim i As Integer
        cmd.ActiveConnection = Cnn
        cmd.CommandText = strSql
        For i = 0 To UBound(values)
            cmd.Parameters.Append(cmd.CreateParameter("p" & i, ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, values(i)))
        Next
        Return cmd
    End Function

End Class
