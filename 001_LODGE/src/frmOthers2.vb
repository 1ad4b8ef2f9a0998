''' <summary>
''' Shows the food, liquor and swimming pool records from the database in three list views (lvF,
''' lvD, lvP) over the shared connection Cnn, and opens the FoodData, LiquorData and PoolData
''' dialogs to add or edit a row. Each fill routine reopens a recordset (rs1 for food, rs for liquor
''' and pool, rs2 for the re-order list), puts the first column in the item text and the following
''' columns in sub-items. Before a dialog is shown, the public field ron is set to "add" or "edit".
''' A delete runs an SQL delete on the selected row's number, then requeries and refills that list.
''' </summary>
Friend Class frmOthers2
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds "add" or "edit" and is set by every handler just before it opens a data dialog.
    ''' </summary>
    Public ron As String
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Me.Close()
    End Sub

    Private Sub Command2_Click()

        Dim sbsx, btx As Object


        ' The caption doubles as the mode flag. ROP mode lists in red only the liquor at its
        ' re-order point. Normal mode lists all liquor in black.
        If sbsx.Caption = "Switch to ROP mode" Then
            sbsx.Caption = "Switch to normal mode"
            Call fillrop()
            btx.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Red)
        ElseIf sbsx.Caption = "Switch to normal mode" Then
            btx.ForeColor = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Black)
            sbsx.Caption = "Switch to ROP mode"
            Call fillDrinks()

        End If
    End Sub

    Private Sub frmOthers2_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        check_RS1()
        rs1.Open("select * from food order by food_no asc", Cnn)

        ' All three lists are filled when the form loads.
        Call fillFood()
        Call fillDrinks()
        Call fillPool()
    End Sub

    Sub fillPool()
        Dim ls As Object = lvP
        Dim i As Short
        ' Any error jumps to the empty label and ends the fill quietly. The list keeps whatever
        ' rows were added before the failure.
        On Error GoTo err_Renamed

        check_RS()
        rs.Open("select * from swimmingpool order by swimmingpool_no asc", Cnn)
        ls.ListItems.Clear()
        Do While rs.EOF = False
            lst = ls.ListItems.Add(, , rs(0))
            ' Columns 1 and 2 of each pool row become sub-items 1 and 2.
            For i = 1 To 2

                lst.SubItems(i) = rs(i).Value
            Next
            rs.MoveNext()
        Loop

        Exit Sub
err_Renamed:

    End Sub

    Sub fillrop()
        Dim i As Short
        check_RS2()
        ' A row is listed when its ROP is at or above its quantity. For example, ROP 10 with
        ' quantity 8 is listed, but quantity 12 is not.
        rs2.Open("select * from liquor where ROP >=  quantity order by liquor_no", Cnn)
        Dim lsd As Object = lvD
        lsd.ListItems.Clear()
        Do While rs2.EOF = False
            lst = lsd.ListItems.Add(, , rs2(0))
            For i = 1 To 6
                lst.SubItems(i) = rs2(i).Value
            Next
            rs2.MoveNext()
        Loop
    End Sub

    ''' <summary>
    ''' Lists the liquor items in lvD: number, description, quantity, price, selling price, re-order
    ''' point and expiry date (fillrop lists the same fields for the items at their re-order point).
    ''' </summary>
    Sub fillDrinks()
        Dim i As Short
        check_RS()
        rs.Open("select * from liquor order by liquor_no asc", Cnn)
        lvD.ListItems.Clear()
        Do While rs.EOF = False
            lst = lvD.ListItems.Add(, , rs(0))
            For i = 1 To 6
                ' Appending "" turns a Null field into an empty string before the assignment.
                lst.SubItems(i) = rs(i).Value & ""
            Next
            rs.MoveNext()
        Loop
    End Sub

    Sub fillFood()
        Dim i As Short
        check_RS1()
        rs1.Open("select * from food order by food_no asc", Cnn)

        lvF.ListItems.Clear()
        Do While rs1.EOF = False
            lst = lvF.ListItems.Add(, , rs1(0))
            For i = 1 To 2

                ' Column 2 is shown with two decimals, so 45 becomes 45.00. Column 1 is copied
                ' unchanged.
                lst.SubItems(i) = IIf(i = 2, FormatNumber(rs1(2).Value, 2), rs1(i).Value)
            Next
            rs1.MoveNext()
        Loop
    End Sub

    Private Sub lvD_DblClick() Handles lvD.DblClick
        Dim i As Short
        ron = "edit"

        Dim lvd As Object = Me.lvD
        ' Editing needs a selected row. Without one, no dialog opens.
        If lvd.SelectedItem Is Nothing Then Exit Sub
        ' The number goes into read-only field 0, so an edit cannot change the record key. Fields
        ' 1 to 6 take the sub-items in fillDrinks column order.
        LiquorData.data(0).Text = lvd.SelectedItem.Text
        LiquorData.data(0).ReadOnly = True
        For i = 1 To 6
            LiquorData.data(i).Text = lvd.SelectedItem.SubItems(i)

        Next
        LiquorData.ShowDialog()
    End Sub

    Private Sub lvF_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvF.DblClick
        Dim i As Short
        ' There is no selection check here. With nothing selected, the failing access jumps to the
        ' empty label and no dialog opens.
        On Error GoTo err_Renamed

        ron = "edit"
        FoodData.data(0).Text = lvF.SelectedItem.Text
        FoodData.data(0).ReadOnly = True
        For i = 1 To 2
            FoodData.data(i).Text = lvF.SelectedItem(i)

        Next
        ' The food dialog opens with frmMain as owner. The liquor and pool dialogs open without an
        ' owner.
        FoodData.ShowDialog(frmMain)

        Exit Sub
err_Renamed:
    End Sub

    Private Sub lvP_DblClick() Handles lvP.DblClick
        Dim i As Short
        ron = "edit"

        Dim lvp As Object = Me.lvP
        If lvp.SelectedItem Is Nothing Then Exit Sub

        PoolData.data(0).Text = lvp.SelectedItem.Text
        PoolData.data(0).ReadOnly = True
        For i = 1 To 2
            PoolData.data(i).Text = lvp.SelectedItem.SubItems(i)

        Next
        PoolData.ShowDialog()
    End Sub

    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click, BtnClose.Click, BtnEdit.Click, Btndelete.Click
        ' One handler serves the four food buttons and picks the action from each button's Tag
        ' string.
        Select Case sender.tag

            Case "Add"
                ron = "add"

                FoodData.ShowDialog(frmMain)
            Case "Edit"

                Call lvF_DblClick(lvF, New System.EventArgs())

            Case "Trash"

                If lvF.SelectedItem Is Nothing Then Exit Sub
                If MsgBox("Are you sure do you want to delete " & lvF.SelectedItem(1), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' The delete runs only for a numeric number, because the number is joined
                    ' unquoted into the SQL. The requery and refill run either way.
                    If IsNumeric(lvF.SelectedItem.Text) Then
                        Cnn.Execute("delete from food where food_no = " & lvF.SelectedItem.Text)
                    End If
                    rs1.Requery(1)
                    Call fillFood()
                End If
            Case "Close"
                ' Close disposes the form, while Command1 only closes it.
                Me.Dispose()

        End Select

    End Sub

    ''' <summary>The buttons of the liquor tab (BtnAdd2) and the pool tab (BtnAdd3) carry their toolbar keys as Tag.</summary>
    Private Sub BtnAdd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd2.Click, BtnEdit2.Click, Btndelete2.Click
        ' Wrapping the Tag in a button lets the toolbar handler's Select on Key serve these
        ' buttons as well.
        Toolbar2_ButtonClick(New MSComctlLib.Button(sender.Tag))
    End Sub

    Private Sub BtnAdd3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd3.Click, BtnEdit3.Click, Btndelete3.Click
        Toolbar3_ButtonClick(New MSComctlLib.Button(sender.Tag))
    End Sub

    Private Sub Toolbar2_ButtonClick(ByVal Button As MSComctlLib.Button)
        Dim Tday As Object = lvD

        Select Case Button.Key

            Case "Add"
                ron = "add"
                LiquorData.ShowDialog()
            Case "Edit"
                lvD_DblClick()

            Case "Trash"
                ' The error trap is set only in the Trash branch. With no row selected, reading
                ' SelectedItem fails and the handler exits without asking.
                On Error GoTo err_Renamed
                If MsgBox("Are you sure do you want to delete liquor " & Tday.SelectedItem.SubItems(1), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    If IsNumeric(Tday.SelectedItem.Text) Then
                        Cnn.Execute("delete from liquor where liquor_no = " & Tday.SelectedItem.Text)
                    End If
                    ' The refill reopens rs, so the list shows the table without the deleted row.
                    rs.Requery(1)
                    Call fillDrinks()
                End If
        End Select

        Exit Sub
err_Renamed:
    End Sub

    Private Sub Toolbar3_ButtonClick(ByVal Button As MSComctlLib.Button)

        Dim Tday As Object = lvP

        Select Case Button.Key


            Case "Add"
                ron = "add"
                PoolData.ShowDialog()
            Case "Edit"
                lvP_DblClick()
            Case "Trash"
                On Error GoTo err_Renamed
                If MsgBox("Are you sure do you want to delete pool " & Tday.SelectedItem.SubItems(1), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    If IsNumeric(Tday.SelectedItem.Text) Then
                        Cnn.Execute("delete from swimmingpool where swimmingpool_no = " & Tday.SelectedItem.Text)
                    End If
                    ' Pool deletes also requery rs, the recordset that fillPool reopens to rebuild
                    ' lvP.
                    rs.Requery(1)
                    Call fillPool()
                End If

        End Select

        Exit Sub
err_Renamed:
    End Sub
End Class
