' Validates and saves one swimming pool row from a dialog whose text boxes hold the pool number in
' data(0), the description in data(1) and the price in data(2). The close button and the toolbar's
' Update key run the same checks, then insert or update depending on whether frmOthers2.ron is
' "add" or "edit"; any other value writes nothing. After the write, rs is requeried and
' frmOthers2.fillPool refreshes the caller's list before the form closes, so the caller must set
' ron before showing this form.
Option Strict Off
Option Explicit On

Friend Class PoolData
	Inherits System.Windows.Forms.Form

	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		Dim i As Short
        i = 0

		' Checks stop at the first failure and focus that box, so nothing is written until there
		' is a description and a numeric price.
		If data(1).Text = "" Then
            MsgBox("Please enter the pool description...", MsgBoxStyle.Information)
            data(1).Focus()
            Exit Sub
		End If
		
		If data(2).Text = "" Then
            MsgBox("Please enter the pool price...", MsgBoxStyle.Information)
            data(2).Focus()
            Exit Sub
        ElseIf data(2).Text <> "" Then
            If Not IsNumeric((data(2).Text)) Then
                MsgBox("The pool price you entered is invalid...", MsgBoxStyle.Information)
                data(2).Focus()
                Exit Sub
            End If
        End If

        ' In add mode the whole table is opened first. If it is empty, the loop is skipped and the
        ' number is 0. Otherwise the loop probes 1, 2, 3 and so on until one has no row. With rows
        ' 1, 2 and 4, it finds 3.
        If frmOthers2.ron = "add" Then
            check_RStemp()
            rstemp.Open("select * from swimmingpool", Cnn)

            While rstemp.RecordCount > 0
                check_RStemp()
                i = i + 1
                rstemp.Open("select * from swimmingpool where swimmingpool_no = " & i, Cnn)
            End While
            ' Single quotes are doubled so the text stays valid inside SQL literals. The price is
            ' stored as quoted text even though it was checked as numeric.
            Cnn.Execute("INSERT INTO swimmingpool (swimmingpool_no,description,price) VALUES (" & i & ", '" & Replace(data(1).Text, "'", "''") & "', '" & Replace(data(2).Text, "'", "''") & "')")
        ElseIf frmOthers2.ron = "edit" Then
            ' Val takes the leading number of data(0) and gives 0 if there is none. The edited row
            ' is the one with that number.
            Cnn.Execute("update swimmingpool set description = '" & Replace(data(1).Text, "'", "''") & "', " & "price = '" & Replace(data(2).Text, "'", "''") & "' where swimmingpool_no = " & Val(data(0).Text))
        End If

        ' The requery runs before fillPool so the caller's list is rebuilt from the saved data.
        rs.Requery(1)
        frmOthers2.fillPool()
        Me.Close()
	End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxMSComctlLib.IToolbarEvents_ButtonClickEvent)
        Dim Button As MSComctlLib.Button
        Button = eventArgs.button
        Dim i As Short

        ' Cancel closes without saving. Update repeats the close-button steps one for one, so any
        ' change to the checks or SQL must be made in both places.
        Select Case Button.Key
            Case "Cancel"
                Me.Close()
            Case "Update"
                i = 0

                If data(1).Text = "" Then
                    MsgBox("Please enter the pool description...", MsgBoxStyle.Information)
                    data(1).Focus()
                    Exit Sub
                End If

                If data(2).Text = "" Then
                    MsgBox("Please enter the pool price...", MsgBoxStyle.Information)
                    data(2).Focus()
                    Exit Sub
                ElseIf data(2).Text <> "" Then
                    If Not IsNumeric((data(2).Text)) Then
                        MsgBox("The pool price you entered is invalid...", MsgBoxStyle.Information)
                        data(2).Focus()
                        Exit Sub
                    End If
                End If

                If frmOthers2.ron = "add" Then
                    check_RStemp()
                    rstemp.Open("select * from swimmingpool", Cnn)

                    While rstemp.RecordCount > 0
                        check_RStemp()
                        i = i + 1
                        rstemp.Open("select * from swimmingpool where swimmingpool_no = " & i, Cnn)
                    End While
                    Cnn.Execute("INSERT INTO swimmingpool (swimmingpool_no,description,price) VALUES (" & i & ", '" & Replace(data(1).Text, "'", "''") & "', '" & Replace(data(2).Text, "'", "''") & "')")
                ElseIf frmOthers2.ron = "edit" Then
                    Cnn.Execute("update swimmingpool set description = '" & Replace(data(1).Text, "'", "''") & "', " & "price = '" & Replace(data(2).Text, "'", "''") & "' where swimmingpool_no = " & Val(data(0).Text))
                End If

                rs.Requery(1)
                frmOthers2.fillPool()
                Me.Close()
        End Select
    End Sub
End Class
