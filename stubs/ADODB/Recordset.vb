' Stand-in for ADODB.Recordset of the COM ADO library: a client-side static cursor over rows read from MariaDB.
Imports System.Runtime.InteropServices
Imports MySqlConnector

Namespace Global.ADODB

    ''' <summary>
    ''' The rows of a result, held on the client and shared by a Recordset and its clones.
    ''' </summary>
    Friend Class RowSet
        Public Columns As New List(Of ColumnInfo)
        Public Rows As New List(Of Object())

        ''' <summary>
        ''' Reads the whole current result of the reader. BIT(1) and TINYINT(1) come back as
        ''' Boolean, NULL as DBNull.
        ''' </summary>
        Public Shared Function Read(r As MySqlDataReader) As RowSet
            Dim rows As New RowSet
            Dim schema As DataTable = r.GetSchemaTable()
            Dim isBit(r.FieldCount - 1) As Boolean
            For i As Integer = 0 To r.FieldCount - 1
                Dim c As New ColumnInfo
                Dim s As DataRow = schema.Rows(i)
                Dim typeName As String = r.GetDataTypeName(i).ToUpperInvariant()
                Dim clr As Type = r.GetFieldType(i)
                c.Name = r.GetName(i)
                c.DefinedSize = SchemaInt(s, "ColumnSize")
                c.Precision = CByte(Math.Min(255, SchemaInt(s, "NumericPrecision")))
                c.NumericScale = CByte(Math.Min(255, SchemaInt(s, "NumericScale")))
                c.BaseSchema = SchemaText(s, "BaseSchemaName")
                c.BaseTable = SchemaText(s, "BaseTableName")
                c.BaseColumn = SchemaText(s, "BaseColumnName")
                c.IsKey = SchemaBool(s, "IsKey")
                c.IsAutoIncrement = SchemaBool(s, "IsAutoIncrement")
                isBit(i) = typeName = "BIT" AndAlso c.DefinedSize <= 1
                If isBit(i) OrElse clr Is GetType(Boolean) Then
                    c.Type = DataTypeEnum.adBoolean
                ElseIf clr Is GetType(Short) OrElse clr Is GetType(UShort) Then
                    c.Type = DataTypeEnum.adSmallInt
                ElseIf clr Is GetType(Integer) OrElse clr Is GetType(UInteger) Then
                    c.Type = DataTypeEnum.adInteger
                ElseIf clr Is GetType(Long) OrElse clr Is GetType(ULong) Then
                    c.Type = DataTypeEnum.adBigInt
                ElseIf clr Is GetType(Byte) Then
                    c.Type = DataTypeEnum.adUnsignedTinyInt
                ElseIf clr Is GetType(SByte) Then
                    c.Type = DataTypeEnum.adTinyInt
                ElseIf clr Is GetType(Single) Then
                    c.Type = DataTypeEnum.adSingle
                ElseIf clr Is GetType(Double) Then
                    c.Type = DataTypeEnum.adDouble
                ElseIf clr Is GetType(Decimal) Then
                    ' money is kept as DECIMAL(19,4)
                    c.Type = If(c.Precision = 19 AndAlso c.NumericScale = 4, DataTypeEnum.adCurrency, DataTypeEnum.adNumeric)
                ElseIf clr Is GetType(Date) Then
                    c.Type = If(typeName = "DATE", DataTypeEnum.adDBDate, DataTypeEnum.adDBTimeStamp)
                ElseIf clr Is GetType(TimeSpan) Then
                    c.Type = DataTypeEnum.adDBTime
                ElseIf clr Is GetType(Byte()) Then
                    c.Type = DataTypeEnum.adVarBinary
                ElseIf c.DefinedSize > 4000 Then
                    c.Type = DataTypeEnum.adLongVarWChar
                Else
                    c.Type = DataTypeEnum.adVarWChar
                End If
                rows.Columns.Add(c)
            Next
            While r.Read()
                Dim values(r.FieldCount - 1) As Object
                r.GetValues(values)
                For i As Integer = 0 To values.Length - 1
                    If isBit(i) AndAlso Not IsDBNull(values(i)) Then values(i) = Convert.ToUInt64(values(i)) <> 0UL
                Next
                rows.Rows.Add(values)
            End While
            Return rows
        End Function

        Private Shared Function SchemaText(s As DataRow, name As String) As String
            If Not s.Table.Columns.Contains(name) OrElse IsDBNull(s(name)) Then Return ""
            Return CStr(s(name))
        End Function

        Private Shared Function SchemaInt(s As DataRow, name As String) As Integer
            If Not s.Table.Columns.Contains(name) OrElse IsDBNull(s(name)) Then Return 0
            Return CInt(Math.Min(Integer.MaxValue, Convert.ToInt64(s(name))))
        End Function

        Private Shared Function SchemaBool(s As DataRow, name As String) As Boolean
            If Not s.Table.Columns.Contains(name) OrElse IsDBNull(s(name)) Then Return False
            Return CBool(s(name))
        End Function
    End Class

    ''' <summary>
    ''' Always client-side and static: Open reads every row, so RecordCount is real and every move
    ''' works. AddNew/Update write the row back to the table the columns come from.
    ''' </summary>
    <ProgId("ADODB.Recordset")>
    Public Class Recordset

        Private _data As RowSet
        Private _view As List(Of Integer)
        Private _pos As Integer
        Private _fields As Fields
        Private _filter As Object = ""
        Private _edit As Object()
        Private _changed As Boolean()
        Private _editNew As Boolean
        Private _source As Object

        ''' <summary>
        ''' Stays set after Close, so a later Open without a connection uses it again.
        ''' </summary>
        Public Property ActiveConnection As Connection
        Public Property CursorLocation As CursorLocationEnum = CursorLocationEnum.adUseServer

        Friend Shared Function Closed(message As String) As COMException
            Return New COMException(message, -2146824584)
        End Function

        Friend Shared Function NoCurrentRecord() As COMException
            Return New COMException("Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.", -2146825267)
        End Function

        Private Sub MustBeOpen()
            If _data Is Nothing Then Throw Closed("Operation is not allowed when the object is closed.")
        End Sub

        Public ReadOnly Property State As Integer
            Get
                Return If(_data Is Nothing, ObjectStateEnum.adStateClosed, ObjectStateEnum.adStateOpen)
            End Get
        End Property

        Public Sub Open(Optional Source As Object = Nothing, Optional ActiveConnection As Object = Nothing, Optional CursorType As CursorTypeEnum = CursorTypeEnum.adOpenUnspecified, Optional LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified, Optional Options As Integer = -1)
            If _data IsNot Nothing Then Throw New COMException("Operation is not allowed when the object is open.", -2146824583)
            If TypeOf ActiveConnection Is Connection Then
                Me.ActiveConnection = DirectCast(ActiveConnection, Connection)
            ElseIf TypeOf ActiveConnection Is String AndAlso CStr(ActiveConnection) <> "" Then
                Dim c As New Connection
                c.Open(CStr(ActiveConnection))
                Me.ActiveConnection = c
            End If
            If Source Is Nothing Then Source = _source
            _source = Source
            Load()
        End Sub

        ''' <summary>
        ''' Runs the source (SQL text or a Command) and keeps all its rows. A statement without rows
        ''' leaves the recordset closed, as ADO does.
        ''' </summary>
        Private Sub Load()
            Dim sql As String
            Dim params As Parameters = Nothing
            Dim conn As Connection = Me.ActiveConnection
            If TypeOf _source Is Command Then
                Dim cmd As Command = DirectCast(_source, Command)
                If cmd.ActiveConnection IsNot Nothing Then conn = cmd.ActiveConnection
                sql = cmd.CommandText
                params = cmd.Parameters
            Else
                sql = CStr(_source)
            End If
            If conn Is Nothing Then conn = Connection.LastOpened
            If conn Is Nothing OrElse conn.State <> ObjectStateEnum.adStateOpen Then
                Throw New COMException("The connection cannot be used to perform this operation. It is either closed or invalid in this context.", -2146824579)
            End If
            Me.ActiveConnection = conn
            Dim affected As Integer
            Dim rows As RowSet = TSql.Run(conn, sql, params, affected)
            SetRows(rows)
        End Sub

        Private Sub SetRows(rows As RowSet)
            _data = rows
            _edit = Nothing
            If rows Is Nothing Then
                _fields = Nothing
                _view = Nothing
                Return
            End If
            _fields = New Fields(Me)
            ApplyFilter()
        End Sub

        Friend Shared Function FromRows(rows As RowSet, conn As Connection, source As Object) As Recordset
            Dim rs As New Recordset
            rs.ActiveConnection = conn
            rs._source = source
            rs.CursorLocation = CursorLocationEnum.adUseClient
            rs.SetRows(rows)
            Return rs
        End Function

        Public Sub Close()
            MustBeOpen()
            _data = Nothing
            _fields = Nothing
            _view = Nothing
            _edit = Nothing
        End Sub

        Public Sub Requery(Optional Options As Integer = -1)
            MustBeOpen()
            Load()
        End Sub

        Friend ReadOnly Property Columns As List(Of ColumnInfo)
            Get
                If _data Is Nothing Then Return New List(Of ColumnInfo)
                Return _data.Columns
            End Get
        End Property

        Friend Function ColumnIndex(name As String) As Integer
            Dim cols As List(Of ColumnInfo) = Columns
            For i As Integer = 0 To cols.Count - 1
                If String.Equals(cols(i).Name, name, StringComparison.OrdinalIgnoreCase) Then Return i
            Next
            Return -1
        End Function

        Public ReadOnly Property Fields As Fields
            Get
                If _fields Is Nothing Then Return New Fields(Me)
                Return _fields
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Field
            Get
                Return Fields(Index)
            End Get
        End Property

        Public ReadOnly Property RecordCount As Integer
            Get
                MustBeOpen()
                Return _view.Count
            End Get
        End Property

        Public ReadOnly Property EOF As Boolean
            Get
                MustBeOpen()
                Return _pos >= _view.Count
            End Get
        End Property

        Public ReadOnly Property BOF As Boolean
            Get
                MustBeOpen()
                Return _pos < 0 OrElse _view.Count = 0
            End Get
        End Property

        Private ReadOnly Property HasCurrent As Boolean
            Get
                Return _data IsNot Nothing AndAlso _pos >= 0 AndAlso _pos < _view.Count
            End Get
        End Property

        Public Sub MoveFirst()
            MustBeOpen()
            FinishEdit()
            If _view.Count = 0 Then Throw NoCurrentRecord()
            _pos = 0
        End Sub

        Public Sub MoveLast()
            MustBeOpen()
            FinishEdit()
            If _view.Count = 0 Then Throw NoCurrentRecord()
            _pos = _view.Count - 1
        End Sub

        Public Sub MoveNext()
            MustBeOpen()
            FinishEdit()
            If _pos >= _view.Count Then Throw NoCurrentRecord()
            _pos += 1
        End Sub

        Friend Function GetValue(index As Integer) As Object
            If _edit IsNot Nothing Then Return _edit(index)
            If Not HasCurrent Then Throw NoCurrentRecord()
            Return _data.Rows(_view(_pos))(index)
        End Function

        Friend Sub SetValue(index As Integer, value As Object)
            If _edit Is Nothing Then
                If Not HasCurrent Then Throw NoCurrentRecord()
                _edit = CType(_data.Rows(_view(_pos)).Clone(), Object())
                _changed = New Boolean(_edit.Length - 1) {}
                _editNew = False
            End If
            If value Is Nothing Then value = DBNull.Value
            If TypeOf value Is [Enum] Then value = Convert.ToInt64(value)
            If TypeOf value Is Field Then value = DirectCast(value, Field).Value
            _edit(index) = value
            _changed(index) = True
        End Sub

        ''' <summary>
        ''' Simple filters as the code sets them: "column=value", joined by AND. "" or 0 clears it.
        ''' </summary>
        Public Property Filter As Object
            Get
                Return _filter
            End Get
            Set(value As Object)
                FinishEdit()
                _filter = value
                If _data IsNot Nothing Then ApplyFilter()
            End Set
        End Property

        Private Sub ApplyFilter()
            _view = New List(Of Integer)
            Dim terms As New List(Of KeyValuePair(Of Integer, String))
            Dim f As String = If(TypeOf _filter Is String, CStr(_filter), "")
            If f.Trim() <> "" Then
                For Each term As String In System.Text.RegularExpressions.Regex.Split(f, "\s+AND\s+", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                    Dim eq As Integer = term.IndexOf("="c)
                    If eq < 0 Then Throw New COMException("Arguments are of the wrong type, are out of acceptable range, or are in conflict with one another.", -2146825287)
                    Dim col As Integer = ColumnIndex(term.Substring(0, eq).Trim().Trim("["c, "]"c))
                    If col < 0 Then Throw New COMException("Item cannot be found in the collection corresponding to the requested name or ordinal.", -2146825023)
                    terms.Add(New KeyValuePair(Of Integer, String)(col, term.Substring(eq + 1).Trim().Trim("'"c, "#"c)))
                Next
            End If
            For i As Integer = 0 To _data.Rows.Count - 1
                Dim keep As Boolean = True
                For Each t As KeyValuePair(Of Integer, String) In terms
                    Dim v As Object = _data.Rows(i)(t.Key)
                    If IsDBNull(v) OrElse Not Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectEqual(v, t.Value, True) Then
                        keep = False
                        Exit For
                    End If
                Next
                If keep Then _view.Add(i)
            Next
            _pos = 0
        End Sub

        ''' <summary>
        ''' A second cursor over the same rows, without the filter, on its first row.
        ''' </summary>
        Public Function Clone(Optional LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified) As Recordset
            MustBeOpen()
            Dim rs As New Recordset
            rs.ActiveConnection = ActiveConnection
            rs._source = _source
            rs.CursorLocation = CursorLocation
            rs._data = _data
            rs._fields = New Fields(rs)
            rs.ApplyFilter()
            Return rs
        End Function

        Public Sub AddNew()
            MustBeOpen()
            FinishEdit()
            _edit = New Object(_data.Columns.Count - 1) {}
            For i As Integer = 0 To _edit.Length - 1
                _edit(i) = DBNull.Value
            Next
            _changed = New Boolean(_edit.Length - 1) {}
            _editNew = True
        End Sub

        Private Sub FinishEdit()
            If _edit IsNot Nothing Then Update()
        End Sub

        ''' <summary>
        ''' Writes the pending row to its table: INSERT for AddNew, UPDATE by the key (or by all the
        ''' old values where the table has none) for an edit.
        ''' </summary>
        Public Sub Update()
            MustBeOpen()
            If _edit Is Nothing Then Return
            Dim cols As List(Of ColumnInfo) = _data.Columns
            Dim table As ColumnInfo = Nothing
            For i As Integer = 0 To cols.Count - 1
                If _changed(i) Then
                    table = cols(i)
                    Exit For
                End If
            Next
            If table Is Nothing Then
                _edit = Nothing
                Return
            End If
            If table.BaseTable = "" Then Throw New COMException("Insufficient base table information for updating or refreshing.", -2147467259)
            Dim tableName As String = If(table.BaseSchema <> "", "`" & table.BaseSchema & "`.", "") & "`" & table.BaseTable & "`"
            Dim conn As MySqlConnection = ActiveConnection.Db
            Using cmd As New MySqlCommand("", conn)
                cmd.CommandTimeout = ActiveConnection.CommandTimeout
                Dim sql As New System.Text.StringBuilder
                Dim n As Integer = 0
                Dim mine As Func(Of ColumnInfo, Boolean) = Function(c) c.BaseTable = table.BaseTable AndAlso c.BaseSchema = table.BaseSchema AndAlso c.BaseColumn <> ""
                If _editNew Then
                    Dim names As New List(Of String)
                    Dim values As New List(Of String)
                    For i As Integer = 0 To cols.Count - 1
                        If _changed(i) AndAlso mine(cols(i)) Then
                            names.Add("`" & cols(i).BaseColumn & "`")
                            values.Add("@v" & n)
                            cmd.Parameters.AddWithValue("@v" & n, TSql.ParamValue(_edit(i)))
                            n += 1
                        End If
                    Next
                    cmd.CommandText = "INSERT INTO " & tableName & " (" & String.Join(", ", names) & ") VALUES (" & String.Join(", ", values) & ")"
                    cmd.ExecuteNonQuery()
                    For i As Integer = 0 To cols.Count - 1
                        If cols(i).IsAutoIncrement AndAlso Not _changed(i) AndAlso mine(cols(i)) Then _edit(i) = Convert.ChangeType(cmd.LastInsertedId, If(cols(i).Type = DataTypeEnum.adBigInt, GetType(Long), GetType(Integer)))
                    Next
                    _data.Rows.Add(_edit)
                    _view.Add(_data.Rows.Count - 1)
                    _pos = _view.Count - 1
                Else
                    Dim row As Object() = _data.Rows(_view(_pos))
                    Dim sets As New List(Of String)
                    For i As Integer = 0 To cols.Count - 1
                        If _changed(i) AndAlso mine(cols(i)) Then
                            sets.Add("`" & cols(i).BaseColumn & "` = @v" & n)
                            cmd.Parameters.AddWithValue("@v" & n, TSql.ParamValue(_edit(i)))
                            n += 1
                        End If
                    Next
                    Dim keys As New List(Of Integer)
                    For i As Integer = 0 To cols.Count - 1
                        If cols(i).IsKey AndAlso mine(cols(i)) Then keys.Add(i)
                    Next
                    If keys.Count = 0 Then
                        For i As Integer = 0 To cols.Count - 1
                            If mine(cols(i)) Then keys.Add(i)
                        Next
                    End If
                    Dim where As New List(Of String)
                    For Each i As Integer In keys
                        where.Add("`" & cols(i).BaseColumn & "` <=> @k" & n)
                        cmd.Parameters.AddWithValue("@k" & n, TSql.ParamValue(row(i)))
                        n += 1
                    Next
                    cmd.CommandText = "UPDATE " & tableName & " SET " & String.Join(", ", sets) & " WHERE " & String.Join(" AND ", where) & " LIMIT 1"
                    cmd.ExecuteNonQuery()
                    _data.Rows(_view(_pos)) = _edit
                End If
            End Using
            _edit = Nothing
        End Sub

    End Class

End Namespace
