' Stand-in for AxMSFlexGridLib.AxMSFlexGrid, the Windows Forms wrapper of the MSFlexGrid ActiveX
' control (Microsoft FlexGrid), which cannot be hosted under Mono. A grid of text cells drawn by
' itself: row 0 and column 0 are fixed (grey headers), the current cell is Row, Col. Moving the
' current cell, by code, by a click on a cell or by the arrow keys, raises LeaveCell while Row and
' Col still name the old cell and EnterCell once they name the new one. Cell positions and column
' widths are in twips, as the COM control gave them, at the screen's dots per inch.
' The state (see OcxState.vb) may give the starting size: "Rows=2;Cols=2" (2 by 2 without one).
Imports System.ComponentModel

Namespace Global.AxMSFlexGridLib

    Public Class AxMSFlexGrid
        Inherits System.Windows.Forms.Control
        Implements ISupportInitialize

        Public Event EnterCell As EventHandler
        Public Event LeaveCell As EventHandler

        Private Shared ReadOnly TwipsX, TwipsY As Single
        Private Const RowHeight As Integer = 16
        Private Const DefaultColWidth As Integer = 64

        Private Class Cell
            Public Text As String = ""
            Public Alignment As Integer = 9
            Public Bold As Boolean
        End Class

        Private mState As System.Windows.Forms.AxHost.State
        Private ReadOnly mCells As New List(Of List(Of Cell))
        Private ReadOnly mColWidths As New List(Of Integer)
        Private mRow As Integer = 1
        Private mTopRow As Integer = 1
        Private mCol As Integer = 1

        Shared Sub New()
            Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromHwnd(IntPtr.Zero)
                TwipsX = 1440.0F / g.DpiX
                TwipsY = 1440.0F / g.DpiY
            End Using
        End Sub

        Public Sub New()
            MyBase.New()
            SetStyle(System.Windows.Forms.ControlStyles.Selectable Or System.Windows.Forms.ControlStyles.UserPaint Or System.Windows.Forms.ControlStyles.AllPaintingInWmPaint Or System.Windows.Forms.ControlStyles.OptimizedDoubleBuffer Or System.Windows.Forms.ControlStyles.ResizeRedraw, True)
            BackColor = System.Drawing.SystemColors.Window
            SetSize(2, 2)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Property OcxState() As System.Windows.Forms.AxHost.State
            Get
                Return mState
            End Get
            Set(ByVal Value As System.Windows.Forms.AxHost.State)
                mState = Value
                Dim state As ActiveX.OcxState = TryCast(Value, ActiveX.OcxState)
                If state Is Nothing Then Exit Property
                If IsNumeric(state.Setting("Rows")) Then Rows = CInt(state.Setting("Rows"))
                If IsNumeric(state.Setting("Cols")) Then Cols = CInt(state.Setting("Cols"))
            End Set
        End Property

        Private Sub SetSize(ByVal RowCount As Integer, ByVal ColCount As Integer)
            Do While mCells.Count > RowCount
                mCells.RemoveAt(mCells.Count - 1)
            Loop
            Do While mCells.Count < RowCount
                mCells.Add(New List(Of Cell))
            Loop
            Do While mColWidths.Count > ColCount
                mColWidths.RemoveAt(mColWidths.Count - 1)
            Loop
            Do While mColWidths.Count < ColCount
                mColWidths.Add(DefaultColWidth)
            Loop
            Dim cells As List(Of Cell)
            For Each cells In mCells
                Do While cells.Count > ColCount
                    cells.RemoveAt(cells.Count - 1)
                Loop
                Do While cells.Count < ColCount
                    cells.Add(New Cell)
                Loop
            Next
            If mRow >= RowCount Then mRow = RowCount - 1
            If mCol >= ColCount Then mCol = ColCount - 1
            If mTopRow > Math.Max(1, mRow) Then mTopRow = Math.Max(1, mRow)
            Invalidate()
        End Sub

        Public Property Rows() As Integer
            Get
                Return mCells.Count
            End Get
            Set(ByVal Value As Integer)
                SetSize(Value, mColWidths.Count)
            End Set
        End Property

        Public Property Cols() As Integer
            Get
                Return mColWidths.Count
            End Get
            Set(ByVal Value As Integer)
                SetSize(mCells.Count, Value)
            End Set
        End Property

        Public Property Row() As Integer
            Get
                Return mRow
            End Get
            Set(ByVal Value As Integer)
                If Value < 0 OrElse Value >= Rows Then Throw New ArgumentOutOfRangeException("Row", "Subscript out of range")
                MoveTo(Value, mCol)
            End Set
        End Property

        Public Property Col() As Integer
            Get
                Return mCol
            End Get
            Set(ByVal Value As Integer)
                If Value < 0 OrElse Value >= Cols Then Throw New ArgumentOutOfRangeException("Col", "Subscript out of range")
                MoveTo(mRow, Value)
            End Set
        End Property

        Private Sub MoveTo(ByVal NewRow As Integer, ByVal NewCol As Integer)
            If NewRow = mRow AndAlso NewCol = mCol Then Exit Sub
            RaiseEvent LeaveCell(Me, EventArgs.Empty)
            mRow = NewRow
            mCol = NewCol
            ' Scrolls so that the current row shows below the fixed row.
            If mRow >= 1 AndAlso mRow < mTopRow Then mTopRow = mRow
            If mRow >= mTopRow + VisibleRows() Then mTopRow = mRow - VisibleRows() + 1
            Invalidate()
            RaiseEvent EnterCell(Me, EventArgs.Empty)
        End Sub

        ''' <summary>
        ''' The text of the current cell.
        ''' </summary>
        Public Overrides Property Text() As String
            Get
                Return mCells(mRow)(mCol).Text
            End Get
            Set(ByVal Value As String)
                mCells(mRow)(mCol).Text = Value
                Invalidate()
            End Set
        End Property

        Public Property TextMatrix(ByVal Row As Integer, ByVal Col As Integer) As String
            Get
                Return mCells(Row)(Col).Text
            End Get
            Set(ByVal Value As String)
                mCells(Row)(Col).Text = Value
                Invalidate()
            End Set
        End Property

        Public Function get_ColWidth(ByVal index As Integer) As Integer
            Return CInt(mColWidths(index) * TwipsX)
        End Function

        Public Sub set_ColWidth(ByVal index As Integer, ByVal Value As Integer)
            mColWidths(index) = Math.Max(0, CInt(Value / TwipsX))
            Invalidate()
        End Sub

        ''' <summary>
        ''' Alignment of the current cell, as the COM control numbered it: 0 to 2 left (top, centre,
        ''' bottom), 3 to 5 centred, 6 to 8 right, 9 general (text left, numbers right).
        ''' </summary>
        Public Property CellAlignment() As Short
            Get
                Return CShort(mCells(mRow)(mCol).Alignment)
            End Get
            Set(ByVal Value As Short)
                mCells(mRow)(mCol).Alignment = Value
                Invalidate()
            End Set
        End Property

        Public Property CellFontBold() As Boolean
            Get
                Return mCells(mRow)(mCol).Bold
            End Get
            Set(ByVal Value As Boolean)
                mCells(mRow)(mCol).Bold = Value
                Invalidate()
            End Set
        End Property

        Private Function ColLeft(ByVal Index As Integer) As Integer
            Dim x As Integer = 0
            Dim i As Integer
            For i = 0 To Index - 1
                x = x + mColWidths(i)
            Next
            Return x
        End Function

        ''' <summary>
        ''' How many rows below the fixed row fit in the grid.
        ''' </summary>
        Private Function VisibleRows() As Integer
            Return Math.Max(1, ClientSize.Height \ RowHeight - 1)
        End Function

        ''' <summary>
        ''' Top edge of a row inside the grid, in pixels.
        ''' </summary>
        Private Function RowTop(ByVal Index As Integer) As Integer
            If Index = 0 Then Return 0
            Return (Index - mTopRow + 1) * RowHeight
        End Function

        ''' <summary>
        ''' Left edge of the current cell inside the grid, in twips.
        ''' </summary>
        Public ReadOnly Property CellLeft() As Integer
            Get
                Return CInt(ColLeft(mCol) * TwipsX)
            End Get
        End Property

        Public ReadOnly Property CellTop() As Integer
            Get
                Return CInt(RowTop(mRow) * TwipsY)
            End Get
        End Property

        Public ReadOnly Property CellWidth() As Integer
            Get
                Return CInt(mColWidths(mCol) * TwipsX)
            End Get
        End Property

        Public ReadOnly Property CellHeight() As Integer
            Get
                Return CInt(RowHeight * TwipsY)
            End Get
        End Property

        ''' <summary>
        ''' Adds a row at the end, or before row Index; Item holds the cells' texts separated by tabs.
        ''' </summary>
        Public Sub AddItem(ByVal Item As String, Optional ByVal Index As Object = Nothing)
            Dim cells As New List(Of Cell)
            Dim texts() As String = Split(Item, vbTab)
            Dim i As Integer
            For i = 0 To Cols - 1
                cells.Add(New Cell)
                If i <= UBound(texts) Then cells(i).Text = texts(i)
            Next
            If Index Is Nothing Then
                mCells.Add(cells)
            Else
                mCells.Insert(CInt(Index), cells)
            End If
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As System.Drawing.Graphics = e.Graphics
            Dim r, c, x As Integer
            Dim box As System.Drawing.Rectangle
            For r = 0 To Rows - 1
                If r > 0 AndAlso r < mTopRow Then Continue For
                x = 0
                For c = 0 To Cols - 1
                    box = New System.Drawing.Rectangle(x, RowTop(r), mColWidths(c), RowHeight)
                    If r = 0 OrElse c = 0 Then
                        g.FillRectangle(System.Drawing.SystemBrushes.Control, box)
                    ElseIf r = mRow AndAlso c = mCol AndAlso Focused Then
                        g.FillRectangle(System.Drawing.SystemBrushes.Highlight, box)
                    End If
                    DrawCell(g, mCells(r)(c), box, r = mRow AndAlso c = mCol AndAlso Focused AndAlso r > 0 AndAlso c > 0)
                    g.DrawRectangle(System.Drawing.SystemPens.ControlDark, box)
                    x = x + mColWidths(c)
                Next
            Next
        End Sub

        Private Sub DrawCell(ByVal g As System.Drawing.Graphics, ByVal Cell As Cell, ByVal Box As System.Drawing.Rectangle, ByVal Highlighted As Boolean)
            Dim flags As System.Windows.Forms.TextFormatFlags = System.Windows.Forms.TextFormatFlags.VerticalCenter Or System.Windows.Forms.TextFormatFlags.SingleLine Or System.Windows.Forms.TextFormatFlags.EndEllipsis
            Select Case Cell.Alignment
                Case 3, 4, 5
                    flags = flags Or System.Windows.Forms.TextFormatFlags.HorizontalCenter
                Case 6, 7, 8
                    flags = flags Or System.Windows.Forms.TextFormatFlags.Right
                Case 9
                    If IsNumeric(Cell.Text) Then flags = flags Or System.Windows.Forms.TextFormatFlags.Right
            End Select
            Dim face As System.Drawing.Font = Font
            If Cell.Bold Then face = New System.Drawing.Font(Font, System.Drawing.FontStyle.Bold)
            Dim colour As System.Drawing.Color = ForeColor
            If Highlighted Then colour = System.Drawing.SystemColors.HighlightText
            System.Windows.Forms.TextRenderer.DrawText(g, Cell.Text, face, System.Drawing.Rectangle.Inflate(Box, -2, 0), colour, flags)
            If Cell.Bold Then face.Dispose()
        End Sub

        ''' <summary>
        ''' A click on a cell outside the fixed row and column makes it the current cell.
        ''' </summary>
        Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
            Dim r As Integer = 0
            If e.Y >= RowHeight Then r = e.Y \ RowHeight + mTopRow - 1
            Dim c As Integer
            For c = 0 To Cols - 1
                If e.X >= ColLeft(c) AndAlso e.X < ColLeft(c) + mColWidths(c) Then Exit For
            Next
            If r >= 1 AndAlso r < Rows AndAlso c >= 1 AndAlso c < Cols Then MoveTo(r, c)
        End Sub

        Protected Overrides Function IsInputKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
            Select Case keyData
                Case System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Right
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled Then Exit Sub
            Select Case e.KeyCode
                Case System.Windows.Forms.Keys.Up
                    If mRow > 1 Then MoveTo(mRow - 1, mCol)
                Case System.Windows.Forms.Keys.Down
                    If mRow < Rows - 1 Then MoveTo(mRow + 1, mCol)
                Case System.Windows.Forms.Keys.Left
                    If mCol > 1 Then MoveTo(mRow, mCol - 1)
                Case System.Windows.Forms.Keys.Right
                    If mCol < Cols - 1 Then MoveTo(mRow, mCol + 1)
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

End Namespace
