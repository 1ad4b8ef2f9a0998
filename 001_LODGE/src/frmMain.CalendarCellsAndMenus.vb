' Paints the room-booking calendar grid. FillCell (one column per day) and FillCellMonth (one
' column per month) walk every room that matches the RoomType and RoomLocation filters. For each
' room they walk its reservations not yet checked in and then its room transactions. For each date
' column inside a booking's range they record the booking number in arrData and a tag (R, C or IN)
' in arrTag, at the same row and column as the grid cell. The cell itself is drawn by
' GetCellImage, which paints left and right halves into the cell's existing bitmap, so an arrival
' and a departure can share one day. Both fills need dtStart, dtEnd, the grid's column dates and
' arrData/arrTag sized for every row and date column before they run; the rest of the file opens
' dialogs from menus and wraps the Pastel CSV export in the blpastel flag.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports LODGE._4POSCommon
Imports System.Management
Imports _4POSWhatsApp

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Filling Cells"


    ''' <summary>
    ''' Builds the day view. Row y is the y-th room returned by the room query, and columns 2 to
    ''' days+1 are dates read back from the grid with GetColumnDate. Reservations are processed
    ''' first and transactions after them, so a transaction covering the same cell overwrites that
    ''' cell's arrData/arrTag entry.
    ''' </summary>
    Private Sub FillCell()
        Dim l, x As Integer
        ' Starts at -1 because it is incremented before each room is handled, so the first room
        ' lands on row 0.
        Dim y As Integer = -1
        Dim rs As New ADODB.Recordset
        Dim days As Integer
        Dim cellColor As Color
        Dim NoColor As Color
        days = 0

        x = 0
        
        Try

            ' Inclusive count of days: 1 March to 7 March gives a DateDiff of 6, plus 1 = 7 date
            ' columns, numbered 2 to 8.
            days = DateDiff(DateInterval.Day, dtStart.Value, dtEnd.Value) + 1

            check_RS()

            Dim strSQL1 As String
            ' A RoomType of 0 means no type filter; otherwise CInt keeps the value numeric in the
            ' SQL text.
            If RoomType <> 0 Then
                strSQL1 = "select * from room where typeID = " & CInt(RoomType) & " "
            Else
                strSQL1 = "select * from room "
            End If

            ' The location filter is joined with AND when the type filter already produced a WHERE
            ' clause, and with WHERE otherwise. isNull turns a missing Location into an empty
            ' string, and quotes in RoomLocation are doubled so they stay inside the literal.
            If Trim(RoomLocation) <> "" Then
                If Trim(strSQL1).ToLower.Contains("where") Then
                    strSQL1 += " AND isNull(Location,'')='" & Replace(RoomLocation, "'", "''") & "'"
                Else
                    strSQL1 += " Where isNull(Location,'')='" & Replace(RoomLocation, "'", "''") & "'"
                End If
            End If

            ' Rooms come back in room_no order, and that order decides which grid row and which
            ' arrData/arrTag row each room's bookings go into.
            strSQL1 += " order by room_no asc"

            rs.Open(strSQL1, Cnn)

            Dim strTag As String = ""
            While rs.EOF = False
                y += 1
                fill.Row = y

                check_RS1()

                Dim rs1 As New ADODB.Recordset
                ' Only reservations not yet checked in are read here; checked-in stays come from
                ' room_transaction further down.
                rs1.Open("select * from room_reservation where status<>'CHECKED-IN' and room_no = '" & Replace(rs.Fields("room_no").Value & "", "'", "''") & "'", Cnn)

                If rs1.RecordCount > 0 Then
                    While rs1.EOF = False
                        Dim dtStartRes As Date
                        Dim dtEndRes As Date

                        dtStartRes = rs1.Fields("date_reserved").Value
                        ' lenght_of_stay is used as the departure date: it is compared with the
                        ' column dates as the end of the range.
                        dtEndRes = rs1.Fields("lenght_of_stay").Value

                        For l = 2 To days + 1
                            strTag = ""
                            ' The reservation range includes its end date (<=), unlike the first
                            ' transaction range below, so the departure day is visited and gets a
                            ' half cell.
                            If Date.FromOADate(fill.GetColumnDate(l)) >= dtStartRes And Date.FromOADate(fill.GetColumnDate(l)) <= dtEndRes Then

                                ' Status picks tag and colour: Not Confirmed gives R in the
                                ' reserved colour, Confirmed gives C in the confirmed colour, and
                                ' any other status leaves the tag empty.
                                If rs1.Fields("status").Value = "Not Confirmed" Then
                                    strTag = "R"
                                    cellColor = lblReserved.BackColor
                                ElseIf rs1.Fields("status").Value = "Confirmed" Then
                                    strTag = "C"
                                    cellColor = lblConfirmed.BackColor
                                End If

                                fill.Col = l
                                fill.Row = y

                                ' On the departure day the arrays are written only if that cell
                                ' already carries a tag; an untagged departure cell is left
                                ' without an owner.
                                If Date.FromOADate(fill.GetColumnDate(l)) = dtEndRes And arrTag(y, l) = "" Then
                                    'arrTag is  empty, now means the room reservation for previous is being deleted
                                Else
                                    arrData(y, l) = rs1.Fields("room_res_no").Value
                                    arrTag(y, l) = strTag
                                End If


                                ' A one-day reservation has its only column on both its start and
                                ' its end date, so it is always recorded, even when the rule above
                                ' skipped it.
                                If dtStartRes = dtEndRes Then
                                    arrData(y, l) = rs1.Fields("room_res_no").Value
                                    arrTag(y, l) = strTag
                                End If

                                ' The arrival column gets the colour on its right half, the
                                ' departure column on its left half, and every column between them
                                ' the whole cell. NoColor keeps its default, Color.Empty, which is
                                ' fully transparent, so the other half keeps what the cell's image
                                ' already showed: an arrival on another booking's departure day
                                ' shows both.
                                If Date.FromOADate(fill.GetColumnDate(l)) = dtStartRes Then
                                    fill.Rows(y).Cells(l).Value = GetCellImage(NoColor, cellColor, strTag, fill.Rows(y).Cells(l).Value)
                                ElseIf Date.FromOADate(fill.GetColumnDate(l)) = dtEndRes Then
                                    If l <= days + 1 Then
                                        fill.Rows(y).Cells(l).Value = GetCellImage(cellColor, NoColor, "", fill.Rows(y).Cells(l).Value)
                                    End If
                                Else
                                    fill.Rows(y).Cells(l).Value = GetCellImage(cellColor, cellColor, strTag, fill.Rows(y).Cells(l).Value)
                                End If
                            End If
                        Next
                        rs1.MoveNext()
                    End While
                End If
                rs1.Close()

                check_RS1()

                'Allocated rooms
                rs1 = Nothing
                rs1 = New ADODB.Recordset

                Dim GrDateAlloc As Date
                Dim dtEndAlloc As Date

                ' Allocated stays are transactions whose status is not 1; they are drawn with the
                ' IN tag in the checked-in colour.
                rs1.Open("select * from room_transaction where status<>1 and room_no = '" & Replace(rs.Fields("room_no").Value & "", "'", "''") & "'", Cnn)

                If rs1.RecordCount > 0 Then
                    While rs1.EOF = False
                        GrDateAlloc = rs1.Fields("room_trans_date").Value
                        dtEndAlloc = rs1.Fields("lenght_of_stay").Value

                        For l = 2 To days + 1
                            strTag = ""
                            ' This range excludes the end date, so the departure column is not
                            ' tagged here; it only gets its left half from the look-ahead below.
                            If Date.FromOADate(fill.GetColumnDate(l)) >= GrDateAlloc And Date.FromOADate(fill.GetColumnDate(l)) < dtEndAlloc Then
                                strTag = "IN"
                                cellColor = lblCheckedIn.BackColor
                                fill.Col = l
                                fill.Row = y

                                arrData(y, l) = rs1.Fields("room_trans_no").Value
                                arrTag(y, l) = strTag

                                If Date.FromOADate(fill.GetColumnDate(l)) = GrDateAlloc Then
                                    fill.Rows(y).Cells(l).Value = GetCellImage(NoColor, cellColor, strTag, fill.Rows(y).Cells(l).Value)
                                Else
                                    fill.Rows(y).Cells(l).Value = GetCellImage(cellColor, cellColor, strTag, fill.Rows(y).Cells(l).Value)
                                End If

                                ' Look-ahead: when the next column is the departure date, its left
                                ' half is painted. The l <= days guard keeps l + 1 within the last
                                ' date column, days+1.
                                If l <= days Then
                                    If Date.FromOADate(fill.GetColumnDate(l + 1)) = dtEndAlloc Then
                                        fill.Rows(y).Cells(l + 1).Value = GetCellImage(cellColor, NoColor, "", fill.Rows(y).Cells(l + 1).Value)
                                    End If

                                End If
                            End If

                            'horrible work around
                            If Date.FromOADate(fill.GetColumnDate(l)) >= GrDateAlloc And Date.FromOADate(fill.GetColumnDate(l)) <= dtEndAlloc Then
                                ' Second pass over the inclusive range. It tags again the columns
                                ' already tagged above, and it tags the departure column only when
                                ' arrival and departure fall on the same day.
                                strTag = "IN"
                                cellColor = lblCheckedIn.BackColor
                                fill.Col = l
                                fill.Row = y
                                ' For a stay from 5 March to 5 March the first block never
                                ' matches, because a column cannot be both >= and < the same date.
                                ' This block is therefore the only place where such a stay is
                                ' tagged and where its right half is drawn.
                                If Date.FromOADate(fill.GetColumnDate(l)) = dtEndAlloc Then
                                    If GrDateAlloc = dtEndAlloc Then
                                        arrTag(y, l) = strTag
                                        arrData(y, l) = rs1.Fields("room_trans_no").Value
                                    End If
                                Else
                                    arrTag(y, l) = strTag
                                    arrData(y, l) = rs1.Fields("room_trans_no").Value
                                End If

                                ' Repaints the arrival half already drawn above; for a same-day
                                ' stay this is its only drawing.
                                If Date.FromOADate(fill.GetColumnDate(l)) = GrDateAlloc Then

                                    fill.Rows(y).Cells(l).Value = GetCellImage(NoColor, cellColor, strTag, fill.Rows(y).Cells(l).Value)
                                End If
                            End If
                        Next
                        rs1.MoveNext()
                    End While
                End If
                rs1.Close()
                ' Next room; y is advanced at the top of the loop.
                rs.MoveNext()
            End While
            System.GC.Collect()
        Catch ex As Exception
            ' Any failure stops the fill at the current room and reports it in a message box;
            ' cells drawn so far stay as they are.
            MsgBox("There occured an error while filling calendar!" & Environment.NewLine & ex.Message)
        Finally
            ' Closes the room recordset whether or not the loop finished.
            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Month view, built by the same steps as FillCell but with one column per month. The range
    ''' tests and the half-cell choice compare each booking's dates with the date GetColumnDate
    ''' returns for a month column, so only a booking that starts or ends exactly on that date gets
    ''' a half cell.
    ''' </summary>
    Private Sub FillCellMonth()
        Dim l, x As Integer
        Dim y As Integer = -1
        Dim rs As New ADODB.Recordset
        Dim months As Integer
        Dim cellColor As Color
        Dim NoColor As Color

        months = 0
        x = 0
        
        Try

            ' Inclusive month count that ignores the day of month: 15 January to 2 March gives a
            ' DateDiff of 2, plus 1 = 3 columns, numbered 2 to 4.
            months = DateDiff(DateInterval.Month, dtStart.Value, dtEnd.Value) + 1

            check_RS()

            Dim strSQL1 As String
            If RoomType <> 0 Then
                strSQL1 = "select * from room where typeID = " & CInt(RoomType) & " "
            Else
                strSQL1 = "select * from room "
            End If

            If Trim(RoomLocation) <> "" Then
                If Trim(strSQL1).ToLower.Contains("where") Then
                    strSQL1 += " AND isNull(Location,'')='" & Replace(RoomLocation, "'", "''") & "'"
                Else
                    strSQL1 += " Where isNull(Location,'')='" & Replace(RoomLocation, "'", "''") & "'"
                End If
            End If

            strSQL1 += " order by room_no asc"

            rs.Open(strSQL1, Cnn)

            Dim strTag As String = ""
            While rs.EOF = False
                y += 1
                fill.Row = y

                check_RS1()

                Dim rs1 As New ADODB.Recordset
                rs1.Open("select * from room_reservation where status<>'CHECKED-IN' and room_no = '" & Replace(rs.Fields("room_no").Value & "", "'", "''") & "'", Cnn)

                If rs1.RecordCount > 0 Then
                    While rs1.EOF = False
                        Dim dtStartRes As Date
                        Dim dtEndRes As Date

                        dtStartRes = rs1.Fields("date_reserved").Value
                        dtEndRes = rs1.Fields("lenght_of_stay").Value

                        ' Same status rules and half-cell drawing as the day view, over month
                        ' columns 2 to months+1.
                        For l = 2 To months + 1
                            strTag = ""
                            If Date.FromOADate(fill.GetColumnDate(l)) >= dtStartRes And Date.FromOADate(fill.GetColumnDate(l)) <= dtEndRes Then

                                If rs1.Fields("status").Value = "Not Confirmed" Then
                                    strTag = "R"
                                    cellColor = lblReserved.BackColor
                                ElseIf rs1.Fields("status").Value = "Confirmed" Then
                                    strTag = "C"
                                    cellColor = lblConfirmed.BackColor
                                End If

                                fill.Col = l
                                fill.Row = y

                                If Date.FromOADate(fill.GetColumnDate(l)) = dtEndRes And arrTag(y, l) = "" Then
                                    'arrTag is  empty, now means the room reservation for previous is being deleted
                                Else
                                    arrData(y, l) = rs1.Fields("room_res_no").Value
                                    arrTag(y, l) = strTag
                                End If


                                If dtStartRes = dtEndRes Then
                                    arrData(y, l) = rs1.Fields("room_res_no").Value
                                    arrTag(y, l) = strTag
                                End If

                                If Date.FromOADate(fill.GetColumnDate(l)) = dtStartRes Then
                                    fill.Rows(y).Cells(l).Value = GetCellImage(NoColor, cellColor, strTag, fill.Rows(y).Cells(l).Value)
                                ElseIf Date.FromOADate(fill.GetColumnDate(l)) = dtEndRes Then
                                    If l <= months + 1 Then
                                        fill.Rows(y).Cells(l).Value = GetCellImage(cellColor, NoColor, "", fill.Rows(y).Cells(l).Value)
                                    End If
                                Else
                                    fill.Rows(y).Cells(l).Value = GetCellImage(cellColor, cellColor, strTag, fill.Rows(y).Cells(l).Value)
                                End If
                            End If
                        Next
                        rs1.MoveNext()
                    End While
                End If
                rs1.Close()

                check_RS1()

                'Allocated rooms
                rs1 = Nothing
                rs1 = New ADODB.Recordset

                Dim GrDateAlloc As Date
                Dim dtEndAlloc As Date

                rs1.Open("select * from room_transaction where status<>1 and room_no = '" & Replace(rs.Fields("room_no").Value & "", "'", "''") & "'", Cnn)

                If rs1.RecordCount > 0 Then
                    While rs1.EOF = False
                        GrDateAlloc = rs1.Fields("room_trans_date").Value
                        dtEndAlloc = rs1.Fields("lenght_of_stay").Value

                        For l = 2 To months + 1
                            strTag = ""
                            If Date.FromOADate(fill.GetColumnDate(l)) >= GrDateAlloc And Date.FromOADate(fill.GetColumnDate(l)) < dtEndAlloc Then
                                strTag = "IN"
                                cellColor = lblCheckedIn.BackColor
                                fill.Col = l
                                fill.Row = y

                                arrData(y, l) = rs1.Fields("room_trans_no").Value
                                arrTag(y, l) = strTag

                                If Date.FromOADate(fill.GetColumnDate(l)) = GrDateAlloc Then
                                    fill.Rows(y).Cells(l).Value = GetCellImage(NoColor, cellColor, strTag, fill.Rows(y).Cells(l).Value)
                                Else
                                    fill.Rows(y).Cells(l).Value = GetCellImage(cellColor, cellColor, strTag, fill.Rows(y).Cells(l).Value)
                                End If

                                ' As in FillCell, the guard keeps l + 1 within the last month
                                ' column, months+1.
                                If l <= months Then
                                    If Date.FromOADate(fill.GetColumnDate(l + 1)) = dtEndAlloc Then
                                        fill.Rows(y).Cells(l + 1).Value = GetCellImage(cellColor, NoColor, "", fill.Rows(y).Cells(l + 1).Value)
                                    End If

                                End If
                            End If

                            'horrible work around
                            If Date.FromOADate(fill.GetColumnDate(l)) >= GrDateAlloc And Date.FromOADate(fill.GetColumnDate(l)) <= dtEndAlloc Then
                                strTag = "IN"
                                cellColor = lblCheckedIn.BackColor
                                fill.Col = l
                                fill.Row = y
                                If Date.FromOADate(fill.GetColumnDate(l)) = dtEndAlloc Then
                                    If GrDateAlloc = dtEndAlloc Then
                                        arrTag(y, l) = strTag
                                        arrData(y, l) = rs1.Fields("room_trans_no").Value
                                    End If
                                Else
                                    arrTag(y, l) = strTag
                                    arrData(y, l) = rs1.Fields("room_trans_no").Value
                                End If

                                If Date.FromOADate(fill.GetColumnDate(l)) = GrDateAlloc Then

                                    fill.Rows(y).Cells(l).Value = GetCellImage(NoColor, cellColor, strTag, fill.Rows(y).Cells(l).Value)
                                End If
                            End If
                        Next
                        rs1.MoveNext()
                    End While
                End If
                rs1.Close()
                rs.MoveNext()
            End While
            System.GC.Collect()
        Catch ex As Exception
            MsgBox("There occured an error while filling calendar!" & Environment.NewLine & ex.Message)
        Finally
            If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Paints a booking into a cell bitmap and returns it. When the cell already holds an image,
    ''' that same bitmap is drawn on and returned, so calls for the same cell layer on top of each
    ''' other; otherwise a new bitmap is made, sized from column 2's width and row 0's height.
    ''' LeftColor fills the left half, RightColor the right half, and Text is written over them in
    ''' white bold Arial.
    ''' </summary>
    Public Function GetCellImage(ByVal LeftColor As Color, ByVal RightColor As Color, ByVal Text As String, ByVal CellImage As Image) As Image
        Dim CellWidth As Integer = fill.Columns(2).Width
        Dim CellHeight As Integer = fill.Rows(0).Height
        Dim bmp As Bitmap = CellImage
        If IsNothing(CellImage) Then
            bmp = New Bitmap(CellWidth, CellHeight)
        End If
        Dim Gr As Graphics = Graphics.FromImage(bmp)
        Dim TXTfont As New Font("Arial", 9, FontStyle.Bold)
        Dim TextSize As Size
        Dim fmt As TextFormatFlags
        Dim sz As New Size(Integer.MaxValue, Integer.MaxValue)
        fmt = TextFormatFlags.Default
        TextSize = TextRenderer.MeasureText(Gr, "lName2", TXTfont, sz, fmt)
        ' Text starts three quarters of the way across the cell. A width of 40 gives 20, then 20 +
        ' 10 = 30, and the string is drawn at x 22 (30 - 8), y 2.
        Dim TextX As Integer = CellWidth / 2
        TextX = TextX + TextX / 2
        Dim heighDiff As Integer = 0
        ' When the halves differ, each is drawn 1 pixel narrower. For a width of 40 the left fill
        ' covers x 0 to 18 and the right fill x 20 to 38, so columns 19 and 39 keep their earlier
        ' pixels.
        If LeftColor <> RightColor Then
            heighDiff = 1
        End If

        Using lBrush As New SolidBrush(LeftColor), rBrush As New SolidBrush(RightColor)
            If Not IsNothing(LeftColor) Then Gr.FillRectangle(lBrush, New Rectangle(New Point(0, 0), New Size(CellWidth / 2 - heighDiff, CellHeight)))
            If Not IsNothing(RightColor) Then Gr.FillRectangle(rBrush, New Rectangle(New Point(CellWidth / 2, 0), New Size(CellWidth / 2 - heighDiff, CellHeight)))
        End Using
        ' Drawn after the fills so the tag sits on top of the colours; an empty Text draws
        ' nothing.
        Gr.DrawString(Text, TXTfont, Brushes.White, New Point(TextX - 8, 2))
        ' The font and the Graphics object are released here, while the bitmap goes back to the
        ' caller, which stores it in the cell.
        TXTfont.Dispose()
        Gr.Dispose()
        Return bmp
    End Function


    ''' <summary>
    ''' Returns the pixel width of Text in the same bold Arial 9 font that GetCellImage draws with.
    ''' It is measured on Gr with unlimited room, so nothing wraps, and any failure while measuring
    ''' returns -1 instead of a width.
    ''' </summary>
    Public Function GetTextWidth(ByVal Text As String, ByVal Gr As Graphics) As Integer
        Dim sz As New Size(Integer.MaxValue, Integer.MaxValue)
        Dim fmt As TextFormatFlags
        Dim fnt As New Font("Arial", 9, FontStyle.Bold)
        Try
            Dim TextSize As Size = TextRenderer.MeasureText(Gr, Text, fnt, sz, fmt)
            Return TextSize.Width
        Catch ex As Exception
            Return -1
        End Try
    End Function

    Public Sub mnuAccAllloc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' Shown modally with the main form as owner, so the calendar is blocked until the dialog
        ' closes.
        frmAccAlloc.ShowDialog(Me)
    End Sub

    Public Sub mnuEditCheckIn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditCheckIn.Click
        ' The edit dialogs are modal and owned by this form; nothing here redraws the calendar
        ' afterwards.
        frmEditCheckin_NEW.ShowDialog(Me)
    End Sub

    Public Sub mnuEditReservation_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditReservation.Click
        EditReservation_NEW.ShowDialog(Me)
    End Sub

    Public Sub mnuGroupReservation_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGroupReservation.Click
        ' Shown modally without an owner, unlike the edit dialogs above.
        frmGroupReservation.ShowDialog()
    End Sub

    Public Sub mnuMaintainDenominations_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        frmFloatLister.ShowDialog(Me)
    End Sub

    Public Sub mnuMaintainTerminals_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        frmPOSlist.ShowDialog()
    End Sub

    Public Sub mnuPastelExport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' blpastel is set to True just for the call to ExportToCSVFile and is set back to False
        ' when the export returns.
        blpastel = True
        ExportToCSVFile()
        blpastel = False
    End Sub

    Public Sub mnuPastelVariables_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' Calls loadItem with 0 rather than showing the form directly.
        frmPastelVariables.loadItem(0)
    End Sub

#End Region

End Class
