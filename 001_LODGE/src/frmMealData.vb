' Adds or edits one row of the meal table (meal type number, description and price) through the
' shared ADODB connection. On load, Combo1 is filled with meal type descriptions; entering the
' type box shows it, and picking an entry writes the matching mealtype_no back into data(1).
' Saving, from cmdClose or the toolbar's Update key, checks the fields and then inserts or updates
' depending on frmMeal.maroi. It then requeries rs, refreshes frmMeal and disposes this form.
' Errors are only written to the log.
Option Strict Off
Option Explicit On
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility
Friend Class frmMealData
	Inherits System.Windows.Forms.Form
    Public key As String
    Public d As Short

	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		
		' Holds the candidate meal_no for an insert; it is probed upward from 0 until a free
		' number is found.
		Dim Ilastroom As Short 
		Try
			Ilastroom = 0 
			
			' Fields are checked in order: type, description, price present, then price numeric.
			' The first failure focuses that box and cancels the save, so nothing is written.
			If data(1).Text = "" Then 
				MsgBox("Please enter meal type...",MsgBoxStyle.Information)
				data(1).Focus()
				Exit Sub 
			ElseIf data(2).Text = "" Then 
				MsgBox("Please enter meal description...",MsgBoxStyle.Information)
				data(2).Focus()
				Exit Sub 
			ElseIf data(3).Text = "" Then 
				MsgBox("Please enter meal price...",MsgBoxStyle.Information)
				data(3).Focus()
				Exit Sub 
			ElseIf data(3).Text <> "" Then 
				If Not IsNumeric(data(3).Text) Then 
					MsgBox("The meal price you entered is invalid...",MsgBoxStyle.Information)
					data(3).Focus()
					Exit Sub 
				End If 
			End If 
			If IsNumeric(data(3).Text) Then 
				' A whole price such as "12" has no "." and goes through MyLostFocus with 2, while
				' "12.5" is saved as typed.
				If InStr(data(3).Text,".") = 0 Then 
					MyLostFocus(data(3),2)
				End If 
			End If 
			If frmMeal.maroi = "add" Then 
				check_RStemp
				rstemp.Open("select * from meal", Cnn)
				' Probes meal_no 1, 2, … until a query returns no row, so gaps get reused. With
				' rows 1, 2 and 4, it stops at 3.
				If rstemp.RecordCount > 0 Then 
					Do While rstemp.RecordCount > 0
						check_RStemp
						Ilastroom = Ilastroom + 1
						rstemp.Open("select * from meal where meal_no = " & Ilastroom, cnn)
					Loop 
				Else
					' With an empty table, numbering starts at 1.
					Ilastroom = Ilastroom + 1
					check_RStemp
					rstemp.Open("select * from meal where meal_no = " & Ilastroom, cnn)
				End If 
                ' Values follow the table's column order. Doubling each apostrophe keeps text such
                ' as O'Brien from ending the SQL literal, and the price is sent as quoted text.
                cnn.Execute("insert into meal values(" & Ilastroom & ", '" & Replace(data(1).Text, "'", "''") & "', '" & Replace(data(2).Text, "'", "''") & "', '" & Replace(data(3).Text, "'", "''") & "')")
			ElseIf frmMeal.maroi = "edit" Then 
                ' The row is found by the number in data(0). meal_no itself is never changed by an
                ' edit.
                cnn.Execute("update meal set mealtype_no = '" & Replace(data(1).Text, "'", "''") & "', description = '" & Replace(data(2).Text, "'", "''") & "', price = '" & Replace(data(3).Text, "'", "''") & "' where meal_no = " & CLng(data(0).Text))
			End If 
			' The shared recordset and frmMeal's list are refreshed before this form is disposed,
			' so the caller shows the new values.
			rs.Requery(1)
            frmMeal.fill()
			Me.Dispose()
		Catch ex As Exception
			' On failure the form stays open and no message is shown; only the log records it.
			WriteLog("There occured some error while Loading data_frmMealData_cmdClose_Click" & Environment.NewLine & ex.Message)
		End Try
	End Sub
	
	Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
		Me.Dispose()
	End Sub
	
	Private Sub data_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles data.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		Dim Index As Short = data.GetIndex(eventSender)
		' Enter acts like Tab and moves to the next box.
		If KeyAscii = 13 Then
			SendKeys.Send("{TAB}")
		End If
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	Private Sub data_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles data.Enter
		Dim frmMealTypeData As Object
		Dim Index As Short
		Try
			Index = data.GetIndex(eventSender)
			If Index = 4 Then 
				data(1).Focus()
				frmMealTypeData.ano = "edit"
				frmMealTypeData.Show(1)
			ElseIf Index = 1 Then 
				' The type box only holds a number, so the combo is shown for choosing by
				' description.
				Combo1.Visible = True
			ElseIf Index = 3 Then 
				' An empty price box is left alone; only existing text goes through
				' GotFocusNumeric.
				If data(Index).Text <> "" Then GotFocusNumeric(data(Index))
			End If 
        Catch ex As Exception
            WriteLog("There occured some error while Loading data_frmMealData_data_Enter" & Environment.NewLine & ex.Message)
		End Try
	End Sub
	
	Private Sub Combo1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.SelectedIndexChanged
		Try
			check_RS()
            rs.Open("select * from meal_type order by mealtype_no asc", cnn)
			Do While Not rs.EOF
				' Rows are matched by description text. On a match, MoveLast then MoveNext forces
				' EOF, which ends the loop early.
				If Combo1.Text = rs.Fields("Description").Value Then 
                    data(1).Text = rs.Fields("mealtype_no").Value
					rs.MoveLast()
					rs.MoveNext()
				Else
					rs.MoveNext()
				End If 
			Loop 
			' The combo is hidden again whether or not a description matched.
			Combo1.Visible = False
		Catch ex As Exception
			WriteLog("There occured some error while Loading data_frmMealData_Combo1_SelectedIndexChanged" & Environment.NewLine & ex.Message)
		End Try
	End Sub
	
	Private Sub frmMealData_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Try
			Combo1.Items.Clear()
			check_RS1()
            rs1.Open("select * from meal_type order by mealtype_no asc", cnn)
			Do While Not rs1.EOF
                ' Column 1 holds the description text, which Combo1_SelectedIndexChanged later
                ' matches against the "Description" field.
                Combo1.Items.Add((rs1.Fields(1).Value))
                rs1.MoveNext()
            Loop 
		Catch ex As Exception
			WriteLog("There occured some error while Loading data_frmMealData_Load" & Environment.NewLine & ex.Message)
		End Try
	End Sub
	
	Private Sub Toolbar1_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As AxMSComctlLib.IToolbarEvents_ButtonClickEvent)
		
		Dim Ilastroom As Short 
		Try
			' "Cancel" closes without saving; "Update" repeats the same steps as cmdClose_Click.
			Select Case eventArgs.button.Key
				Case "Cancel"
					Me.Dispose()
					
				Case "Update"
					Ilastroom = 0 
					
					If data(1).Text = "" Then 
						MsgBox("Please enter meal type...",MsgBoxStyle.Information)
						data(1).Focus()
						Exit Sub 
					ElseIf data(2).Text = "" Then 
						MsgBox("Please enter meal description...",MsgBoxStyle.Information)
						data(2).Focus()
						Exit Sub 
					ElseIf data(3).Text = "" Then 
						MsgBox("Please enter meal price...",MsgBoxStyle.Information)
						data(3).Focus()
						Exit Sub 
					ElseIf data(3).Text <> "" Then 
						If Not IsNumeric(data(3).Text) Then 
							MsgBox("The meal price you entered is invalid...",MsgBoxStyle.Information)
							data(3).Focus()
							Exit Sub 
						End If 
					End If 
					If IsNumeric(data(3).Text) Then 
						If InStr(data(3).Text,".") = 0 Then 
							MyLostFocus(data(3),2)
						End If 
					End If 
					If frmMeal.maroi = "add" Then 
						check_RStemp
						rstemp.Open("select * from meal", Cnn)
						' There is no separate empty-table branch here. If meal has no rows, this
						' loop never runs and the new row gets meal_no 0, whereas cmdClose_Click
						' starts at 1.
						Do While rstemp.RecordCount > 0
							check_RStemp
							Ilastroom = Ilastroom + 1
							rstemp.Open("select * from meal where meal_no = " & Ilastroom, Cnn)
						Loop 
                        Cnn.Execute("insert into meal values(" & Ilastroom & ", '" & Replace(data(1).Text, "'", "''") & "', '" & Replace(data(2).Text, "'", "''") & "', '" & Replace(data(3).Text, "'", "''") & "')")
					ElseIf frmMeal.maroi = "edit" Then 
						Cnn.Execute("update meal set mealtype_no = '" & Replace(data(1).Text, "'", "''") & "', description = '" & Replace(data(2).Text, "'", "''") & "', price = '" & Replace(data(3).Text, "'", "''") & "' where meal_no = " & CLng(data(0).Text))
					End If 
					rs.Requery(1)
                    frmMeal.fill()
					Me.Dispose()
			End Select
		Catch ex As Exception 
			WriteLog("There occured some error while Loading data_frmMealData_Toolbar1_ButtonClick" & Environment.NewLine & ex.Message)
		End Try 
	End Sub
End Class
