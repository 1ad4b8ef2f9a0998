' Wraps the WinForms DataGridView in a grid API that works on a current cell: callers set Row and
' Col, then write a Cell* property to style that one cell. The column and row count properties
' build the grid, width and height setters divide their input by ten, and per-column helpers set
' headers, tags and alignment. Cell data is split between each cell's Tag and tooltip, written
' through ColData, and the arrTag store that ColData reads and TextMatrix reads and writes.
Imports System.Windows.Forms.DataGridView

Public Class DataGridViewEx
    Inherits DataGridView

    ''' <summary>
    ''' Row and Col form the cursor read by CellForeColor, CellBackColor, WordWrap, CellFontBold,
    ''' CellAlignment and the one-argument ColData, so set both before those calls; an index outside
    ''' the grid makes the row or cell lookup throw.
    ''' </summary>
    Public Row As Integer = 0
    Public Col As Integer = 0

    ''' <summary>
    ''' When set, these colours go into the cell template of each column that Columns_ creates, so
    ''' columns built earlier keep their old style.
    ''' </summary>
    Public CellDefaultBackColor As System.Drawing.Color
    Public CellDefaultForeColor As System.Drawing.Color

    Public Property Columns_() As Integer
        Get
            Return MyBase.ColumnCount
        End Get
        Set(value As Integer)
            Dim dgvCell As DataGridViewCell
            Dim dgvColumn As DataGridViewTextBoxColumn

            ' Assigning a count rebuilds the grid from nothing: existing columns are removed, then
            ' columns named Col1..ColN with headers "1".."N" are added; 0 or a negative value
            ' leaves no columns.
            MyBase.Columns.Clear()

            Dim i As Integer
            For i = 1 To value
                dgvColumn = New DataGridViewTextBoxColumn()
                dgvCell = New DataGridViewTextBoxCell()

                If Not IsNothing(CellDefaultBackColor) Then
                    dgvCell.Style.BackColor = CellDefaultBackColor
                End If
                If Not IsNothing(CellDefaultForeColor) Then
                    dgvCell.Style.ForeColor = CellDefaultForeColor
                End If

                dgvColumn.CellTemplate = dgvCell
                dgvColumn.HeaderText = i
                dgvColumn.SortMode = DataGridViewColumnSortMode.NotSortable
                dgvColumn.Name = "Col" & i
                MyBase.Columns.Add(dgvColumn)
            Next
        End Set
    End Property

    Public WriteOnly Property ImageColumns() As Integer
        Set(value As Integer)
            Dim dgvCell As DataGridViewCell
            Dim dgvColumn As DataGridViewImageColumn

            Dim i As Integer
            ' Unlike Columns_, this adds to the existing columns without clearing them, so its
            ' names can repeat names Columns_ already made.
            For i = 1 To value
                dgvColumn = New DataGridViewImageColumn()
                dgvCell = New DataGridViewImageCell()
                dgvColumn.CellTemplate = dgvCell
                dgvColumn.HeaderText = value
                dgvColumn.Name = "Col" & i
                MyBase.Columns.Add(dgvColumn)
            Next
        End Set
    End Property

    Public Property Rows_() As Integer
        Get
            Return MyBase.RowCount
        End Get
        Set(value As Integer)
            Dim i As Integer
            ' Rows are appended, not reset: assigning 3 to a grid with 2 rows leaves 5; call Clear
            ' first for an exact count.
            For i = 1 To value
                MyBase.Rows.Add()
            Next
        End Set
    End Property


    ''' <summary>
    ''' Shadows the inherited member and removes only the rows, keeping columns, headers and their
    ''' styles.
    ''' </summary>
    Public Shadows Sub Clear()
        MyBase.Rows.Clear()
    End Sub

    Public WriteOnly Property ColWidth(ColumnIndex As Integer) As Decimal
        Set(width As Decimal)
            ' The width is taken in units ten times finer than pixels: 1200 gives a column 120
            ' pixels wide.
            MyBase.Columns(ColumnIndex).Width = width / 10
        End Set
    End Property

    Public WriteOnly Property CellForeColor() As System.Drawing.Color
        Set(value As System.Drawing.Color)
            MyBase.Rows(Row).Cells(Col).Style.ForeColor = value
        End Set
    End Property

    Public WriteOnly Property CellBackColor() As System.Drawing.Color
        Set(value As System.Drawing.Color)
            MyBase.Rows(Row).Cells(Col).Style.BackColor = value
        End Set
    End Property

    Public WriteOnly Property WordWrap() As Boolean
        Set(value As Boolean)
            MyBase.Rows(Row).Cells(Col).Style.WrapMode = If(value, DataGridViewTriState.True, DataGridViewTriState.False)
        End Set
    End Property

    Public ReadOnly Property BackColorFixed() As System.Drawing.Color
        Get
            Return MyBase.BackgroundColor
        End Get
    End Property

    Public WriteOnly Property CellFontBold() As Boolean
        Set(value As Boolean)
            Dim nwFont As Font
            ' A cell with no font of its own falls back to Arial 8 here, so making any cell bold
            ' or regular also fixes its size and family.
            Dim curFont As Font = MyBase.Rows(Row).Cells(Col).Style.Font

            If IsNothing(curFont) Then
                curFont = New Font(New FontFamily("Arial"), 8)
            End If
            ' The new style is Bold or Regular alone, so turning bold on or off also drops italic
            ' or underline from the current font.
            nwFont = New Font(curFont, CInt(IIf(value, FontStyle.Bold, FontStyle.Regular)))
            MyBase.Rows(Row).Cells(Col).Style.Font = nwFont
        End Set
    End Property

    Public WriteOnly Property ColAlignment(ColumnIndex As Integer) As Integer
        Set(Alignment As Integer)
            ' Codes 1, 2 and 3 map to top-right, top-left and middle-center; any other code leaves
            ' the column's alignment unchanged.
            Select Case Alignment
                Case 1
                    MyBase.Columns(ColumnIndex).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopRight
                Case 2
                    MyBase.Columns(ColumnIndex).DefaultCellStyle.Alignment = DataGridViewContentAlignment.TopLeft
                Case 3
                    MyBase.Columns(ColumnIndex).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                Case Else

            End Select


        End Set
    End Property


    Public WriteOnly Property CellAlignment() As AlignmentSettingsEx
        Set(value As AlignmentSettingsEx)


            ' Only three enum members are mapped; every other value leaves the current cell's
            ' alignment as it was.
            Select Case value
                Case AlignmentSettingsEx.flexAlignLeftCenter
                    MyBase.Rows(Row).Cells(Col).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                Case AlignmentSettingsEx.flexAlignLeftBottom
                    MyBase.Rows(Row).Cells(Col).Style.Alignment = DataGridViewContentAlignment.BottomLeft
                Case AlignmentSettingsEx.flexAlignCenterTop
                    MyBase.Rows(Row).Cells(Col).Style.Alignment = DataGridViewContentAlignment.TopCenter
                Case Else

            End Select
        End Set
    End Property

    Public Enum AlignmentSettingsEx
        flexAlignLeftTop = 0
        flexAlignLeftCenter = 1
        flexAlignLeftBottom = 2
        flexAlignCenterTop = 3
        flexAlignCenterCenter = 4
        flexAlignCenterBottom = 5
        flexAlignRightTop = 6
        flexAlignRightCenter = 7
        flexAlignRightBottom = 8
        flexAlignGeneral = 9
    End Enum


    Public Property ColData(ColumnIndex As Integer) As Object
        Get
            Return arrTag(Row, ColumnIndex)
        End Get
        Set(CellValue As Object)
            ' The value goes into both the cell's Tag and its tooltip, so hovering over the cell
            ' shows what was stored.
            MyBase.Rows(Row).Cells(ColumnIndex).Tag = CellValue
            MyBase.Rows(Row).Cells(ColumnIndex).ToolTipText = CellValue
        End Set
    End Property

    Public ReadOnly Property ColData(RowIndex As Integer, ColumnIndex As Integer) As Object
        Get
            Return arrTag(RowIndex, ColumnIndex)
        End Get
    End Property

    Public Function GetColumnDate(ColumnIndex As Integer) As Object
        ' Reads back the tag written by SetColumnTag.
        Return MyBase.Columns(ColumnIndex).Tag
    End Function

    Public Property TextMatrix(RowIndex As Integer, ColumnIndex As Integer) As Object
        Get
            Return arrTag(RowIndex, ColumnIndex)
        End Get
        Set(CellValue As Object)
            ' TextMatrix reads and writes arrTag only, without touching the grid's cells or their
            ' Tag.
            arrTag(RowIndex, ColumnIndex) = CellValue
        End Set
    End Property

    Public Sub SetColumnHeader(ColumnIndex As Integer, HeaderText As String)
        MyBase.Columns.Item(ColumnIndex).HeaderText = HeaderText
    End Sub

    Public Sub SetColumnTag(ColumnIndex As Integer, TagText As String)
        MyBase.Columns.Item(ColumnIndex).Tag = TagText
    End Sub

    Public Function set_RowHeight(RowIndex As Integer, value As Integer) As Object
        ' Height uses the same tenfold unit as ColWidth: 300 gives a row 30 pixels high.
        MyBase.Rows(RowIndex).Height = value / 10
    End Function


End Class
