Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports System
Imports ADODB
''' <summary>
''' Dialog that saves a fixed cost for an allocated account into rate_builder and then refreshes
''' frmRoomRateAccAlloc; the Toolbar1 handler below holds a separate room save path that reports
''' back to frmRoom.
''' </summary>
Friend Class frmAccAllocDataSelect
	Inherits System.Windows.Forms.Form
    Public Loading As Boolean = False
    Dim RoomCode As Short
    Dim arrR As Object
    Dim rNo As Object
    Dim sNo As Object
    Dim iHKType As Short
    Dim iRType As Short
    Dim fLoading As Boolean
    Dim iloadType As Boolean
    ''' <summary>
    ''' These four keys come only from fillType and are reused by cmdClose_Click, both in the INSERT
    ''' and in the refresh call to frmRoomRateAccAlloc.fill; if fillType was never called they stay
    ''' 0.
    ''' </summary>
    Dim irbAType As Integer
    Dim irbID As Integer
    Dim irbWType As Integer
    Dim irbAdult As Integer

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
	
    Private Sub Command2_Click()
        Me.Close()
    End Sub
	
    ''' <summary>
    ''' Only copies the arguments into fields, so it must run before cmdClose_Click in add mode;
    ''' nothing is written back through the ByRef parameters.
    ''' </summary>
    Public Sub fillType(ByRef loadType As Boolean, ByRef rbID As Integer, ByRef rbWType As Integer, ByRef rbAType As Integer, ByRef rbAdult As Integer)
        iloadType = loadType
        irbID = rbID
        irbWType = rbWType
        irbAType = rbAType
        irbAdult = rbAdult
		
    End Sub
    Public Sub ifillType()
        Dim chkbankedit, chkdisableedit, chksaleedit, chkVatable, Option1, Option2, txtVat As Object
        Try
            check_RS2()
            ' CLng throws on a blank or non-numeric data(3), and the Catch below only logs it,
            ' leaving the controls as they were.
            rs2.Open("select * from allocated_acc where allocated_accID = " & CLng(data(3).Text), Module1.Cnn)

            If rs2.Fields("allocated_accType").Value = 0 Then
                Option1.Value = True
            End If
            If rs2.Fields("allocated_accType").Value = 1 Then
                Option2.Value = True
            End If
            ' Type 0 selects Option1 and 1 selects Option2, the same coding optDebit and optCredit
            ' use; any other value selects neither but is still stored in iRType.
            iRType = rs2.Fields("allocated_accType").Value
            chkbankedit.Value = IIf(CBool(rs2.Fields("allocated_accBank").Value), 1, 0)
            chksaleedit.Value = IIf(CBool(rs2.Fields("allocated_accSale").Value), 1, 0)
            chkVatable.Value = IIf(CBool(rs2.Fields("allocated_accVatable").Value), 1, 0)
            ' A null VAT shows as 0; otherwise it is shown with two decimals, so 12.5 becomes
            ' "12.50".
            txtVat.Text = FormatNumber(IIf(IsDBNull(rs2.Fields("allocated_accVat").Value), 0, rs2.Fields("allocated_accVat").Value), 2)
            txtFCost.Text = FormatNumber(IIf(IsDBNull(rs2.Fields("allocated_accFixCost").Value), 0, rs2.Fields("allocated_accFixCost").Value), 2)
            chkdisableedit.Value = IIf(CBool(rs2.Fields("allocated_accDisabled").Value), 1, 0)
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_" & "frmAccAllocDataSelect" & "_" & "ifillType" & System.Environment.NewLine & ex.Message)
        End Try
    End Sub
	
    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Try
            RoomCode = 0

            ' Text1 mirrors into data(0), so an empty allocation stops the save and focus returns
            ' to the box the user types in.
            If data(0).Text = "" Then
                MsgBox("Please enter the Allocation...")
                Text1.Focus()
                Exit Sub
            End If

            ' The parent form's mowd picks the action: "add" inserts a new row, "edit" changes
            ' only the price, and any other value writes nothing but still refreshes and closes.
            If frmRoomRateAccAlloc.mowd = "add" Then
                ' Example: irbID 4, data(3) "17" and a cost of "1,250.00" give VALUES (4, 17,
                ' 1250, ...), since CDec drops the grouping comma under the usual comma-grouped
                ' format.
                Cnn.Execute("INSERT INTO rate_builder (rateBuilderRateID,rateBuilderAllocatedAccID,rateBuilderAllocatedAccPrice,rateBuilderWType,rateBuilderAType,rateBuilderAdults) " & " VALUES (" & irbID & ", " & CLng(data(3).Text) & ", " & CDec(txtFCost.Text) & ", " & irbWType & ", " & irbAType & ", " & irbAdult & ")")
            ElseIf frmRoomRateAccAlloc.mowd = "edit" Then
                ' In edit mode data(3) is read as the rate_builder row key, whereas in add mode it
                ' is the allocated account ID.
                Cnn.Execute("update rate_builder set rateBuilderAllocatedAccPrice = " & CDec(txtFCost.Text) & " where rateBuilderID = " & CLng(data(3).Text))
            End If

            ' The requery runs before fill so the parent list is rebuilt from current data using
            ' the same four keys that were saved.
            rs.Requery(1)
            frmRoomRateAccAlloc.fill(irbID, irbWType, irbAType, irbAdult)
            Me.Dispose()
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_" & "frmAccAllocDataSelect" & "_" & "cmdClose_Click" & System.Environment.NewLine & ex.Message)
            ' A failure such as CDec on a blank cost leaves the dialog open, so the user can
            ' correct the value and try again.
            MsgBox("The allocation could not be saved: " & ex.Message)
        End Try
    End Sub
	
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Dispose()
    End Sub
	
    Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged
        ' sNo keeps the ItemData of the chosen room type; Toolbar1 places it straight into the
        ' room SQL text.
        sNo = VB6.GetItemData(Combo1, Combo1.SelectedIndex)
    End Sub
	
    Private Sub frmAccAllocDataSelect_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Focus can fail before the form is shown, and the error is ignored here.
        On Error Resume Next
        txtFCost.Focus()
    End Sub
	
    Private Sub optCredit_Click()
        iRType = 1
    End Sub
	
    Private Sub optDebit_Click()
        iRType = 0
    End Sub
	
    Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged
        data(0).Text = Text1.Text
    End Sub
	
    Private Sub Text1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' A NUL character is swallowed; every other key passes through unchanged.
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Values bind in order to the ? placeholders as Unicode input parameters; the size is at least
    ''' 1, so an empty string still gets a valid parameter size.
    ''' </summary>
    Private Function CreateCommand(ByVal sql As String, ByVal ParamArray values() As String) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = Cnn
        cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        cmd.CommandText = sql
        For Each value As String In values
            cmd.Parameters.Append(cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(value), 1), value))
        Next
        Return cmd
    End Function
	
    Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxMSComctlLib.IToolbarEvents_ButtonClickEvent)
        ' With Resume Next, a failing step is skipped and the following line runs, so the refresh
        ' and Close still happen after an error.
        On Error Resume Next
        Select Case eventArgs.button.Key
            Case "Cancel"
                Me.Close()
            Case "Update"
                RoomCode = 0

                If data(0).Text = "" Then
                    MsgBox("Please enter the room number...")
                    Text1.Focus()
                    Exit Sub
                ElseIf Combo1.Text = "" Then
                    MsgBox("Please select the room type...")
                    Text1.Focus()
                    Exit Sub

                ElseIf data(0).Text <> "" Then
                End If

                If frmRoom.mowd = "add" Then

                    'Check if it is already here...

                    check_RStemp()
                    rstemp.Open(CreateCommand("select * from room where room_no = ?", data(0).Text))

                    ' If the room number already exists, nothing is inserted, yet the code still
                    ' falls through to the requery and close.
                    If rstemp.RecordCount > 0 Then
                    Else
                        ' Room number and status are bound as parameters, while typeID comes from
                        ' sNo and rate is the literal '0'.
                        Dim insertCmd As ADODB.Command = CreateCommand("INSERT INTO room (room_no,typeID,rate,status) VALUES (?, " & sNo & ", '" & 0 & "', ?)", data(0).Text, data(3).Text)
                        insertCmd.Execute()

                    End If
                ElseIf frmRoom.mowd = "edit" Then
                    Dim updateCmd As ADODB.Command = CreateCommand("update room set typeID = " & sNo & " where room_no = ?", data(0).Text)
                    updateCmd.Execute()
                End If

                rs.Requery(1)
                frmRoom.fill()
                Me.Close()
        End Select
    End Sub
    Private Sub txtFCost_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFCost.Enter
        ' Only non-empty text is passed to the numeric helpers, so an empty box stays empty on
        ' both entering and leaving.
        If txtFCost.Text <> "" Then
            GotFocusNumeric(txtFCost)
        End If
    End Sub

    Private Sub txtFCost_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFCost.Leave
        If txtFCost.Text <> "" Then
            MyLostFocus(txtFCost, 2)
        End If
    End Sub

    Private Sub txtVat_GotFocus()
        Dim txtVat As Object
        If txtVat.Text <> "" Then
            GotFocusNumeric(txtVat)
        End If
    End Sub
    Private Sub txtVat_LostFocus()
        Dim txtVat As Object
        If txtVat.Text <> "" Then
            MyLostFocus(txtVat, 2)
        End If
    End Sub

End Class
