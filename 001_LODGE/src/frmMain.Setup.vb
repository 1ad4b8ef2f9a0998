' Drives the main room-availability grid form: lays out its controls, fills the month, year,
' room-type and location selectors, and turns a click on a grid cell into a context menu. Each
' resize re-applies the layout, resets the start and end date pickers around today and calls
' Setup, which reloads every selector from fixed lists and the room_type and room tables. Picking
' a location stores it in RoomLocation, hides the grid and enables Timer1. A cell click records
' its position in nCol and nRow and picks the menu from the column's date and the cell's status
' code in arrTag.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports ADODB
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form

	Public WithEvents PanelLoadReports As System.Windows.Forms.Panel
	Friend WithEvents pnlCellStatusLegend As System.Windows.Forms.Panel
	Friend WithEvents ShapeGridBorder As System.Windows.Forms.Panel
	Public WithEvents lblVersion As System.Windows.Forms.Label
	Public WithEvents cboLocation As System.Windows.Forms.ComboBox

	''' <summary>
	''' Setup uses these Object-typed fields as its loop counters and month-name array, so they keep
	''' their last values after it returns.
	''' </summary>
	Dim arr As Object
	Dim y As Object
	Dim I As Object
	''' <summary>
	''' An empty string means no location filter; otherwise it holds the location text picked in
	''' cboLocation.
	''' </summary>
	Dim RoomLocation As String
	
	Private Sub fill_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles fill.CellClick
		' With Resume Next, a failing step, such as the cut-off query, is skipped and the rest of
		' the handler still runs.
		On Error Resume Next
		
		' Zeroing nCol and nRow first means clicks on the type or location columns and the header
		' row leave no stale target cell behind.
		nCol = 0 : nRow = 0
		If eventArgs.ColumnIndex = 0 Or eventArgs.ColumnIndex = 1 Or eventArgs.RowIndex = -1 Then Exit Sub 'room type or location column click
		
		mnuInC.Enabled = True
		mnuResRoomC.Enabled = True
		mnuConfirmationRes.Enabled = True
		mnuConfirmationC.Enabled = True
		
		
		'Get col date
		fill.Row = 0
		fill.Col = eventArgs.ColumnIndex
		' Row 0 carries the column's date as an OLE Automation number, so the row is switched to 0
		' before the date is read.
		Dim colDate As Object = Date.FromOADate(fill.GetColumnDate(fill.Col))
		
		fill.Row = eventArgs.RowIndex
		' Checked-in cells ("IN") get permission level 4 and every other status gets level 3.
		FirePermissions(If(arrTag(fill.Row, fill.Col) = "IN", 4, 3))
		
		If colDate = Today Then 'col = today
			If arrTag(fill.Row, fill.Col) = "C" Then 'Reserved / Checked In
				' Each branch stores the clicked cell in nCol and nRow before the menu opens, so
				' the menu's actions know which room and date to use.
				nCol = fill.Col : nRow = fill.Row
				mnuConfirmationRes.Enabled = False
				PopupMenu(mnuViewCalR)
			ElseIf arrTag(fill.Row, fill.Col) = "R" Then  'Reserved
				nCol = fill.Col : nRow = fill.Row
				mnuConfirmationC.Enabled = False
				PopupMenu(mnuViewCalR)
			ElseIf arrTag(fill.Row, fill.Col) = "IN" Then 'Checked In
				nCol = fill.Col : nRow = fill.Row
				PopupMenu(mnuViewCalC)
			Else
				nCol = fill.Col : nRow = fill.Row
				PopupMenu(mnuViewCal)
			End If
		ElseIf colDate > Today Then 'col > today
			If arrTag(fill.Row, fill.Col) = "C" Then 'Reserved / Checked In
				nCol = fill.Col : nRow = fill.Row
				mnuConfirmationRes.Enabled = False
				mnuConfirmationC.Enabled = False
				PopupMenu(mnuViewCalR)
			ElseIf arrTag(fill.Row, fill.Col) = "R" Then  'Reserved
				nCol = fill.Col : nRow = fill.Row
				mnuConfirmationC.Enabled = False
				PopupMenu(mnuViewCalR)
			ElseIf arrTag(fill.Row, fill.Col) = "IN" Then 'Checked In
				nCol = fill.Col : nRow = fill.Row
				PopupMenu(mnuViewCalC)
			Else
				nCol = fill.Col : nRow = fill.Row
				mnuInC.Enabled = False
				PopupMenu(mnuViewCal)
			End If
		ElseIf colDate < Today Then 'col < today
			' Yesterday's column is split from older dates so that an empty cell there can still
			' be checked in until the company cut-off time.
			If colDate = Date.FromOADate(Today.ToOADate - 1) Then
				If arrTag(fill.Row, fill.Col) = "C" Then 'Reserved / Checked In
					nCol = fill.Col : nRow = fill.Row
					mnuConfirmationRes.Enabled = False
					mnuConfirmationC.Enabled = False
					PopupMenu(mnuViewCalR)
				ElseIf arrTag(fill.Row, fill.Col) = "R" Then  'Reserved
					nCol = fill.Col : nRow = fill.Row
					mnuConfirmationRes.Enabled = False
					mnuConfirmationC.Enabled = False
					PopupMenu(mnuViewCalR)
				ElseIf arrTag(fill.Row, fill.Col) = "IN" Then 'Checked In
					nCol = fill.Col : nRow = fill.Row
					PopupMenu(mnuViewCalC)
				Else
					'Check IN button Cut-off
					nCol = fill.Col : nRow = fill.Row
					check_RStemp()
					' rstemp is reset by check_RStemp before each Open, and the first row of the
					' company table supplies the cut-off.
					rstemp.Open("SELECT Company_CI_CutOff From company", Cnn)
					If IsDbNull(rstemp.Fields("Company_CI_CutOff").Value) = True Then
						mnuInC.Enabled = False
						mnuResRoomC.Enabled = False
					Else
						Dim dt$
						dt = CStr(Now)
						dt = CStr(Today)
						' The first two characters of the cut-off become the hour and the last two
						' the minutes. For example, "1030" or "10:30" both build today's date
						' followed by " 10:30:00".
						dt = CStr(dt & " " & IIf(IsDbNull(rstemp.Fields("Company_CI_CutOff").Value) = True, 0, VB.Left(rstemp.Fields("Company_CI_CutOff").Value, 2)) & ":")
						dt = CStr(dt & IIf(IsDbNull(rstemp.Fields("Company_CI_CutOff").Value) = True, 0, VB.Right(rstemp.Fields("Company_CI_CutOff").Value, 2)))
						dt = dt & ":00"
						' With Option Strict Off, the built string is converted to a date for this
						' check, so check-in stays allowed only up to the cut-off time today.
						If Now <= dt Then
							mnuInC.Enabled = True
							mnuResRoomC.Enabled = True
						Else
							mnuInC.Enabled = False
							mnuResRoomC.Enabled = False
						End If
					End If
					PopupMenu(mnuViewCal)
				End If
			ElseIf colDate < Today Then
				' Dates older than yesterday never allow check-in or a room reservation from an
				' empty cell.
				If arrTag(fill.Row, fill.Col) = "C" Then 'Reserved / Checked In
					nCol = fill.Col : nRow = fill.Row
					mnuConfirmationRes.Enabled = False
					mnuConfirmationC.Enabled = False
					PopupMenu(mnuViewCalR)
				ElseIf arrTag(fill.Row, fill.Col) = "R" Then  'Reserved
					nCol = fill.Col : nRow = fill.Row
					mnuConfirmationRes.Enabled = False
					mnuConfirmationC.Enabled = False
					PopupMenu(mnuViewCalR)
				ElseIf arrTag(fill.Row, fill.Col) = "IN" Then 'Checked In
					nCol = fill.Col : nRow = fill.Row
					PopupMenu(mnuViewCalC)
				Else
					nCol = fill.Col : nRow = fill.Row
					mnuInC.Enabled = False
					mnuResRoomC.Enabled = False
					PopupMenu(mnuViewCal)
				End If
			End If
		End If
		
		Exit Sub
		Resume Next
		
	End Sub
	
	Public Sub PopupMenu(ByVal contextMenu As System.Windows.Forms.ContextMenuStrip)
		' The menu opens at the pointer's screen position, where the click was made.
		contextMenu.Show(Control.MousePosition.X, Control.MousePosition.Y)
	End Sub
	
	Private Sub Form_Initialize_Renamed()
	End Sub
	
	Private Sub frmMain_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
		Dim ix As Long

		' This value is never read later in the method.
		ix = 120
		fill.Left = 10
		' The grid keeps a 10-pixel left margin and leaves 60 pixels on the right. For example, a
		' form 1200 wide gives a grid 1130 wide.
		fill.Width = Me.Width - (fill.Left + 60)
		' The grid stays hidden until something shows it again.
		fill.Visible = False
		lblToday.Text = VB.Format(VB.DateAndTime.Today, "dddd dd MMM yyyy")
		ShapeGridBorder.Width = Me.Width - 40
		ShapeGridBorder.Height = Me.Height - (fill.Top + 75)
		fill.Height = Me.Height - (ShapeGridBorder.Top + 230)
		' The version label and the status legend sit just below the grid, so they have to be
		' placed after the grid's height is set.
		lblVersion.Top = fill.Top + fill.Height + 12
		lblVersion.Left = 8
		pnlCellStatusLegend.Top = fill.Top + fill.Height + 5
		pnlCellStatusLegend.Left = 150

		PanelLoadReports.Left = Me.Width - (PanelLoadReports.Width + 40)
		lblUserName.Text = userLogin
		
		' Every resize resets the date window to 8 days before today through 22 days after it,
		' replacing any range the user picked.
		dtStart.Value = Date.Today.AddDays(-8)
		dtEnd.Value = Date.Today.AddDays(22)
		chkMonth.Checked = True
		' Because Setup runs here, the selectors are refilled and the current month and year are
		' selected again on every resize.
		Setup()
	End Sub
	
	''' <summary>
	''' Maps 1 to 12 onto English month names. Any other value returns Nothing.
	''' </summary>
	Private Function monthName_Renamed(ByRef monthNum As Integer) As String
		If monthNum = 1 Then monthName_Renamed = "January"
		If monthNum = 2 Then monthName_Renamed = "February"
		If monthNum = 3 Then monthName_Renamed = "March"
		If monthNum = 4 Then monthName_Renamed = "April"
		If monthNum = 5 Then monthName_Renamed = "May"
		If monthNum = 6 Then monthName_Renamed = "June"
		If monthNum = 7 Then monthName_Renamed = "July"
		If monthNum = 8 Then monthName_Renamed = "August"
		If monthNum = 9 Then monthName_Renamed = "September"
		If monthNum = 10 Then monthName_Renamed = "October"
		If monthNum = 11 Then monthName_Renamed = "November"
		If monthNum = 12 Then monthName_Renamed = "December"
	End Function
	''' <summary>
	''' Numbers days as VB's Weekday does, with 1 for Sunday. Values outside 1 to 7 return Nothing.
	''' </summary>
	Private Function dayName(ByRef dayNum As Integer) As String
		If dayNum = 1 Then dayName = "Sunday"
		If dayNum = 2 Then dayName = "Monday"
		If dayNum = 3 Then dayName = "Tuesday"
		If dayNum = 4 Then dayName = "Wednesday"
		If dayNum = 5 Then dayName = "Thursday"
		If dayNum = 6 Then dayName = "Friday"
		If dayNum = 7 Then dayName = "Saturday"
	End Function
	
	''' <summary>
	''' Turns a half-hour slot index into a 24-hour time by multiplying it by 30 minutes. For
	''' example, 27 becomes 13:30. Indexes outside 0 to 47 return Nothing.
	''' </summary>
	Private Function hourName(ByRef hourNum As Integer) As String
		If hourNum = 0 Then hourName = "00:00"
		If hourNum = 1 Then hourName = "00:30"
		If hourNum = 2 Then hourName = "01:00"
		If hourNum = 3 Then hourName = "01:30"
		If hourNum = 4 Then hourName = "02:00"
		If hourNum = 5 Then hourName = "02:30"
		If hourNum = 6 Then hourName = "03:00"
		If hourNum = 7 Then hourName = "03:30"
		If hourNum = 8 Then hourName = "04:00"
		If hourNum = 9 Then hourName = "04:30"
		If hourNum = 10 Then hourName = "05:00"
		If hourNum = 11 Then hourName = "05:30"
		If hourNum = 12 Then hourName = "06:00"
		If hourNum = 13 Then hourName = "06:30"
		If hourNum = 14 Then hourName = "07:00"
		If hourNum = 15 Then hourName = "07:30"
		If hourNum = 16 Then hourName = "08:00"
		If hourNum = 17 Then hourName = "08:30"
		If hourNum = 18 Then hourName = "09:00"
		If hourNum = 19 Then hourName = "09:30"
		If hourNum = 20 Then hourName = "10:00"
		If hourNum = 21 Then hourName = "10:30"
		If hourNum = 22 Then hourName = "11:00"
		If hourNum = 23 Then hourName = "11:30"
		If hourNum = 24 Then hourName = "12:00"
		If hourNum = 25 Then hourName = "12:30"
		If hourNum = 26 Then hourName = "13:00"
		If hourNum = 27 Then hourName = "13:30"
		If hourNum = 28 Then hourName = "14:00"
		If hourNum = 29 Then hourName = "14:30"
		If hourNum = 30 Then hourName = "15:00"
		If hourNum = 31 Then hourName = "15:30"
		If hourNum = 32 Then hourName = "16:00"
		If hourNum = 33 Then hourName = "16:30"
		If hourNum = 34 Then hourName = "17:00"
		If hourNum = 35 Then hourName = "17:30"
		If hourNum = 36 Then hourName = "18:00"
		If hourNum = 37 Then hourName = "18:30"
		If hourNum = 38 Then hourName = "19:00"
		If hourNum = 39 Then hourName = "19:30"
		If hourNum = 40 Then hourName = "20:00"
		If hourNum = 41 Then hourName = "20:30"
		If hourNum = 42 Then hourName = "21:00"
		If hourNum = 43 Then hourName = "21:30"
		If hourNum = 44 Then hourName = "22:00"
		If hourNum = 45 Then hourName = "22:30"
		If hourNum = 46 Then hourName = "23:00"
		If hourNum = 47 Then hourName = "23:30"
	End Function

	Public Sub Setup()
		' FormLoading stays True only while the month and year combos are filled and selected, and
		' it is cleared before the database queries run.
		FormLoading = True
		arr = New Object() {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"}
		ComboMonthSelection.Items.Clear()
		For I = 0 To 11
			' Each month item carries its number, 1 to 12, as item data, which the next loop
			' matches against today's month.
			ComboMonthSelection.Items.Add(New VB6.ListBoxItem(CStr(arr((I))), CInt(I) + 1))
		Next I
		For I = 0 To ComboMonthSelection.Items.Count - 1
			If Month(Today) = VB6.GetItemData(ComboMonthSelection, I) Then
				ComboMonthSelection.Text = VB6.GetItemString(ComboMonthSelection, I)
				Exit For
			End If
		Next I
		
		ComboYearSelection.Items.Clear()
		' The year list runs from last year to five years ahead, seven items in all, and the
		' current year is then selected.
		For y = Year(Today) - 1 To Year(Today) + 5
			ComboYearSelection.Items.Add(New VB6.ListBoxItem(CStr(y), CInt(y)))
		Next y
		For I = 0 To ComboYearSelection.Items.Count - 1
			If Year(Today) = VB6.GetItemData(ComboYearSelection, I) Then
				ComboYearSelection.Text = VB6.GetItemString(ComboYearSelection, I)
				Exit For
			End If
		Next I
		FormLoading = False
		
		check_RStemp()
		rstemp.Open("select * from room_type order by typeCode desc", Cnn)
		
		With Combo3
			.Items.Clear()
			' The "ALL TYPES" entry uses item data 0, ahead of the room types listed in descending
			' typeCode order.
			.Items.Add(New VB6.ListBoxItem("ALL TYPES", 0))
			
			Do While Not rstemp.EOF
				' The third column supplies the display text and the first column supplies the
				' item data.
				.Items.Add(New VB6.ListBoxItem(rstemp.Fields(2).Value, rstemp.Fields(0).Value))
				rstemp.MoveNext()
			Loop 
			.Text = "ALL TYPES"
		End With
		
		check_RStemp()
		' Empty and null locations are left out, so "All Location" is the only entry that stands
		' for no filter.
		rstemp.Open("select Distinct IsNull(Location,'') As Location from room Where IsNull(Location,'') <> '' order by IsNull(Location,'')", Cnn)
		cboLocation.Items.Clear()
		cboLocation.Items.Add("All Location")
		Do While Not rstemp.EOF
			cboLocation.Items.Add(rstemp.Fields("Location").Value)
			rstemp.MoveNext()
		Loop 
		' Clear leaves no selection, so selecting index 0 raises cboLocation_SelectedIndexChanged.
		' That clears RoomLocation and enables Timer1.
		cboLocation.SelectedIndex = 0
	End Sub
	
	Private Sub cboLocation_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboLocation.SelectedIndexChanged
		On Error Resume Next
		' Index 0 is "All Location", which maps to an empty filter.
		If cboLocation.SelectedIndex > 0 Then
			RoomLocation = cboLocation.Text
		Else
			RoomLocation = ""
		End If
		' The grid is hidden and the form repainted before Timer1 is enabled.
		fill.Visible = False : Me.Refresh()
		Timer1.Enabled = True
	End Sub
End Class
