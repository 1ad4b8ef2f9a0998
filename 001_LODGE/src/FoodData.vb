' A dialog for adding or editing one row of the food table (food_no, description, price). Text
' boxes share the control array data: index 0 holds the row number used when editing, 1 the
' description and 2 the price. The Update and Exit buttons share one handler that branches on the
' button's Tag. On update it checks the fields, then inserts or updates depending on
' frmOthers2.ron. It then reloads the list through frmOthers2.fillFood and closes, using the
' shared Cnn connection and rstemp recordset throughout.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Friend Class FoodData
    Inherits System.Windows.Forms.Form

    Private Sub data_Enter(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles data.Enter
        ' Only the price box (index 2) gets special handling, and only when it already holds text.
        Dim Index As Short = data.GetIndex(eventSender)
        Select Case Index
            Case 2
                If data(Index).Text <> "" Then
                    GotFocusNumeric(data(Index))
                End If
        End Select
    End Sub

    Private Sub data_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles data.Leave
        Dim Index As Short = data.GetIndex(eventSender)
        Select Case Index
            Case 2
                If data(Index).Text <> "" Then MyLostFocus(data(Index), 2)
        End Select
    End Sub

    Private Sub BtnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnUpdate.Click, BtnExit.Click
        Dim i As Short
        If IsNumeric(data(2).Text) Then
            ' InStr returns 0 when the text has no ".", so a whole-number price such as 12 is
            ' passed to MyLostFocus here as well, since clicking a button may not raise Leave
            ' first.
            If InStr(data(2).Text, ".") = Nothing Then MyLostFocus(data(2), 2)
        End If
        ' The buttons are told apart by Tag, so a Tag other than "Cancel" or "Update" does
        ' nothing.
        Select Case sender.Tag
            Case "Cancel"
                dispose()
            Case "Update"
                i = 1
                If data(1).Text = "" Then
                    MsgBox("Please enter the description...", MsgBoxStyle.Information)
                    data(1).Focus()
                    Exit Sub
                End If

                If data(2).Text = "" Then
                    MsgBox("Please enter the price...", MsgBoxStyle.Information)
                    data(2).Focus()
                    Exit Sub
                ElseIf data(2).Text <> "" Then
                    If Not IsNumeric(data(2).Text) Then
                        MsgBox("The price you entered is invalid...", MsgBoxStyle.Information)
                        data(2).Focus()
                        Exit Sub
                    End If
                End If

                If frmOthers2.ron = "add" Then
                    check_RStemp()
                    rstemp.Open("select * from food", Cnn)
                    ' Picks the new food_no: 1 if the table is empty, else the first number from 2
                    ' up with no row, e.g. rows 2,3,5 give 4.
                    Do Until rstemp.RecordCount <= 0
                        check_RStemp()
                        i = i + 1
                        rstemp.Open("select * from food where food_no = " & i, Cnn)
                    Loop

                    ' Single quotes are doubled so typed text cannot end the SQL literal; the
                    ' price is written as a quoted string.
                    Cnn.Execute("INSERT INTO food (food_no,description,price) VALUES (" & i & ", '" & Replace(data(1).Text, "'", "''") & "', '" & Replace(data(2).Text, "'", "''") & "')")

                ElseIf frmOthers2.ron = "edit" Then
                    ' The edited row is chosen by Val of box 0, so non-numeric text there becomes
                    ' 0.
                    Cnn.Execute("update food set description = '" & Replace(data(1).Text, "'", "''") & "', price = '" & Replace(data(2).Text, "'", "''") & "' where food_no = " & Val(data(0).Text))
                End If

                rstemp.Requery(1)
                frmOthers2.fillFood()

                Me.dispose()

        End Select

    End Sub

End Class
