' Edits one user's permission bitmask for the single category chosen by BitType. loadItem reads
' the user's stored mask from User_login, lists the SecurityBit rows of that category in
' lstMenuItems, and checks each row whose value shares a bit with the mask. When the form closes,
' the values of the checked rows are summed and written back to the matching column for the user
' held in gID. BitType must be set before loadItem runs, and loadItem must run before closing so
' that gID and the list's data source exist. The group-menu routines work on the Menus and
' GroupMenus tables instead.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmPermissions
    Inherits System.Windows.Forms.Form
    Dim loading As Boolean
    ''' <summary>
    ''' Follows the state of chkPosSecurity.
    ''' </summary>
    Dim SelectAll As Boolean
    ''' <summary>
    ''' User id stored by loadItem and used in the WHERE clause of the update run on close.
    ''' </summary>
    Dim gID As Integer
    ''' <summary>
    ''' Values 1 to 8 each pick one pair of columns, in loadItem and in the closing handler. Any
    ''' other value loads a mask of 0 and writes nothing on close.
    ''' </summary>
    Public BitType As Short


    Private Sub LoadCombo()
        Dim lRS As New ADODB.Recordset
    End Sub
    Private Sub DataList1_Click()
    End Sub


    ''' <summary>
    ''' Setting the box to Unchecked fires its handler only if it was checked, and that handler then
    ''' clears every item.
    ''' </summary>
    Private Sub cboUserGroup_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboUserGroup.SelectedIndexChanged
        LoadMenus()
        LoadGroupPermissions()
        chkPosSecurity.CheckState = 0
    End Sub
    Private Sub chkPosSecurity_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkPosSecurity.CheckStateChanged
        Dim i As Short
        If chkPosSecurity.CheckState = System.Windows.Forms.CheckState.Checked Then
            SelectAll = True
            For i = 0 To lstMenuItems.Items.Count - 1
                lstMenuItems.SetItemChecked(i, True)
            Next
        Else
            SelectAll = False
            For i = 0 To lstMenuItems.Items.Count - 1
                lstMenuItems.SetItemChecked(i, False)
            Next
        End If
    End Sub


    ''' <summary>
    ''' Save only closes the form. The database write happens in the Closed handler, so closing the
    ''' form by any other means saves as well.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Me.Close()
    End Sub

    Private Sub frmPermissions_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Fills the list with caption and MenuID pairs from Menus.
    ''' </summary>
    Private Sub LoadMenus()
        Dim lrs2, lRs1 As New ADODB.Recordset

        check_RS1()
        rs1.Open("SELECT * FROM Menus", Cnn)
        lstMenuItems.Items.Clear()
        rs1.MoveFirst()
        Do Until rs1.EOF
            lstMenuItems.Items.Add(New VB6.ListBoxItem(rs1.Fields("MnuCaption").Value, rs1.Fields("MenuID").Value))
            rs1.MoveNext()
        Loop
        loading = True
    End Sub
    Public Sub loadItem(id As Integer)
        loading = True
        Try
            Dim val_ As Integer, sql, typee As String
            gID = id

            check_RS()
            ' IIf turns each Null bit column into 0, so assigning it to the Integer val_ never
            ' meets a Null.
            sql = "SELECT User_ID, FirstName,LastName, " &
            "IIf([UpdateSecurityBit] Is Null,0,[UpdateSecurityBit]) AS [Upbit]," &
            "IIf([MaintainSecurityBit] Is Null,0,[MaintainSecurityBit]) AS [Mabit]," &
            "IIf([ReserveSecurityBit] Is Null,0,[ReserveSecurityBit]) AS [Rebit]," &
            "IIf([RoomTranSecurityBit] Is Null,0,[RoomTranSecurityBit]) AS [RTbit]," &
            "IIf([ReportingSecuritBit] Is Null,0,[ReportingSecuritBit]) AS [Rpbit]," &
            "IIf([UnconfirmedReservationsSecuritBit] Is Null,0,[UnconfirmedReservationsSecuritBit]) AS [UnCbit]," &
            "IIf([ConfirmedReservationsSecuritBit] Is Null,0,[ConfirmedReservationsSecuritBit]) AS [Cbit]," &
            "IIf([CheckedInReservationsSecuritBit] Is Null,0,[CheckedInReservationsSecuritBit]) AS [CIbit] " &
            "From User_login WHERE (User_ID)=" & id & ""
            rs.Open(sql, Cnn)
            ' With no matching user nothing is loaded, and loading stays True.
            If rs.RecordCount > 0 Then
                If BitType = 1 Then
                    typee = "Update"
                    val_ = rs.Fields("Upbit").Value
                ElseIf BitType = 2 Then
                    typee = "Mainteinance"
                    val_ = rs.Fields("Mabit").Value

                ElseIf BitType = 3 Then
                    typee = "Reservations"
                    val_ = rs.Fields("Rebit").Value

                ElseIf BitType = 4 Then
                    typee = "Room Transactions"
                    val_ = rs.Fields("RTbit").Value

                ElseIf BitType = 5 Then
                    typee = "Reporting"
                    val_ = rs.Fields("Rpbit").Value
                ElseIf BitType = 6 Then
                    typee = "Checked In"
                    val_ = rs.Fields("CIBit").Value
                ElseIf BitType = 7 Then
                    typee = "Confirmed Reservations"
                    val_ = rs.Fields("Cbit").Value
                ElseIf BitType = 8 Then
                    typee = "Unconfirmed Reservations"
                    val_ = rs.Fields("UnCbit").Value


                End If
                lblPerson.Text = typee & " Permissions for " & rs.Fields("FirstName").Value + " " + rs.Fields("LastName").Value & ""


                ' Each SecurityBit row of this category is one flag whose value is tested against
                ' the mask, sorted by name.
                sql = "SELECT SecurityBit.SecurityBit_Value, SecurityBit.SecurityBit_Name" +
                " From SecurityBit" +
                " Where (((SecurityBit.SecurityBit_Type) = " & BitType & " )) ORDER BY SecurityBit.SecurityBit_Name;"

                check_RS()
                rs.Open(sql, Cnn)
                Dim dtable As System.Data.DataTable = RsToDataTable(rs, "temp")

                lstMenuItems.DataSource = dtable
                lstMenuItems.DisplayMember = "SecurityBit_Name"
                lstMenuItems.ValueMember = "SecurityBit_Value"

                ' The list is bound to dtable, so a row's position in the table is also its item
                ' index.
                Dim count As Integer = 0
                For Each dr As System.Data.DataRow In dtable.Rows

                    ' With Option Strict Off, a non-zero result of And counts as True. For a mask
                    ' of 5, a row value of 4 gives 4 And 5 = 4 and is checked, while a row value
                    ' of 2 gives 0.
                    If dr("SecurityBit_Value") And val_ Then
                        lstMenuItems.SetItemChecked(count, True)
                    Else


                        lstMenuItems.SetItemChecked(lstMenuItems.Items.Count - 1, False)
                    End If
                    count = count + 1
                Next

                loading = False
            End If

        Catch ex As Exception
            ' The error is shown and logged, and the form keeps whatever was loaded before the
            ' failure.
            MsgBox("There occured an error!.. " + ex.Message)
            WriteLog("There occured an error in frmPermissions->loadItem() !.. " & vbCrLf & "" & ex.Message)
        End Try
    End Sub
    Private Sub LoadGroupPermissions()


    End Sub

    Private Sub frmPermissions_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
        Dim val_ As Integer
        Try
            ' The values of the checked rows are added. When each value is a distinct single bit,
            ' the sum equals their bitwise Or. For example, checking 1 and 4 stores 5, which
            ' loadItem later reads back as both checked. With nothing checked, 0 is stored.
            For Each item As Object In lstMenuItems.CheckedItems
                Dim rowview As System.Data.DataRowView = TryCast(item, System.Data.DataRowView)
                val_ += rowview("SecurityBit_Value")
            Next

            ' Uses the same mapping from BitType to column as loadItem, so the mask is saved where
            ' it was read from.
            If BitType = 1 Then
                Cnn.Execute("UPDATE User_Login SET UpdateSecurityBit = " & val_ & " WHERE (((User_ID)=" & gID & "));")
            ElseIf BitType = 2 Then
                Cnn.Execute("UPDATE User_Login SET MaintainSecurityBit = " & val_ & " WHERE (((User_ID)=" & gID & "));")
            ElseIf BitType = 3 Then
                Cnn.Execute("UPDATE User_Login SET ReserveSecurityBit = " & val_ & " WHERE (((User_ID)=" & gID & "));")
            ElseIf BitType = 4 Then
                Cnn.Execute("UPDATE User_Login SET RoomTranSecurityBit = " & val_ & " WHERE (((User_ID)=" & gID & "));")
            ElseIf BitType = 5 Then
                Cnn.Execute("UPDATE User_Login SET ReportingSecuritBit = " & val_ & " WHERE (((User_ID)=" & gID & "));")
            ElseIf BitType = 6 Then
                Cnn.Execute("UPDATE User_Login SET CheckedInReservationsSecuritBit = " & val_ & " WHERE (((User_ID)=" & gID & "));")
            ElseIf BitType = 7 Then
                Cnn.Execute("UPDATE User_Login SET ConfirmedReservationsSecuritBit = " & val_ & " WHERE (((User_ID)=" & gID & "));")
            ElseIf BitType = 8 Then
                Cnn.Execute("UPDATE User_Login SET UnconfirmedReservationsSecuritBit = " & val_ & " WHERE (((User_ID)=" & gID & "));")
            End If
        Catch ex As Exception
            MsgBox("There occured an error!.. " + ex.Message)
            WriteLog("There occured an error in frmPermissions->frmPermissions_Closed() !.. " & vbCrLf & "" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the GroupMenus rows for the group id in cboUserGroup.SelectedValue. Then, for each
    ''' checked list item, inserts a row with the item's data as MenuID.
    ''' </summary>
    Private Sub SaveItems()
        Dim i As Short
        cnnDB.Execute("DELETE FROM GroupMenus WHERE groupID=" & Val(CStr(cboUserGroup.SelectedValue)) & " ")

        For i = 0 To lstMenuItems.Items.Count - 1
            If lstMenuItems.GetItemChecked(i) = True Then
                cnnDB.Execute("INSERT INTO GROUPMENUS(MenuID,GroupID) VALUES(" & VB6.GetItemData(lstMenuItems, i) & ", " & Val(CStr(cboUserGroup.SelectedIndex)) & ")  ")
            End If
        Next
    End Sub

End Class
