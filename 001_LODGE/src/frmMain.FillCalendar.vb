' Builds the room grid on the main form, with one column per day or one column per month. fillCal
' is the entry point. In rental mode it moves dtEnd to 20 months after dtStart and hands off to
' fillCalMonth; otherwise it lays out day columns itself. Both routines reset the grid, write date
' headers tagged with OLE Automation dates, load the matching rooms into columns 0 and 1 and into
' arrTag, then colour each cell from the room's roomColor. They then pass the prepared grid to
' FillCellMonth or FillCell, sharing form-level state such as fill, rs, rstemp, arrData, arrTag
' and y.
Option Strict Off
Option Explicit On
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports Microsoft.VisualBasic
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Set by fillCal to the weekday of the first day of the current month, minus one, so a Sunday
	''' start gives 0 under the default week settings.
	''' </summary>
	Dim w As Object

    ''' <summary>
    ''' Fallback colour for rows whose second room_no lookup returns no record.
    ''' </summary>
    Dim DefaultCellColor As Color

    ''' <summary>
    ''' Monthly layout: one date column per calendar month from dtStart to dtEnd inclusive.
    ''' </summary>
    Sub fillCalMonth()
        Dim i As Integer = 0
        Dim k As Integer
        Dim c As Integer = 0
        Dim dtTempStart As Date
        Dim totDays As Integer
        Dim sqlstr As String
        Dim Row As Integer


        ' An empty year selection falls back to the current year; otherwise the combo text is
        ' converted implicitly, which Option Strict Off allows.
        If ComboYearSelection.Text = "" Then
            y = Year(Today)
        Else
            y = ComboYearSelection.Text
        End If

        ' DateDiff by month counts month boundaries crossed. For example, 15 Jan to 10 Mar gives
        ' 2, so the loop below creates three columns: Jan, Feb and Mar.
        totDays = DateDiff(DateInterval.Month, dtStart.Value, dtEnd.Value)

        fill.Clear()
        fill.RowHeadersVisible = False
        fill.ColumnHeadersVisible = True

        fill.CellDefaultBackColor = Color.WhiteSmoke
        fill.CellDefaultForeColor = Color.White
        fill.ReadOnly = True
        fill.Columns_ = 2
        fill.ImageColumns = totDays + 1

        fill.Row = 0
        fill.Col = 0

        fill.Columns(0).Width = 100
        fill.Columns(1).Width = 100

        fill.SetColumnHeader(0, "Room Type")

        fill.SetColumnHeader(1, "Room No.")

        fill.Row = 0
        fill.Col = 0
        fill.ColAlignment(c) = MSComCtl2.DataGridAlignmentConstants.dblgLeftTop
        fill.BackgroundColor = fill.BackColorFixed
        c = 0
        i = 0
        dtTempStart = dtStart.Value
        ' Date columns start at index 2, after the two fixed room columns, and run to totDays + 2
        ' inclusive, so there are totDays + 1 of them.
        For c = 2 To totDays + 2
            fill.ColWidth(c) = 450
            fill.SetColumnHeader(c, dtTempStart.ToString("MMM") & "-" & dtTempStart.ToString("yy"))
            ' The column tag stores the month's date as an OLE Automation double, which
            ' GetColumnDate later reads back through Date.FromOADate.
            fill.SetColumnTag(c, dtTempStart.ToOADate)
            dtTempStart = dtTempStart.AddMonths(1)
        Next

        check_RS()
        ' A RoomType of 0 means no type filter.
        If RoomType <> 0 Then
            sqlstr = "select * from room where typeID = " & RoomType & " "
        Else
            sqlstr = "select * from room "
        End If

        ' The location clause starts with AND or WHERE depending on whether a WHERE is already
        ' present, and single quotes are doubled so names such as O'Hara stay inside the string
        ' literal.
        If Trim(RoomLocation) <> "" Then
            If Trim(sqlstr).ToLower.Contains("where") Then
                sqlstr = sqlstr & " AND isNull(Location,'')='" & Replace(RoomLocation, "'", "''") & "'"
            Else
                sqlstr = sqlstr & " Where isNull(Location,'')='" & Replace(RoomLocation, "'", "''") & "'"
            End If
        End If
        sqlstr = sqlstr & " order by room_no asc"
        rs.Open(sqlstr, Cnn)


        ' With no matching rooms the grid is left cleared, only the headers are drawn, and the
        ' follow-up cell fill is skipped.
        If rs.RecordCount = 0 Then
            Exit Sub
        End If

        ' arrData and arrTag are resized to the new row count before the loop writes into arrTag.
        fill.Rows_ = rs.RecordCount
        ReDim arrData(fill.Rows_ + 1, fill.Columns_ + 1)
        ReDim arrTag(fill.Rows_ + 1, fill.Columns_ + 1)

        fill.Row = 0
        fill.Col = 0
        fill.WordWrap = True

        fill.CellForeColor = Color.Black

        fill.Col = 1
        fill.WordWrap = True
        fill.CellForeColor = Color.Black

        c = 0

        While Not rs.EOF
            fill.Row = c
            fill.Col = 0

            ' Field 0 of the room record goes to column 1 as the room number; field 1 is the
            ' typeID used in the lookup below.
            fill.Rows(c).Cells(1).Value = rs(0).Value
            arrTag(c, 1) = rs(0).Value
            fill.CellForeColor = Color.Black
            fill.CellFontBold = True
            Try
                fill.ColAlignment(0) = MSComCtl2.DataGridAlignmentConstants.dblgCenterTop
            Catch ex As Exception

            End Try
            ' Lets the form repaint while long room lists load.
            Application.DoEvents()

            fill.Col = 1

            ' Each room's type code is read with a separate query keyed on its typeID.
            check_RStemp()
            rstemp.Open("select room_type.typeCode from room_type where typeID = " & rs(1).Value, Cnn)
            fill.Rows(c).Cells(0).Value = rstemp("typeCode").Value
            arrTag(c, 0) = rstemp("typeCode").Value
            fill.CellForeColor = Color.Black
            fill.CellFontBold = True
            fill.ColAlignment(1) = MSComCtl2.DataGridAlignmentConstants.dblgCenterTop

            rs.MoveNext()
            c = c + 1
        End While
        c = 0
        ' Second pass: each row's room is queried again by the room number shown in column 1, to
        ' fetch its roomColor.
        For Row = 0 To fill.Rows_ - 1
            fill.Row = Row
            check_RS()
            rs.Open("select * from room where room_no = '" & Replace(fill.Rows(Row).Cells(1).Value & "", "'", "''") & "'", Cnn)

            fill.EnableHeadersVisualStyles = False

            For k = 0 To fill.Columns_ - 1
                If k > 1 Then
                    ' The header of the column for the current month and year is highlighted.
                    If Date.FromOADate(fill.GetColumnDate(k)).Year = Today.Year AndAlso Date.FromOADate(fill.GetColumnDate(k)).Month = Today.Month Then
                        fill.Columns(k).HeaderCell.Style.BackColor = Drawing.Color.LightBlue
                    End If
                End If

                If rs.RecordCount <> 0 Then

                    If k > 1 Then
                        ' roomColor holds an OLE colour and a null value means black. The tag
                        ' keeps the ARGB integer so Color.FromArgb can rebuild the colour.
                        fill.Rows(Row).Cells(k).Tag = ColorTranslator.FromOle(IIf(IsDBNull(rs("roomColor").Value), ColorTranslator.ToOle(Color.Black), rs("roomColor").Value)).ToArgb
                        fill.Rows(Row).Cells(k).Value = GetCellImage(Color.FromArgb(fill.Rows(Row).Cells(k).Tag), Color.FromArgb(fill.Rows(Row).Cells(k).Tag), "", fill.Rows(Row).Cells(k).Value)
                    Else
                        ' The two fixed room columns are shaded with the room colour, not drawn as
                        ' an image.
                        fill.Rows(Row).Cells(k).Style.backColor = ColorTranslator.FromOle(IIf(IsDBNull(rs("roomColor").Value), ColorTranslator.ToOle(Color.Black), rs("roomColor").Value))
                    End If
                Else
                    If k > 1 Then
                        fill.Rows(Row).Cells(k).Tag = DefaultCellColor.ToArgb
                        fill.Rows(Row).Cells(k).Value = GetCellImage(Color.FromArgb(fill.Rows(Row).Cells(k).Tag), Color.FromArgb(fill.Rows(Row).Cells(k).Tag), "", fill.Rows(Row).Cells(k).Value)
                    Else
                        fill.Rows(Row).Cells(k).Style.backColor = DefaultCellColor
                    End If


                End If


            Next


        Next

        ' Starts the month-level cell fill once every row and column tag is in place.
        FillCellMonth()
    End Sub

    ''' <summary>
    ''' Daily layout: one column per day from dtStart to dtEnd inclusive; rental mode switches to
    ''' the monthly layout.
    ''' </summary>
    Sub fillCal()
        ' Any run-time error below skips to the next statement, so a failed query or lookup leaves
        ' parts of the grid unfilled instead of raising.
        On Error Resume Next
        If IsRental = True Then
            ' Rental mode always shows 20 months from dtStart, overwriting whatever end date was
            ' picked.
            dtEnd.Value = DateAdd(DateInterval.Month, 20, dtStart.Value)
            fillCalMonth()
            Exit Sub
        End If
        Dim i As Integer = 0
        Dim k As Integer
        Dim c As Integer = 0
        Dim dtTempStart As Date
        Dim totDays As Integer
        Dim sqlstr As String
        Dim Row As Integer


        If ComboYearSelection.Text = "" Then
            y = Year(Today)
        Else
            y = ComboYearSelection.Text
        End If

        ' The difference is counted in days. For example, dtStart on the 1st and dtEnd on the 3rd
        ' gives 2, which produces three day columns.
        totDays = DateDiff(DateInterval.Day, dtStart.Value, dtEnd.Value)

        w = DatePart(DateInterval.Weekday, DateSerial(Year(Today), Month(Today), 1)) - 1

        fill.Clear()
        fill.RowHeadersVisible = False
        fill.ColumnHeadersVisible = True

        fill.CellDefaultBackColor = Color.WhiteSmoke
        fill.CellDefaultForeColor = Color.White
        fill.ReadOnly = True
        fill.Columns_ = 2
        fill.ImageColumns = totDays + 1

        fill.Row = 0
        fill.Col = 0
        
        fill.Columns(0).Width = 100
        fill.Columns(1).Width = 100

        fill.SetColumnHeader(0, "Room Type")

        fill.SetColumnHeader(1, "Room No.")

        fill.Row = 0
        fill.Col = 0
        fill.ColAlignment(c) = MSComCtl2.DataGridAlignmentConstants.dblgLeftTop
        fill.BackgroundColor = fill.BackColorFixed
        c = 0
        i = 0
        dtTempStart = dtStart.Value
        For c = 2 To totDays + 2
            fill.ColWidth(c) = 380
            ' The three-line header shows the month, the day number and the short weekday name.
            fill.SetColumnHeader(c, dtTempStart.ToString("MMM") & vbCrLf & dtTempStart.ToString("dd") & vbCrLf & dtTempStart.ToString("ddd"))
            fill.SetColumnTag(c, dtTempStart.ToOADate)
            dtTempStart = dtTempStart.AddDays(1)
        Next

        check_RS()
        If RoomType <> 0 Then
            sqlstr = "select * from room where typeID = " & RoomType & " "
        Else
            sqlstr = "select * from room "
        End If

        If Trim(RoomLocation) <> "" Then
            If Trim(sqlstr).ToLower.Contains("where") Then
                sqlstr = sqlstr & " AND isNull(Location,'')='" & Replace(RoomLocation, "'", "''") & "'"
            Else
                sqlstr = sqlstr & " Where isNull(Location,'')='" & Replace(RoomLocation, "'", "''") & "'"
            End If
        End If
        sqlstr = sqlstr & " order by room_no asc"
        rs.Open(sqlstr, Cnn)


        If rs.RecordCount = 0 Then
            Exit Sub
        End If

        fill.Rows_ = rs.RecordCount
        ReDim arrData(fill.Rows_ + 1, fill.Columns_ + 1)
        ReDim arrTag(fill.Rows_ + 1, fill.Columns_ + 1)

        fill.Row = 0
        fill.Col = 0
        fill.WordWrap = True

        fill.CellForeColor = Color.Black

        fill.Col = 1
        fill.WordWrap = True
        fill.CellForeColor = Color.Black

        c = 0

        While Not rs.EOF
            fill.Row = c
            fill.Col = 0

            fill.Rows(c).Cells(1).Value = rs(0).Value
            arrTag(c, 1) = rs(0).Value


            fill.CellForeColor = Color.Black
            fill.CellFontBold = True
            fill.ColAlignment(0) = MSComCtl2.DataGridAlignmentConstants.dblgCenterTop
            Application.DoEvents()
            fill.Col = 1
            check_RStemp()
            rstemp.Open("select room_type.typeCode from room_type where typeID = " & rs(1).Value, Cnn)
            fill.Rows(c).Cells(0).Value = rstemp("typeCode").Value
            arrTag(c, 0) = rstemp("typeCode").Value


            fill.CellForeColor = Color.Black
            fill.CellFontBold = True
            fill.ColAlignment(1) = MSComCtl2.DataGridAlignmentConstants.dblgCenterTop

            rs.MoveNext()
            c = c + 1
        End While
        c = 0
        For Row = 0 To fill.Rows_ - 1
            fill.Row = Row
            check_RS()
            ' Same per-row colour lookup as the monthly layout, keyed on the room number in column
            ' 1.
            rs.Open("select * from room where room_no = '" & Replace(fill.Rows(Row).Cells(1).Value & "", "'", "''") & "'", Cnn)

            fill.EnableHeadersVisualStyles = False

            For k = 0 To fill.Columns_ - 1
                If k > 1 Then
                    ' Highlights the column whose date equals today; the whole date value is
                    ' compared, not just the month.
                    If Date.FromOADate(fill.GetColumnDate(k)) = Today Then
                        fill.Columns(k).HeaderCell.Style.backColor = Drawing.Color.LightBlue
                    End If
                End If

                If rs.RecordCount <> 0 Then

                    If k > 1 Then
                        fill.Rows(Row).Cells(k).Tag = ColorTranslator.FromOle(IIf(IsDBNull(rs("roomColor").Value), ColorTranslator.ToOle(Color.Black), rs("roomColor").Value)).ToArgb
                        fill.Rows(Row).Cells(k).Value = GetCellImage(Color.FromArgb(fill.Rows(Row).Cells(k).Tag), Color.FromArgb(fill.Rows(Row).Cells(k).Tag), "", fill.Rows(Row).Cells(k).Value)
                    Else
                        fill.Rows(Row).Cells(k).Style.backColor = ColorTranslator.FromOle(IIf(IsDBNull(rs("roomColor").Value), ColorTranslator.ToOle(Color.Black), rs("roomColor").Value))
                    End If
                Else
                    If k > 1 Then
                        fill.Rows(Row).Cells(k).Tag = DefaultCellColor.ToArgb
                        fill.Rows(Row).Cells(k).Value = GetCellImage(Color.FromArgb(fill.Rows(Row).Cells(k).Tag), Color.FromArgb(fill.Rows(Row).Cells(k).Tag), "", fill.Rows(Row).Cells(k).Value)
                    Else
                        fill.Rows(Row).Cells(k).Style.backColor = DefaultCellColor
                    End If


                End If


            Next


        Next

        ' Starts the day-level cell fill once the grid is laid out and coloured.
        FillCell()
    End Sub


End Class
