''' <summary>
''' Shows the room_type rows in a list view and routes add, edit, delete and close actions. fill
''' reloads the list through the shared rs recordset and Cnn connection. Add and edit open
''' frmRoomCatData modally, and edit passes the selected row's first column as the type ID. Delete
''' is refused while any room row still uses the type. CallInt, set by the caller, decides whether
''' closing calls frmMain.Setup.
''' </summary>
Friend Class frmRoomCat
    Inherits System.Windows.Forms.Form
    Public mowd As String
    Public CallInt As Integer
    Private Sub cmdAccomodationRates_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAccomodationRates.Click
        With frmRoomRate
            .CallInt = 2
            .ShowDialog(frmMain)
        End With
    End Sub
    Private Sub frmRoomCat_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        fill()
    End Sub
    Public Sub fill()

        Dim li As ListViewItem
        check_RS()
        rs.Open("select * from room_type order by typeDesc", Cnn)
        lv.Items.Clear()
        While Not rs.EOF
            ' The first query column becomes the item text, which edit and delete later read back
            ' with Val or CShort as the type ID.
            li = New ListViewItem(rs.Fields(0).Value.ToString(), 0)

            ' Only columns 1 and 2 become subitems. A NULL is shown as a single space, so the
            ' subitem always exists.
            For jj As Short = 1 To 2
                li.SubItems.Add(IIf(IsDBNull(rs.Fields(jj).Value), " ", rs.Fields(jj).Value))

            Next
            lv.Items.Add(li)
            rs.MoveNext()
        End While
    End Sub
    Private Sub lv_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lv.DoubleClick
        mowd = "edit"
        If lv.Items.Count = 0 Then Exit Sub
        With frmRoomCatData
            .blnAdd = False
            ' With nothing selected, the first row is edited rather than exiting.
            If lv.SelectedItems.Count = 0 Then
                .lngRoomCatID = Val(lv.Items(0).Text)
            Else
                .lngRoomCatID = Val(lv.SelectedItems(0).Text)
            End If
            ' Edit always forwards CallInt, while Add forwards it only when it is 1.
            .CallInt = Me.CallInt
            .ShowDialog(frmMain)
        End With
    End Sub
    Private Sub BtnAdd_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click, BtnAdd.Click, BtnClose.Click
        ' The action is chosen by the button's Tag, not by which handler fired.
        Select Case sender.Tag
            Case "Add"
                With frmRoomCatData
                    If CallInt = 1 Then
                        .CallInt = CallInt

                    End If
                    .blnAdd = True
                    .ShowDialog(frmMain)
                End With
            Case "Edit"
                lv_DblClick(lv, New System.EventArgs())
            Case "Trash"
                If MsgBox("Are you sure do you want to delete " + lv.SelectedItems(0).SubItems(1).Text, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    check_RS1()

                    rs1.Open("select * from room where typeID = " & CShort(lv.SelectedItems(0).Text), Cnn)
                    ' Any matching room row blocks the delete. Otherwise the room_type row is
                    ' removed directly.
                    If rs1.RecordCount > 0 Then
                        MsgBox(lv.SelectedItems(0).SubItems(1).Text + " cannot be deleted, because it is linked with some of the rooms first delete those rooms or change the Room Type from those rooms.")
                    Else
                        Cnn.Execute("delete from room_type where typeID = " & CShort(lv.SelectedItems(0).Text))

                    End If
                    ' The list is reloaded in both branches, so it matches the table afterwards.
                    rs.Requery(1)
                    fill()
                End If

            Case "Close"
                Select Case CallInt
                    Case 1
                        'no need to do anything
                    Case 2
                        frmMain.Setup()
                End Select
                Me.Dispose()
        End Select
    End Sub

End Class
