Option Strict Off
Option Explicit On
''' <summary>
''' The banquet meal list: meal no., meal type, description and price, with Add/Edit/Delete through
''' frmMealData, which reads maroi ("add"/"edit") and calls fill() after a save.
''' </summary>
Friend Class frmMeal
	Inherits System.Windows.Forms.Form
	Public maroi As String
	Private Sub frmMeal_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		fill()
	End Sub
	''' <summary>
	''' Lists the meals. The shared rs is opened here again, as frmMealData uses it for the meal
	''' types before it calls fill.
	''' </summary>
	Public Sub fill()
		Dim col As Short
		Try
			lv.ListItems.Clear()
			check_RS()
			rs.Open("select * from meal order by meal_no asc", Cnn)
			Do While rs.EOF = False
				lst = lv.ListItems.Add(, , rs.Fields(0))
				For col = 1 To 2
					lst.SubItems(col) = CStr(rs.Fields(col).Value)
				Next
				lst.SubItems(3) = FormatNumber(rs.Fields(3).Value, 2)
				rs.MoveNext()
			Loop
		Catch ex As Exception
			WriteLog("There occured some error while Loading data_frmMeal_fill" & vbNewLine & ex.Message)
		End Try
	End Sub
	Private Sub lv_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lv.DblClick
		Dim col As Short
		Try
			maroi = "edit"
			frmMealData.data(0).Text = lv.SelectedItem.Text
			frmMealData.data(0).ReadOnly = True
			For col = 1 To 3
				frmMealData.data(col).Text = lv.SelectedItem.SubItems(col)
			Next
			frmMealData.ShowDialog(Me)
		Catch ex As Exception
			WriteLog("There occured some error while Loading data_frmMeal_lv_DblClick" & vbNewLine & ex.Message)
		End Try
	End Sub
	Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click, BtnAdd.Click, Btndelete.Click, BtnClose.Click
		Try
			Dim item As Object = sender.Tag
			If item = "Add" Then
				maroi = "add"
				frmMealData.ShowDialog(Me)
			ElseIf item = "Edit" Then
				lv_DblClick(lv, New System.EventArgs)
			ElseIf item = "Trash" Then
				If MsgBox("Are you sure do you want to delete meal " & lv.SelectedItem.SubItems(2), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
					Dim cmd As New ADODB.Command
					cmd.ActiveConnection = Cnn
					cmd.CommandText = "delete from meal where meal_no = ?"
					cmd.Parameters.Append(cmd.CreateParameter("meal_no", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , CInt(lv.SelectedItem.Text)))
					cmd.Execute()
					rs.Requery(1)
					fill()
				End If
			ElseIf item = "Close" Then
				Me.Dispose()
			End If
		Catch ex As Exception
			WriteLog("There occured some error while Loading data_frmMeal_BtnAdd_Click" & vbNewLine & ex.Message)
		End Try
	End Sub
End Class
