' Stand-in for AxMSComCtl2.AxMonthView, the Windows Forms wrapper of the MonthView ActiveX control
' of MSComCtl2 (Microsoft Windows Common Controls-2), which cannot be hosted under Mono. A month
' calendar drawn by itself in the size the designer gives (Mono's own MonthCalendar draws no day
' numbers here): a title with buttons for the month before and after, the week-day names, six
' weeks of dates and today's date. A click on a date makes it the Value and raises DateClick;
' the arrow keys move the Value a day or a week.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.AxMSComCtl2

    Public Class AxMonthView
        Inherits System.Windows.Forms.Control
        Implements ISupportInitialize

        Public Event DateClick As DMonthViewEvents_DateClickEventHandler

        Private Const TitleHeight As Integer = 22
        Private Const DayNameHeight As Integer = 16
        Private Const TodayHeight As Integer = 16

        Private mValue As Date = Today
        Private mMonth As Date = New Date(Today.Year, Today.Month, 1)

        Public Sub New()
            MyBase.New()
            SetStyle(ControlStyles.Selectable Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = SystemColors.Window
            Size = New Size(173, 168)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' The month view keeps no setting the program reads, so its state is only held.
        ''' </summary>
        Public Property OcxState() As System.Windows.Forms.AxHost.State

        ''' <summary>
        ''' The chosen date, without a time. Setting it shows its month.
        ''' </summary>
        Public Property Value() As Date
            Get
                Return mValue
            End Get
            Set(ByVal Value As Date)
                mValue = Value.Date
                mMonth = New Date(mValue.Year, mValue.Month, 1)
                Invalidate()
            End Set
        End Property

        Private ReadOnly Property CellWidth() As Integer
            Get
                Return Math.Max(1, ClientSize.Width \ 7)
            End Get
        End Property

        Private ReadOnly Property CellHeight() As Integer
            Get
                Return Math.Max(1, (ClientSize.Height - TitleHeight - DayNameHeight - TodayHeight) \ 6)
            End Get
        End Property

        ''' <summary>
        ''' The date shown first in the grid: the first day of the week that holds the 1st.
        ''' </summary>
        Private Function FirstShown() As Date
            Dim lead As Integer = (7 + mMonth.DayOfWeek - Globalization.CultureInfo.CurrentCulture.DateTimeFormat.FirstDayOfWeek) Mod 7
            Return mMonth.AddDays(-lead)
        End Function

        Private Function CellOf(ByVal Day As Date) As Rectangle
            Dim n As Integer = CInt((Day - FirstShown()).TotalDays)
            Return New Rectangle((n Mod 7) * CellWidth, TitleHeight + DayNameHeight + (n \ 7) * CellHeight, CellWidth, CellHeight)
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim centre As TextFormatFlags = TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine
            Dim names() As String = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.AbbreviatedDayNames
            Dim first As Integer = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.FirstDayOfWeek
            Dim i As Integer
            Dim day As Date
            Dim box As Rectangle

            g.FillRectangle(SystemBrushes.ActiveCaption, 0, 0, ClientSize.Width, TitleHeight)
            TextRenderer.DrawText(g, "<", Font, New Rectangle(0, 0, TitleHeight, TitleHeight), SystemColors.ActiveCaptionText, centre)
            TextRenderer.DrawText(g, ">", Font, New Rectangle(ClientSize.Width - TitleHeight, 0, TitleHeight, TitleHeight), SystemColors.ActiveCaptionText, centre)
            Using bold As New Font(Font, FontStyle.Bold)
                TextRenderer.DrawText(g, Format(mMonth, "MMMM yyyy"), bold, New Rectangle(0, 0, ClientSize.Width, TitleHeight), SystemColors.ActiveCaptionText, centre)
            End Using

            For i = 0 To 6
                TextRenderer.DrawText(g, names((first + i) Mod 7), Font, New Rectangle(i * CellWidth, TitleHeight, CellWidth, DayNameHeight), SystemColors.GrayText, centre)
            Next
            g.DrawLine(SystemPens.ControlDark, 0, TitleHeight + DayNameHeight - 1, ClientSize.Width, TitleHeight + DayNameHeight - 1)

            For i = 0 To 41
                day = FirstShown().AddDays(i)
                box = CellOf(day)
                If day = mValue Then
                    g.FillRectangle(SystemBrushes.Highlight, box)
                    TextRenderer.DrawText(g, CStr(day.Day), Font, box, SystemColors.HighlightText, centre)
                Else
                    TextRenderer.DrawText(g, CStr(day.Day), Font, box, If(day.Month = mMonth.Month, ForeColor, SystemColors.GrayText), centre)
                End If
                If day = Today Then g.DrawRectangle(Pens.Red, box.X, box.Y, box.Width - 1, box.Height - 1)
            Next

            TextRenderer.DrawText(g, "Today: " & Format(Today, "Short Date"), Font, New Rectangle(0, ClientSize.Height - TodayHeight, ClientSize.Width, TodayHeight), ForeColor, centre)
            If Focused Then ControlPaint.DrawFocusRectangle(g, ClientRectangle)
        End Sub

        ''' <summary>
        ''' The title's buttons turn the month; a click on a date chooses it.
        ''' </summary>
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            If e.Button <> MouseButtons.Left Then Exit Sub
            If e.Y < TitleHeight Then
                If e.X < TitleHeight Then
                    mMonth = mMonth.AddMonths(-1)
                ElseIf e.X >= ClientSize.Width - TitleHeight Then
                    mMonth = mMonth.AddMonths(1)
                End If
                Invalidate()
                Exit Sub
            End If
            Dim row As Integer = (e.Y - TitleHeight - DayNameHeight) \ CellHeight
            Dim col As Integer = e.X \ CellWidth
            If e.Y < TitleHeight + DayNameHeight OrElse row > 5 OrElse col > 6 Then Exit Sub
            Value = FirstShown().AddDays(row * 7 + col)
            RaiseEvent DateClick(Me, New DMonthViewEvents_DateClickEvent(mValue))
        End Sub

        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Select Case keyData
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            Select Case e.KeyCode
                Case Keys.Left
                    Value = mValue.AddDays(-1)
                Case Keys.Right
                    Value = mValue.AddDays(1)
                Case Keys.Up
                    Value = mValue.AddDays(-7)
                Case Keys.Down
                    Value = mValue.AddDays(7)
            End Select
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
            MyBase.OnLostFocus(e)
            Invalidate()
        End Sub

    End Class

    Public Delegate Sub DMonthViewEvents_DateClickEventHandler(ByVal sender As Object, ByVal e As DMonthViewEvents_DateClickEvent)

    Public Class DMonthViewEvents_DateClickEvent

        Public dateClicked As Date

        Public Sub New(ByVal dateClicked As Date)
            Me.dateClicked = dateClicked
        End Sub

    End Class

End Namespace
