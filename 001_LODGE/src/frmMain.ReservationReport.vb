' Builds and shows a reservation confirmation report for the reservation picked from the grid
' data. It opens three recordsets on the shared connection: the reservation keyed by the selected
' cell, the company settings, and the guest found through the reservation's guest_id, so the guest
' query has to run after the reservation one. It then walks the labels of Section4 and fills each
' one by name from those recordsets. For the body label it loads a text template from the program
' folder and replaces numbered tags with computed values. The report is shown modally, and the
' reservation recordset is closed once it is dismissed.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
	
	Private Sub GenerateReport()
		
		Call check_RS
		' The cell value passes through CInt and then CStr, so a non-numeric cell raises an error
		' before the query runs, and the key goes into the SQL unquoted as a number.
		rs.Open("select * from room_reservation where room_reservation.room_res_no = " & CStr(CInt(arrData(nRow, nCol))), Cnn)
		
		Call check_RS1
		' Company fields are read from whichever company row is current after the open.
		rs1.Open("select * from company", Cnn)
		
		Call check_RS2
		' The guest_id is taken from the current reservation row and joined into the SQL unquoted.
		rs2.Open("select * from guest where guest_id = " & rs.Fields("guest_id").Value, Cnn)
		
		'CONNECTION WITH FILE SYSTEM OBJECT
		Dim fs As New Scripting.FileSystemObject
		Dim TextStream As Object
		Dim myStr As String
		Dim nDays As Short
		Dim nAmount As Object
		' The second argument lists every label name that the loop below fills in.
		Dim a As Object = New rptCollection("Reservation Confirmation", "lbld,lblComp,lblAddPh,lblAddPo,lblTel,lblFax,lblName,lblAdd,lblDear,lblSDate,lblEDate,lblResNo,lblRoomNo,lblLOS,lblChIn,lblChOut,lblTDate,lblBy,lblBody") 'DataReport
		
		a.DataSource = rs
		
		' Controls are indexed from 1 to Count, so the collection is read as one-based here.
		For I = 1 To a.Sections("Section4").Controls.Count
			' Only report labels get captions, and all other controls are passed over.
			If TypeOf a.Sections("Section4").Controls.Item(I) Is MSDataReportLib.RptLabel Then
				'DATE IN DATA REPORT
				If a.Sections("Section4").Controls.Item(I).name = "lbld" Then
					a.Sections("Section4").Controls.Item(I).Caption = Now
				End If
				If a.Sections("Section4").Controls.Item(I).name = "lblComp" Then
					' A null company value becomes a single space rather than an empty caption.
					a.Sections("Section4").Controls.Item(I).Caption = IIf(IsDBNull(rs1.Fields("Company_Name").Value), " ", rs1.Fields("Company_Name").Value)
				End If
				If a.Sections("Section4").Controls.Item(I).name = "lblAddPh" Then
					a.Sections("Section4").Controls.Item(I).Caption = IIf(IsDBNull(rs1.Fields("Company_PhysicalAddress").Value), " ", rs1.Fields("Company_PhysicalAddress").Value)
				End If
				If a.Sections("Section4").Controls.Item(I).name = "lblAddPo" Then
					a.Sections("Section4").Controls.Item(I).Caption = IIf(IsDBNull(rs1.Fields("Company_PostalAddress").Value), " ", rs1.Fields("Company_PostalAddress").Value)
				End If
				If a.Sections("Section4").Controls.Item(I).name = "lblTel" Then
					a.Sections("Section4").Controls.Item(I).Caption = ": " & IIf(IsDBNull(rs1.Fields("Company_Telephone").Value), " ", rs1.Fields("Company_Telephone").Value)
				End If
				If a.Sections("Section4").Controls.Item(I).name = "lblFax" Then
					a.Sections("Section4").Controls.Item(I).Caption = ": " & IIf(IsDBNull(rs1.Fields("Company_Fax").Value), " ", rs1.Fields("Company_Fax").Value)
				End If
				'NAME AND ADDRESSEE IN DATA REPORT
				If a.Sections("Section4").Controls.Item(I).name = "lblName" Then
					' Any sex value other than exactly "Female" gets the MR title.
					If rs2.Fields("sex").Value = "Female" Then
						a.Sections("Section4").Controls.Item(I).Caption = "MRS " & UCase(rs2.Fields("first_name").Value) & " " & UCase(rs2.Fields("last_name").Value)
					Else
						a.Sections("Section4").Controls.Item(I).Caption = "MR " & UCase(rs2.Fields("first_name").Value) & " " & UCase(rs2.Fields("last_name").Value)
					End If
				End If
				If a.Sections("Section4").Controls.Item(I).name = "lblAdd" Then
					a.Sections("Section4").Controls.Item(I).Caption = UCase(rs2.Fields("address").Value)
				End If
				
				'SALUTATION IN DATA REPORT
				If a.Sections("Section4").Controls.Item(I).name = "lblDear" Then
					If rs2.Fields("sex").Value = "Female" Then
						a.Sections("Section4").Controls.Item(I).Caption = "Dear MRS " & UCase(rs2.Fields("first_name").Value)
					Else
						a.Sections("Section4").Controls.Item(I).Caption = "Dear MR " & UCase(rs2.Fields("first_name").Value)
					End If
				End If
				
				'VERBIAGE IN DATA REPORT
				If a.Sections("Section4").Controls.Item(I).name = "lblSDate" Then
					a.Sections("Section4").Controls.Item(I).Caption = ": " & rs.Fields("date_reserved").Value
				End If
				
				If a.Sections("Section4").Controls.Item(I).name = "lblEDate" Then
					' The lenght_of_stay column holds a date. One day is added through its OLE
					' Automation value, so a stay ending on the 5th shows the 6th.
					a.Sections("Section4").Controls.Item(I).Caption = ": " & Date.FromOADate(CDate(rs.Fields("lenght_of_stay").Value).ToOADate + 1)
				End If
				
				If a.Sections("Section4").Controls.Item(I).name = "lblResNo" Then
					a.Sections("Section4").Controls.Item(I).Caption = ": " & rs.Fields("room_res_no").Value
				End If
				
				If a.Sections("Section4").Controls.Item(I).name = "lblRoomNo" Then
					a.Sections("Section4").Controls.Item(I).Caption = ": " & rs.Fields("room_no").Value
				End If
				
				If a.Sections("Section4").Controls.Item(I).name = "lblLOS" Then
					' The day count is inclusive. With date_reserved on the 1st and lenght_of_stay
					' on the 3rd, DateDiff gives 2, plus 1 makes 3.
					a.Sections("Section4").Controls.Item(I).Caption = ": " & DateDiff(DateInterval.Day, CDate(rs.Fields("date_reserved").Value), CDate(rs.Fields("lenght_of_stay").Value)) + 1
				End If
				If a.Sections("Section4").Controls.Item(I).name = "lblChIn" Then
					a.Sections("Section4").Controls.Item(I).Caption = ": " & IIf(IsDBNull(rs1.Fields("Company_CI").Value), " ", rs1.Fields("Company_CI").Value)
				End If
				If a.Sections("Section4").Controls.Item(I).name = "lblChOut" Then
					a.Sections("Section4").Controls.Item(I).Caption = ": " & IIf(IsDBNull(rs1.Fields("Company_CO").Value), " ", rs1.Fields("Company_CO").Value)
				End If
				If a.Sections("Section4").Controls.Item(I).name = "lblTDate" Then
					a.Sections("Section4").Controls.Item(I).Caption = ": " & rs.Fields("reservation_date").Value
				End If
				If a.Sections("Section4").Controls.Item(I).name = "lblBy" Then
					a.Sections("Section4").Controls.Item(I).Caption = ": " & UCase(userLogin)
				End If
				If a.Sections("Section4").Controls.Item(I).name = "lblBody" Then
					'MESSAGE FROM TEXT
					myStr = VB6.GetPath & "\4LODGE.txt"
					If fs.FileExists(myStr) Then
						' The file is opened for reading with the create flag set and in ASCII
						' mode (TristateFalse).
						TextStream = fs.OpenTextFile(myStr, Scripting.IOMode.ForReading, True, Scripting.Tristate.TristateFalse)
						myStr = TextStream.ReadAll
						'REPLACE TAGS OF MSGBOD WITH ACTUAL DATA
						myStr = Replace(myStr, "#1", rs1.Fields("Company_DepositPercent").Value & "% ")
						myStr = Replace(myStr, "#2", ": " & rs1.Fields("Company_AccountNumber").Value & " Bank Name: " & rs1.Fields("Company_BankName").Value)
						' A flag of 1 means the reservation carries its own rate, which then
						' replaces the room type rate.
						If rs.Fields("rate_changed").Value = 1 Then
							' For example, rate_new 50 over 3 inclusive days gives an amount of
							' 150.
							nDays = DateDiff(DateInterval.Day, CDate(rs.Fields("date_reserved").Value), CDate(rs.Fields("lenght_of_stay").Value)) + 1
							nAmount = rs.Fields("rate_new").Value * nDays
						Else
							check_RStemp()
							' The room number is quoted and any single quote in it is doubled, so
							' it fits inside the SQL string literal.
							rstemp.Open("select room_type.rate, room_type.typeID, room.typeID from room_type, room where room_type.typeID = room.typeID and room.room_no = '" & Replace(rs.Fields("room_no").Value & "", "'", "''") & "'", Cnn)
							If rstemp.RecordCount > 0 Then
								nDays = DateDiff(DateInterval.Day, CDate(rs.Fields("date_reserved").Value), CDate(rs.Fields("lenght_of_stay").Value)) + 1
								nAmount = rstemp.Fields("rate").Value * nDays
							Else
								' With no matching room type the #3 tag shows a zero currency
								' amount.
								nAmount = 0
							End If
						End If
						myStr = Replace(myStr, "#3", FormatCurrency(nAmount, 2))
						' The #4 deadline is today plus Company_DepositDays, so a value of 7 gives
						' the date one week ahead.
						myStr = Replace(myStr, "#4", CStr(DateAdd(DateInterval.Day, rs1.Fields("Company_DepositDays").Value, Today)))
						a.Sections("Section4").Controls.Item(I).Caption = myStr
					End If
				End If
			End If
		Next I
		
		'SHOW THE RPT
		a.Show(VB6.FormShowConstants.Modal)
		' Only the reservation recordset is closed here, while rs1, rs2 and rstemp stay open after
		' the report closes.
		rs.Close()
		
	End Sub
End Class
