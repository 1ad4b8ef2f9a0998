' Part of the stand-in for the COM ADO library: reads the T-SQL the program sends as SQL Server would, and
' runs it on MariaDB. Every statement that reaches the server through ADODB passes through this class.
Imports System.Diagnostics
Imports System.Globalization
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Text.RegularExpressions
Imports MySqlConnector

Namespace Global.ADODB

    Friend Class TSql

        Private Enum K
            Word
            Quoted
            Str
            Num
            Op
            Param
            Var
            Group
            Raw
        End Enum

        Private Class Node
            Public Kind As K
            Public Text As String
            Public Kids As List(Of Node)
            Public Space As Boolean
            ''' <summary>Raw text known to be a string (for + as concatenation).</summary>
            Public IsText As Boolean

            Public Sub New(kind As K, text As String, Optional space As Boolean = True)
                Me.Kind = kind
                Me.Text = text
                Me.Space = space
            End Sub
        End Class

        Private ReadOnly _conn As Connection
        Private ReadOnly _params As Parameters
        Private _paramCount As Integer
        Private _affected As Integer
        Private _result As RowSet
        Private _hasResult As Boolean

        Private Sub New(conn As Connection, params As Parameters)
            _conn = conn
            _params = params
        End Sub

#Region "Running"

        ''' <summary>
        ''' Runs a T-SQL batch and gives its first result, or Nothing when no statement gave rows.
        ''' </summary>
        Friend Shared Function Run(conn As Connection, sql As String, params As Parameters, ByRef affected As Integer) As RowSet
            Dim t As New TSql(conn, params)
            Dim nodes As List(Of Node) = Nest(t.Tokenize(sql))
            Try
                For Each stmt As List(Of Node) In Statements(nodes)
                    t.Exec(stmt)
                Next
            Catch ex As MySqlException
                Throw New COMException(ex.Message, -2147217900)
            End Try
            affected = t._affected
            Return t._result
        End Function

        ''' <summary>
        ''' Runs MariaDB SQL as it is (the stand-in's own look-ups).
        ''' </summary>
        Friend Shared Function Query(conn As Connection, sql As String) As RowSet
            Dim t As New TSql(conn, Nothing)
            t.RunSql(sql)
            Return t._result
        End Function

        ''' <summary>
        ''' A value as it is sent to MariaDB: date text with AM/PM as 24-hour text, enums as numbers.
        ''' </summary>
        Friend Shared Function ParamValue(v As Object) As Object
            If v Is Nothing Then Return DBNull.Value
            If TypeOf v Is Field Then v = DirectCast(v, Field).Value
            If TypeOf v Is [Enum] Then Return Convert.ToInt64(v)
            If TypeOf v Is String Then Return DateText(DirectCast(v, String))
            Return v
        End Function

        Private Shared ReadOnly AmPm As New Regex("^\s*(?:(\d{4})[/\-.](\d{1,2})[/\-.](\d{1,2})\s+)?(\d{1,2}):(\d{2})(?::(\d{2}))?(?:\.\d+)?\s*([AaPp])\.?[Mm]\.?\s*$")

        ''' <summary>
        ''' "2026/12/14 10:00:00 PM" (the program's culture) becomes "2026/12/14 22:00:00", which
        ''' MariaDB reads as a datetime; in SQL text (timeAlone) a time alone ("10:00:00 PM") is that time
        ''' on 1900/01/01, as SQL Server stores it in a datetime; other text stays as it is.
        ''' </summary>
        Private Shared Function DateText(s As String, Optional timeAlone As Boolean = False) As String
            Dim m As Match = AmPm.Match(s)
            If Not m.Success OrElse Not (timeAlone OrElse m.Groups(1).Success) Then Return s
            Dim h As Integer = CInt(m.Groups(4).Value) Mod 12
            If Char.ToUpperInvariant(m.Groups(7).Value(0)) = "P"c Then h += 12
            If Not m.Groups(1).Success Then Return String.Format(CultureInfo.InvariantCulture, "1900/01/01 {0:00}:{1}:{2}", h, m.Groups(5).Value, If(m.Groups(6).Success, m.Groups(6).Value, "00"))
            Return String.Format(CultureInfo.InvariantCulture, "{0}/{1:00}/{2:00} {3:00}:{4}:{5}", m.Groups(1).Value, CInt(m.Groups(2).Value), CInt(m.Groups(3).Value), h, m.Groups(5).Value, If(m.Groups(6).Success, m.Groups(6).Value, "00"))
        End Function

        Private Sub RunSql(sql As String)
            Trace(sql)
            Using cmd As New MySqlCommand(sql, _conn.Db)
                cmd.CommandTimeout = _conn.CommandTimeout
                If _params IsNot Nothing Then
                    For i As Integer = 0 To _params.Count - 1
                        cmd.Parameters.AddWithValue("@p" & i, _params(i).TypedValue())
                    Next
                End If
                Using r As MySqlDataReader = cmd.ExecuteReader()
                    Do
                        If r.FieldCount > 0 Then
                            Dim rows As RowSet = RowSet.Read(r)
                            If Not _hasResult Then
                                _result = rows
                                _hasResult = True
                            End If
                        End If
                    Loop While r.NextResult()
                    If r.RecordsAffected > 0 Then _affected += r.RecordsAffected
                End Using
            End Using
        End Sub

        Private Function Scalar(sql As String) As Object
            Trace(sql)
            Using cmd As New MySqlCommand(sql, _conn.Db)
                cmd.CommandTimeout = _conn.CommandTimeout
                If _params IsNot Nothing Then
                    For i As Integer = 0 To _params.Count - 1
                        cmd.Parameters.AddWithValue("@p" & i, _params(i).TypedValue())
                    Next
                End If
                Return cmd.ExecuteScalar()
            End Using
        End Function

        ''' <summary>
        ''' With env ADODB_TRACE naming a file, each statement sent to MariaDB is appended to it.
        ''' </summary>
        Private Shared Sub Trace(sql As String)
            Dim f As String = Environment.GetEnvironmentVariable("ADODB_TRACE")
            If String.IsNullOrEmpty(f) Then Return
            Try
                File.AppendAllText(f, sql & ";" & Environment.NewLine)
            Catch ex As IOException
            End Try
        End Sub

        ''' <summary>
        ''' One statement: control flow (IF/ELSE, BEGIN/END) is followed here, statements MariaDB has no
        ''' counterpart for are carried out here, the rest is translated and sent.
        ''' </summary>
        Private Sub Exec(stmt As List(Of Node))
            If stmt.Count = 0 Then Return
            Dim first As String = WordOf(stmt, 0)
            Dim second As String = WordOf(stmt, 1)
            Select Case first
                Case "IF"
                    ExecIf(stmt)
                Case "BEGIN"
                    If second = "TRAN" OrElse second = "TRANSACTION" Then
                        RunSql("START TRANSACTION")
                    Else
                        Dim e As Integer = BlockEnd(stmt, 0)
                        For Each inner As List(Of Node) In Statements(stmt.GetRange(1, e - 1))
                            Exec(inner)
                        Next
                        If e + 1 < stmt.Count Then Exec(stmt.GetRange(e + 1, stmt.Count - e - 1))
                    End If
                Case "SET"
                    Select Case second
                        Case "IDENTITY_INSERT", "NOCOUNT", "ANSI_NULLS", "QUOTED_IDENTIFIER", "ANSI_WARNINGS", "ANSI_PADDING", "ARITHABORT", "XACT_ABORT"
                            ' MariaDB takes explicit values for AUTO_INCREMENT columns at any time.
                        Case Else
                            RunSql(Translate(stmt))
                    End Select
                Case "DBCC"
                    ' Shrinking has no counterpart.
                Case "ALTER"
                    If second = "DATABASE" Then
                        ' SINGLE_USER / MULTI_USER and the like have no counterpart.
                    Else
                        RunSql(Translate(stmt))
                    End If
                Case "BACKUP"
                    Backup(stmt)
                Case "RESTORE"
                    Restore(stmt)
                Case "EXEC", "EXECUTE"
                    ExecProc(stmt)
                Case Else
                    RunSql(Translate(stmt))
            End Select
        End Sub

        ''' <summary>
        ''' IF [NOT] EXISTS (...) | IF condition, then one statement or a BEGIN ... END block, then
        ''' an optional ELSE part. The condition is asked of the server; the branch is run here.
        ''' </summary>
        Private Sub ExecIf(stmt As List(Of Node))
            Dim i As Integer = 1
            Dim condEnd As Integer
            If (WordOf(stmt, i) = "NOT" AndAlso WordOf(stmt, i + 1) = "EXISTS" AndAlso KindAt(stmt, i + 2) = K.Group) Then
                condEnd = i + 3
            ElseIf WordOf(stmt, i) = "EXISTS" AndAlso KindAt(stmt, i + 1) = K.Group Then
                condEnd = i + 2
            Else
                condEnd = i + 1
                While condEnd < stmt.Count AndAlso Not StatementStart.Contains(WordOf(stmt, condEnd))
                    condEnd += 1
                End While
            End If
            Dim cond As List(Of Node) = stmt.GetRange(1, condEnd - 1)
            Dim holds As Boolean = Convert.ToInt64(Scalar("SELECT CASE WHEN " & Render(Rewrite(cond)) & " THEN 1 ELSE 0 END")) = 1
            Dim thenPart As List(Of Node)
            Dim elsePart As List(Of Node) = Nothing
            If WordOf(stmt, condEnd) = "BEGIN" Then
                Dim e As Integer = BlockEnd(stmt, condEnd)
                thenPart = stmt.GetRange(condEnd, e - condEnd + 1)
                If WordOf(stmt, e + 1) = "ELSE" Then elsePart = stmt.GetRange(e + 2, stmt.Count - e - 2)
            Else
                Dim depth As Integer = 0
                Dim e As Integer = condEnd
                While e < stmt.Count
                    Dim w As String = WordOf(stmt, e)
                    If w = "CASE" OrElse w = "BEGIN" Then depth += 1
                    If w = "END" Then depth -= 1
                    If w = "ELSE" AndAlso depth = 0 Then Exit While
                    e += 1
                End While
                thenPart = stmt.GetRange(condEnd, e - condEnd)
                If e < stmt.Count Then elsePart = stmt.GetRange(e + 1, stmt.Count - e - 1)
            End If
            If holds Then
                Exec(thenPart)
            ElseIf elsePart IsNot Nothing Then
                Exec(elsePart)
            End If
        End Sub

        Private Shared ReadOnly StatementStart As New HashSet(Of String) From {"BEGIN", "SELECT", "INSERT", "UPDATE", "DELETE", "CREATE", "ALTER", "DROP", "TRUNCATE", "EXEC", "EXECUTE", "SET", "IF", "RESTORE", "BACKUP", "DBCC", "PRINT", "RETURN", "DECLARE", "USE"}

        ''' <summary>
        ''' Index of the END that closes the BEGIN (or CASE) at index start.
        ''' </summary>
        Private Shared Function BlockEnd(stmt As List(Of Node), start As Integer) As Integer
            Dim depth As Integer = 0
            For i As Integer = start To stmt.Count - 1
                Dim w As String = WordOf(stmt, i)
                If w = "BEGIN" OrElse w = "CASE" Then depth += 1
                If w = "END" Then
                    depth -= 1
                    If depth = 0 Then Return i
                End If
            Next
            Throw New COMException("Incorrect syntax near the keyword 'BEGIN'.", -2147217900)
        End Function

        ''' <summary>
        ''' exec proc arg, ... becomes CALL proc(arg, ...).
        ''' </summary>
        Private Sub ExecProc(stmt As List(Of Node))
            Dim rest As List(Of Node) = Rewrite(stmt.GetRange(1, stmt.Count - 1))
            Dim i As Integer = 0
            Dim name As New List(Of Node)
            While i < rest.Count AndAlso (rest(i).Kind = K.Word OrElse rest(i).Kind = K.Quoted OrElse IsOp(rest(i), "."))
                If i > 0 AndAlso rest(i).Space AndAlso Not IsOp(rest(i), ".") AndAlso Not IsOp(rest(i - 1), ".") Then Exit While
                name.Add(rest(i))
                i += 1
            End While
            Dim args As New List(Of String)
            For Each arg As List(Of Node) In SplitOn(rest.GetRange(i, rest.Count - i), ",")
                If arg.Count >= 2 AndAlso arg(0).Kind = K.Var AndAlso IsOp(arg(1), "=") Then arg = arg.GetRange(2, arg.Count - 2)
                If arg.Count > 0 Then args.Add(Render(arg).Trim())
            Next
            RunSql("CALL " & Render(name).Trim() & "(" & String.Join(", ", args) & ")")
        End Sub

#End Region

#Region "BACKUP and RESTORE"

        ''' <summary>
        ''' A Windows path as the program writes it: as Mono's System.IO reads it, one file name in the working
        ''' folder, so that the program finds the files a BACKUP writes and RESTORE reads what it left.
        ''' </summary>
        Private Shared Function MapPath(p As String) As String
            Return p
        End Function

        Private Function DiskPath(stmt As List(Of Node)) As String
            For i As Integer = 0 To stmt.Count - 3
                If WordOf(stmt, i) = "DISK" AndAlso IsOp(stmt(i + 1), "=") AndAlso stmt(i + 2).Kind = K.Str Then Return MapPath(stmt(i + 2).Text)
                If WordOf(stmt, i) = "DISK" AndAlso IsOp(stmt(i + 1), "=") AndAlso stmt(i + 2).Kind = K.Param Then Return MapPath(CStr(_params(CInt(stmt(i + 2).Text.Substring(2))).Value))
            Next
            Throw New COMException("Incorrect syntax near 'DISK'.", -2147217900)
        End Function

        Private Shared Function NameAt(stmt As List(Of Node), i As Integer) As String
            If i < stmt.Count AndAlso (stmt(i).Kind = K.Word OrElse stmt(i).Kind = K.Quoted) Then Return stmt(i).Text
            Throw New COMException("Incorrect syntax near 'DATABASE'.", -2147217900)
        End Function

        ''' <summary>
        ''' BACKUP DATABASE x TO DISK='file': a mariadb-dump of x (tables, procedures) into the file.
        ''' </summary>
        Private Sub Backup(stmt As List(Of Node))
            Dim db As String = NameAt(stmt, 2)
            Dim file As String = DiskPath(stmt)
            Dim dir As String = Path.GetDirectoryName(file)
            If dir <> "" AndAlso Not Directory.Exists(dir) Then Throw New COMException("Cannot open backup device '" & file & "'. Operating system error 3(The system cannot find the path specified.).", -2147217900)
            Using output As FileStream = IO.File.Create(file)
                Tool("mariadb-dump", "--single-transaction --routines --triggers " & Quote(db), Nothing, output)
            End Using
        End Sub

        ''' <summary>
        ''' RESTORE DATABASE y FROM DISK='file': y is made anew and the dump loaded into it.
        ''' </summary>
        Private Sub Restore(stmt As List(Of Node))
            Dim db As String = NameAt(stmt, 2)
            Dim file As String = DiskPath(stmt)
            If Not IO.File.Exists(file) Then Throw New COMException("Cannot open backup device '" & file & "'. Operating system error 2(The system cannot find the file specified.).", -2147217900)
            RunSql("DROP DATABASE IF EXISTS `" & db.Replace("`", "``") & "`")
            RunSql("CREATE DATABASE `" & db.Replace("`", "``") & "`")
            Using input As FileStream = IO.File.OpenRead(file)
                Tool("mariadb", Quote(db), input, Nothing)
            End Using
        End Sub

        Private Shared Function Quote(s As String) As String
            Return "'" & s.Replace("'", "'\''") & "'"
        End Function

        ''' <summary>
        ''' Runs a MariaDB client tool against this connection's server, feeding or taking a file.
        ''' </summary>
        Private Sub Tool(name As String, args As String, input As Stream, output As Stream)
            Dim b As MySqlConnectionStringBuilder = _conn.Settings
            Dim options As String = Path.GetTempFileName()
            Try
                IO.File.WriteAllText(options, "[client]" & vbLf & "password=""" & b.Password.Replace("\", "\\").Replace("""", "\""") & """" & vbLf)
                Dim psi As New ProcessStartInfo("/bin/sh", "-c " & Quote("exec " & name & " --defaults-extra-file=" & Quote(options) & " --protocol=tcp --host=" & Quote(b.Server) & " --port=" & b.Port & " --user=" & Quote(b.UserID) & " " & args))
                psi.UseShellExecute = False
                psi.RedirectStandardInput = True
                psi.RedirectStandardOutput = True
                psi.RedirectStandardError = True
                Using p As Process = Process.Start(psi)
                    Dim err As Threading.Tasks.Task(Of String) = p.StandardError.ReadToEndAsync()
                    Dim copyOut As Threading.Tasks.Task = If(output IsNot Nothing, p.StandardOutput.BaseStream.CopyToAsync(output), p.StandardOutput.ReadToEndAsync())
                    If input IsNot Nothing Then input.CopyTo(p.StandardInput.BaseStream)
                    p.StandardInput.Close()
                    copyOut.Wait()
                    p.WaitForExit()
                    If p.ExitCode <> 0 Then Throw New COMException(name & ": " & err.Result.Trim(), -2147217900)
                End Using
            Finally
                IO.File.Delete(options)
            End Try
        End Sub

#End Region

#Region "Tokens"

        Private Function Tokenize(sql As String) As List(Of Node)
            Dim list As New List(Of Node)
            Dim i As Integer = 0
            Dim space As Boolean = False
            Dim n As Integer = sql.Length
            While i < n
                Dim c As Char = sql(i)
                If Char.IsWhiteSpace(c) Then
                    space = True
                    i += 1
                    Continue While
                End If
                If c = "-"c AndAlso i + 1 < n AndAlso sql(i + 1) = "-"c Then
                    While i < n AndAlso sql(i) <> vbLf
                        i += 1
                    End While
                    space = True
                    Continue While
                End If
                If c = "/"c AndAlso i + 1 < n AndAlso sql(i + 1) = "*"c Then
                    Dim e As Integer = sql.IndexOf("*/", i + 2, StringComparison.Ordinal)
                    i = If(e < 0, n, e + 2)
                    space = True
                    Continue While
                End If
                Dim node As Node
                If c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < n AndAlso sql(i + 1) = "'"c) Then
                    If c <> "'"c Then i += 1
                    node = New Node(K.Str, ReadQuoted(sql, i, "'"c, "'"c))
                ElseIf c = "["c Then
                    node = New Node(K.Quoted, ReadQuoted(sql, i, "["c, "]"c))
                ElseIf c = """"c Then
                    node = New Node(K.Quoted, ReadQuoted(sql, i, """"c, """"c))
                ElseIf c = "`"c Then
                    node = New Node(K.Quoted, ReadQuoted(sql, i, "`"c, "`"c))
                ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "#"c Then
                    Dim s As Integer = i
                    While i < n AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse sql(i) = "_"c OrElse sql(i) = "#"c OrElse sql(i) = "$"c)
                        i += 1
                    End While
                    node = New Node(K.Word, sql.Substring(s, i - s))
                ElseIf c = "@"c Then
                    Dim s As Integer = i
                    i += 1
                    While i < n AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse sql(i) = "_"c OrElse sql(i) = "@"c)
                        i += 1
                    End While
                    node = New Node(K.Var, sql.Substring(s, i - s))
                ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso i + 1 < n AndAlso Char.IsDigit(sql(i + 1))) Then
                    Dim s As Integer = i
                    While i < n AndAlso (Char.IsDigit(sql(i)) OrElse sql(i) = "."c)
                        i += 1
                    End While
                    If i < n AndAlso (sql(i) = "e"c OrElse sql(i) = "E"c) AndAlso i + 1 < n AndAlso (Char.IsDigit(sql(i + 1)) OrElse sql(i + 1) = "-"c OrElse sql(i + 1) = "+"c) Then
                        i += 2
                        While i < n AndAlso Char.IsDigit(sql(i))
                            i += 1
                        End While
                    End If
                    node = New Node(K.Num, sql.Substring(s, i - s))
                ElseIf c = "?"c Then
                    node = New Node(K.Param, "@p" & _paramCount)
                    _paramCount += 1
                    i += 1
                Else
                    Dim two As String = If(i + 1 < n, sql.Substring(i, 2), "")
                    If two = "<=" OrElse two = ">=" OrElse two = "<>" OrElse two = "!=" OrElse two = "!<" OrElse two = "!>" Then
                        node = New Node(K.Op, two)
                        i += 2
                    Else
                        node = New Node(K.Op, c.ToString())
                        i += 1
                    End If
                End If
                node.Space = space
                space = False
                list.Add(node)
            End While
            Return list
        End Function

        Private Shared Function ReadQuoted(sql As String, ByRef i As Integer, open As Char, close As Char) As String
            Dim sb As New StringBuilder
            i += 1
            While i < sql.Length
                If sql(i) = close Then
                    If i + 1 < sql.Length AndAlso sql(i + 1) = close Then
                        sb.Append(close)
                        i += 2
                        Continue While
                    End If
                    i += 1
                    Return sb.ToString()
                End If
                sb.Append(sql(i))
                i += 1
            End While
            Throw New COMException("Unclosed quotation mark after the character string '" & sb.ToString() & "'.", -2147217900)
        End Function

        ''' <summary>
        ''' Parenthesised parts become Group nodes.
        ''' </summary>
        Private Shared Function Nest(flat As List(Of Node)) As List(Of Node)
            Dim stack As New Stack(Of List(Of Node))
            Dim cur As New List(Of Node)
            For Each t As Node In flat
                If IsOp(t, "(") Then
                    Dim g As New Node(K.Group, "", t.Space)
                    g.Kids = New List(Of Node)
                    cur.Add(g)
                    stack.Push(cur)
                    cur = g.Kids
                ElseIf IsOp(t, ")") AndAlso stack.Count > 0 Then
                    cur = stack.Pop()
                Else
                    cur.Add(t)
                End If
            Next
            If stack.Count > 0 Then Throw New COMException("Incorrect syntax near ')'.", -2147217900)
            Return cur
        End Function

        Private Shared Function Render(list As List(Of Node)) As String
            Dim sb As New StringBuilder
            For Each t As Node In list
                If t.Space AndAlso sb.Length > 0 Then sb.Append(" "c)
                Select Case t.Kind
                    Case K.Str
                        sb.Append("'").Append(DateText(t.Text, True).Replace("\", "\\").Replace("'", "''")).Append("'")
                    Case K.Quoted
                        sb.Append("`").Append(t.Text.Replace("`", "``")).Append("`")
                    Case K.Group
                        sb.Append("(").Append(Render(t.Kids)).Append(")")
                    Case Else
                        sb.Append(t.Text)
                End Select
            Next
            Return sb.ToString()
        End Function

        Private Shared Function IsOp(t As Node, op As String) As Boolean
            Return t IsNot Nothing AndAlso t.Kind = K.Op AndAlso t.Text = op
        End Function

        Private Shared Function WordOf(list As List(Of Node), i As Integer) As String
            If i < 0 OrElse i >= list.Count OrElse list(i).Kind <> K.Word Then Return ""
            Return list(i).Text.ToUpperInvariant()
        End Function

        Private Shared Function KindAt(list As List(Of Node), i As Integer) As K
            If i < 0 OrElse i >= list.Count Then Return K.Raw
            Return list(i).Kind
        End Function

        Private Shared Function IsName(t As Node) As Boolean
            Return t IsNot Nothing AndAlso (t.Kind = K.Word OrElse t.Kind = K.Quoted)
        End Function

        Private Shared Function SplitOn(list As List(Of Node), op As String) As List(Of List(Of Node))
            Dim parts As New List(Of List(Of Node))
            Dim cur As New List(Of Node)
            For Each t As Node In list
                If IsOp(t, op) Then
                    parts.Add(cur)
                    cur = New List(Of Node)
                Else
                    cur.Add(t)
                End If
            Next
            parts.Add(cur)
            If op = ";" Then parts.RemoveAll(Function(p) p.Count = 0)
            Return parts
        End Function

        ''' <summary>
        ''' A batch split at the semicolons that are not inside BEGIN ... END or CASE ... END.
        ''' </summary>
        Private Shared Function Statements(list As List(Of Node)) As List(Of List(Of Node))
            Dim parts As New List(Of List(Of Node))
            Dim cur As New List(Of Node)
            Dim depth As Integer = 0
            For i As Integer = 0 To list.Count - 1
                Dim t As Node = list(i)
                Dim w As String = WordOf(list, i)
                If (w = "BEGIN" AndAlso WordOf(list, i + 1) <> "TRAN" AndAlso WordOf(list, i + 1) <> "TRANSACTION") OrElse w = "CASE" Then depth += 1
                If w = "END" AndAlso depth > 0 Then depth -= 1
                If IsOp(t, ";") AndAlso depth = 0 Then
                    If cur.Count > 0 Then parts.Add(cur)
                    cur = New List(Of Node)
                Else
                    cur.Add(t)
                End If
            Next
            If cur.Count > 0 Then parts.Add(cur)
            Return parts
        End Function

        Private Shared Function Raw(text As String, space As Boolean, Optional isText As Boolean = False) As Node
            Dim r As New Node(K.Raw, text, space)
            r.IsText = isText
            Return r
        End Function

#End Region

#Region "Translation"

        ''' <summary>
        ''' One statement in MariaDB's words.
        ''' </summary>
        Private Function Translate(stmt As List(Of Node)) As String
            Dim list As List(Of Node) = Rewrite(stmt)
            Select Case WordOf(list, 0)
                Case "UPDATE"
                    list = UpdateFrom(list)
                Case "INSERT"
                    list = InsertColumns(list)
                Case "CREATE", "ALTER"
                    If WordOf(list, 1) = "TABLE" Then list = TableDdl(list)
            End Select
            Return Render(list)
        End Function

        ''' <summary>
        ''' Names, functions, TOP and string + at every level of parentheses.
        ''' </summary>
        Private Function Rewrite(list As List(Of Node)) As List(Of Node)
            Dim outList As New List(Of Node)
            For Each t As Node In list
                If t.Kind = K.Group Then t.Kids = Rewrite(t.Kids)
                outList.Add(t)
            Next
            outList = Names(outList)
            outList = Functions(outList)
            outList = NoLock(outList)
            outList = Top(outList)
            outList = Concat(outList)
            Return outList
        End Function

        Private Shared ReadOnly AliasStop As New HashSet(Of String) From {"WHERE", "JOIN", "INNER", "LEFT", "RIGHT", "FULL", "CROSS", "OUTER", "ON", "ORDER", "GROUP", "HAVING", "UNION", "WITH", "SET", "VALUES", "SELECT", "LIMIT", ""}

        ''' <summary>
        ''' [db].dbo.t and db..t become `db`.`t`; dbo.t becomes t; the SQL Server catalogue views the
        ''' code reads become derived tables over information_schema.
        ''' </summary>
        Private Shared Function Names(list As List(Of Node)) As List(Of Node)
            Dim r As New List(Of Node)
            Dim i As Integer = 0
            While i < list.Count
                Dim t As Node = list(i)
                If IsName(t) AndAlso i + 2 < list.Count AndAlso IsOp(list(i + 1), ".") AndAlso Not list(i + 1).Space Then
                    Dim a As String = t.Text.ToLowerInvariant()
                    ' a.b.c or a..c
                    Dim b As Node = Nothing, c As Node = Nothing, len As Integer = 0
                    If IsOp(list(i + 2), ".") AndAlso i + 3 < list.Count AndAlso IsName(list(i + 3)) Then
                        c = list(i + 3)
                        len = 4
                    ElseIf IsName(list(i + 2)) AndAlso i + 4 < list.Count AndAlso IsOp(list(i + 3), ".") AndAlso IsName(list(i + 4)) AndAlso Not list(i + 3).Space Then
                        b = list(i + 2)
                        c = list(i + 4)
                        len = 5
                    End If
                    Dim catalog As String = Nothing
                    If c IsNot Nothing AndAlso (b Is Nothing OrElse b.Text.ToLowerInvariant() = "dbo" OrElse b.Text.ToLowerInvariant() = "sys") Then
                        Dim schema As String = If(b Is Nothing, "dbo", b.Text.ToLowerInvariant())
                        catalog = CatalogView(a, schema, c.Text.ToLowerInvariant())
                        If catalog Is Nothing AndAlso schema = "dbo" Then
                            Dim q As New Node(K.Quoted, t.Text, t.Space)
                            r.Add(q)
                            r.Add(New Node(K.Op, ".", False))
                            r.Add(New Node(K.Quoted, c.Text, False))
                            i += len
                            Continue While
                        End If
                    ElseIf a = "dbo" OrElse a = "sys" Then
                        catalog = CatalogView(Nothing, a, list(i + 2).Text.ToLowerInvariant())
                        len = 3
                        If catalog Is Nothing AndAlso a = "dbo" Then
                            Dim n As Node = list(i + 2)
                            n.Space = t.Space
                            r.Add(n)
                            i += 3
                            Continue While
                        End If
                    End If
                    If catalog IsNot Nothing Then
                        Dim nextWord As String = WordOf(list, i + len)
                        Dim hasAlias As Boolean = nextWord = "AS" OrElse (i + len < list.Count AndAlso IsName(list(i + len)) AndAlso Not AliasStop.Contains(nextWord))
                        Dim viewName As String = If(c IsNot Nothing, c.Text, list(i + 2).Text).ToLowerInvariant()
                        r.Add(Raw(catalog & If(hasAlias, "", " AS `" & viewName & "`"), t.Space))
                        i += len
                        Continue While
                    End If
                End If
                r.Add(t)
                i += 1
            End While
            Return r
        End Function

        ''' <summary>
        ''' The SQL Server catalogue views the program reads, with the columns it reads.
        ''' </summary>
        Private Shared Function CatalogView(db As String, schema As String, name As String) As String
            If db IsNot Nothing AndAlso db <> "master" Then
                If schema = "sys" Then Return Nothing
            End If
            Select Case schema & "." & name
                Case "dbo.sysdatabases"
                    If db <> "master" Then Return Nothing
                    Return "(SELECT SCHEMA_NAME AS name FROM information_schema.SCHEMATA WHERE SCHEMA_NAME NOT IN ('information_schema','mysql','performance_schema','sys'))"
                Case "sys.databases"
                    Return "(SELECT SCHEMA_NAME AS name, 'ONLINE' AS state_desc FROM information_schema.SCHEMATA)"
                Case "sys.columns"
                    Return "(SELECT CONCAT(TABLE_SCHEMA, '.', TABLE_NAME) AS object_id, COLUMN_NAME AS name, IF(EXTRA LIKE '%auto_increment%', 1, 0) AS is_identity FROM information_schema.COLUMNS WHERE TABLE_SCHEMA = DATABASE())"
                Case "sys.objects"
                    Return "(SELECT CONSTRAINT_NAME AS name, CASE CONSTRAINT_TYPE WHEN 'CHECK' THEN 'C' WHEN 'PRIMARY KEY' THEN 'PK' WHEN 'FOREIGN KEY' THEN 'F' ELSE 'UQ' END AS type FROM information_schema.TABLE_CONSTRAINTS WHERE CONSTRAINT_SCHEMA = DATABASE() UNION ALL SELECT TABLE_NAME, IF(TABLE_TYPE = 'VIEW', 'V', 'U') FROM information_schema.TABLES WHERE TABLE_SCHEMA = DATABASE())"
            End Select
            Return Nothing
        End Function

        Private Shared Function Args(g As Node) As List(Of List(Of Node))
            If g.Kids.Count = 0 Then Return New List(Of List(Of Node))
            Return SplitOn(g.Kids, ",")
        End Function

        Private Shared Function Txt(list As List(Of Node)) As String
            Return Render(list).Trim()
        End Function

        ''' <summary>
        ''' SQL Server functions that MariaDB lacks or reads otherwise.
        ''' </summary>
        Private Shared Function Functions(list As List(Of Node)) As List(Of Node)
            Dim outList As New List(Of Node)
            Dim i As Integer = 0
            While i < list.Count
                Dim t As Node = list(i)
                If t.Kind = K.Word AndAlso i + 1 < list.Count AndAlso list(i + 1).Kind = K.Group AndAlso Not (i > 0 AndAlso IsOp(list(i - 1), ".")) Then
                    Dim g As Node = list(i + 1)
                    Dim a As List(Of List(Of Node)) = Args(g)
                    Dim done As Node = Nothing
                    Select Case t.Text.ToUpperInvariant()
                        Case "ISNULL"
                            If a.Count = 2 Then t.Text = "IFNULL"
                        Case "IIF"
                            t.Text = "IF"
                        Case "GETDATE"
                            If a.Count = 0 Then done = Raw("NOW()", t.Space)
                        Case "LEN"
                            If a.Count = 1 Then done = Raw("CHAR_LENGTH(RTRIM(" & Txt(a(0)) & "))", t.Space)
                        Case "DATEDIFF"
                            If a.Count = 3 AndAlso a(0).Count = 1 AndAlso a(0)(0).Kind = K.Word Then done = Raw(DateDiff(a(0)(0).Text, Txt(a(1)), Txt(a(2))), t.Space)
                        Case "DATEADD"
                            If a.Count = 3 AndAlso a(0).Count = 1 AndAlso a(0)(0).Kind = K.Word Then done = Raw("DATE_ADD(" & Txt(a(2)) & ", INTERVAL (" & Txt(a(1)) & ") " & Unit(a(0)(0).Text) & ")", t.Space)
                        Case "DATEPART"
                            If a.Count = 2 AndAlso a(0).Count = 1 AndAlso a(0)(0).Kind = K.Word Then done = Raw(DatePart(a(0)(0).Text, Txt(a(1))), t.Space)
                        Case "CONVERT"
                            If a.Count >= 2 Then done = ConvertCall(a, t.Space)
                        Case "CAST"
                            done = CastCall(g.Kids, t.Space)
                        Case "FORMAT"
                            If a.Count = 2 AndAlso a(1).Count = 1 AndAlso a(1)(0).Kind = K.Str Then done = Raw("DATE_FORMAT(" & Txt(a(0)) & ", '" & DateFormat(a(1)(0).Text) & "')", t.Space, True)
                        Case "OBJECT_ID"
                            If a.Count = 1 AndAlso a(0).Count = 1 AndAlso a(0)(0).Kind = K.Str Then done = Raw(ObjectId(a(0)(0).Text), t.Space)
                    End Select
                    If done IsNot Nothing Then
                        outList.Add(done)
                        i += 2
                        Continue While
                    End If
                End If
                outList.Add(t)
                i += 1
            End While
            Return outList
        End Function

        Private Shared Function Unit(u As String) As String
            Select Case u.ToLowerInvariant()
                Case "year", "yy", "yyyy" : Return "YEAR"
                Case "quarter", "qq", "q" : Return "QUARTER"
                Case "month", "mm", "m" : Return "MONTH"
                Case "dayofyear", "dy", "y", "day", "dd", "d", "weekday", "dw", "w" : Return "DAY"
                Case "week", "wk", "ww" : Return "WEEK"
                Case "hour", "hh" : Return "HOUR"
                Case "minute", "mi", "n" : Return "MINUTE"
                Case "second", "ss", "s" : Return "SECOND"
                Case "millisecond", "ms" : Return "MICROSECOND"
            End Select
            Throw New COMException("'" & u & "' is not a recognized datediff option.", -2147217900)
        End Function

        ''' <summary>
        ''' DATEDIFF counts the unit's boundaries crossed, as SQL Server does.
        ''' </summary>
        Private Shared Function DateDiff(u As String, a As String, b As String) As String
            Select Case Unit(u)
                Case "YEAR" : Return "(YEAR(" & b & ") - YEAR(" & a & "))"
                Case "QUARTER" : Return "((YEAR(" & b & ") * 4 + QUARTER(" & b & ")) - (YEAR(" & a & ") * 4 + QUARTER(" & a & ")))"
                Case "MONTH" : Return "((YEAR(" & b & ") * 12 + MONTH(" & b & ")) - (YEAR(" & a & ") * 12 + MONTH(" & a & ")))"
                Case "DAY" : Return "DATEDIFF(" & b & ", " & a & ")"
                Case "WEEK" : Return "((TO_DAYS(" & b & ") - DAYOFWEEK(" & b & ") - TO_DAYS(" & a & ") + DAYOFWEEK(" & a & ")) DIV 7)"
                Case "HOUR" : Return "TIMESTAMPDIFF(HOUR, DATE_FORMAT(" & a & ", '%Y-%m-%d %H:00:00'), DATE_FORMAT(" & b & ", '%Y-%m-%d %H:00:00'))"
                Case "MINUTE" : Return "TIMESTAMPDIFF(MINUTE, DATE_FORMAT(" & a & ", '%Y-%m-%d %H:%i:00'), DATE_FORMAT(" & b & ", '%Y-%m-%d %H:%i:00'))"
                Case "SECOND" : Return "TIMESTAMPDIFF(SECOND, DATE_FORMAT(" & a & ", '%Y-%m-%d %H:%i:%s'), DATE_FORMAT(" & b & ", '%Y-%m-%d %H:%i:%s'))"
            End Select
            Return "TIMESTAMPDIFF(" & Unit(u) & ", " & a & ", " & b & ")"
        End Function

        Private Shared Function DatePart(u As String, d As String) As String
            Select Case u.ToLowerInvariant()
                Case "dayofyear", "dy", "y" : Return "DAYOFYEAR(" & d & ")"
                Case "weekday", "dw", "w" : Return "DAYOFWEEK(" & d & ")"
                Case "day", "dd", "d" : Return "DAY(" & d & ")"
                Case "week", "wk", "ww" : Return "(WEEK(" & d & ", 0) + IF(DAYOFWEEK(MAKEDATE(YEAR(" & d & "), 1)) = 1, 0, 1))"
                Case "millisecond", "ms" : Return "(MICROSECOND(" & d & ") DIV 1000)"
            End Select
            Return Unit(u) & "(" & d & ")"
        End Function

        ''' <summary>
        ''' CONVERT/CAST target types in MariaDB's CAST words; text types are marked.
        ''' </summary>
        Private Shared Function CastType(typeNodes As List(Of Node), ByRef isText As Boolean, ByRef isDate As Boolean) As String
            Dim name As String = If(typeNodes.Count > 0, typeNodes(0).Text.ToLowerInvariant(), "")
            Dim size As String = If(typeNodes.Count > 1 AndAlso typeNodes(1).Kind = K.Group, Txt(typeNodes(1).Kids), "")
            isText = False
            isDate = False
            Select Case name
                Case "varchar", "nvarchar", "char", "nchar", "text", "ntext", "sysname"
                    isText = True
                    If size = "" OrElse size.ToLowerInvariant() = "max" OrElse name = "varchar" OrElse name = "nvarchar" Then Return "CHAR"
                    Return "CHAR(" & size & ")"
                Case "int", "integer", "bigint", "smallint", "tinyint"
                    Return "SIGNED"
                Case "bit"
                    Return "UNSIGNED"
                Case "decimal", "numeric"
                    Return "DECIMAL" & If(size = "", "(18, 0)", "(" & size & ")")
                Case "money"
                    Return "DECIMAL(19, 4)"
                Case "smallmoney"
                    Return "DECIMAL(10, 4)"
                Case "float", "real"
                    Return "DOUBLE"
                Case "date"
                    isDate = True
                    Return "DATE"
                Case "time"
                    Return "TIME"
                Case "datetime", "datetime2", "smalldatetime", "datetimeoffset"
                    isDate = True
                    Return "DATETIME"
            End Select
            Throw New COMException("Type " & name & " is not a defined system type.", -2147217900)
        End Function

        ''' <summary>
        ''' The date/time styles of CONVERT as DATE_FORMAT patterns.
        ''' </summary>
        Private Shared Function StyleFormat(style As Integer) As String
            Select Case style
                Case 1 : Return "%m/%d/%y"
                Case 101 : Return "%m/%d/%Y"
                Case 2 : Return "%y.%m.%d"
                Case 102 : Return "%Y.%m.%d"
                Case 3 : Return "%d/%m/%y"
                Case 103 : Return "%d/%m/%Y"
                Case 4 : Return "%d.%m.%y"
                Case 104 : Return "%d.%m.%Y"
                Case 5 : Return "%d-%m-%y"
                Case 105 : Return "%d-%m-%Y"
                Case 6 : Return "%d %b %y"
                Case 106 : Return "%d %b %Y"
                Case 7 : Return "%b %d, %y"
                Case 107 : Return "%b %d, %Y"
                Case 8, 108 : Return "%H:%i:%s"
                Case 10 : Return "%m-%d-%y"
                Case 110 : Return "%m-%d-%Y"
                Case 11 : Return "%y/%m/%d"
                Case 111 : Return "%Y/%m/%d"
                Case 12 : Return "%y%m%d"
                Case 112 : Return "%Y%m%d"
                Case 20, 120 : Return "%Y-%m-%d %H:%i:%s"
                Case 21, 121, 25 : Return "%Y-%m-%d %H:%i:%s.%f"
                Case 23 : Return "%Y-%m-%d"
                Case 126 : Return "%Y-%m-%dT%H:%i:%s"
            End Select
            Return Nothing
        End Function

        ''' <summary>
        ''' SQL Server's default text for a datetime (style 0): "Dec 14 2026 10:00PM".
        ''' </summary>
        Private Shared Function DefaultDateText(x As String) As String
            Return "IF(CAST(" & x & " AS CHAR) REGEXP '^[0-9]{4}-[0-9]{2}-[0-9]{2} [0-9]{2}:[0-9]{2}:[0-9]{2}', CONCAT(DATE_FORMAT(" & x & ", '%b '), LPAD(DAY(" & x & "), 2, ' '), DATE_FORMAT(" & x & ", ' %Y '), LPAD(DATE_FORMAT(" & x & ", '%l'), 2, ' '), DATE_FORMAT(" & x & ", ':%i%p')), CAST(" & x & " AS CHAR))"
        End Function

        Private Shared Function ConvertCall(a As List(Of List(Of Node)), space As Boolean) As Node
            Dim isText As Boolean, isDate As Boolean
            Dim type As String = CastType(a(0), isText, isDate)
            Dim x As String = Txt(a(1))
            Dim style As Integer = -1
            If a.Count > 2 Then style = CInt(Txt(a(2)))
            If isText Then
                Dim fmt As String = If(style < 0, Nothing, StyleFormat(style))
                Dim text As String
                If fmt IsNot Nothing Then
                    text = "DATE_FORMAT(" & x & ", '" & fmt & "')"
                    If style = 21 OrElse style = 121 OrElse style = 25 Then text = "LEFT(" & text & ", 23)"
                ElseIf style <= 0 OrElse style = 100 Then
                    text = DefaultDateText(x)
                Else
                    text = "CAST(" & x & " AS CHAR)"
                End If
                If type <> "CHAR" Then text = "CAST(" & text & " AS " & type & ")"
                Return Raw(text, space, True)
            End If
            If isDate AndAlso style >= 0 AndAlso StyleFormat(style) IsNot Nothing Then
                Return Raw("CAST(STR_TO_DATE(" & x & ", '" & StyleFormat(style) & "') AS " & type & ")", space)
            End If
            Return Raw("CAST(" & x & " AS " & type & ")", space)
        End Function

        Private Shared Function CastCall(kids As List(Of Node), space As Boolean) As Node
            Dim asAt As Integer = -1
            For j As Integer = kids.Count - 1 To 0 Step -1
                If WordOf(kids, j) = "AS" Then
                    asAt = j
                    Exit For
                End If
            Next
            If asAt < 0 Then Return Nothing
            Dim isText As Boolean, isDate As Boolean
            Dim type As String = CastType(kids.GetRange(asAt + 1, kids.Count - asAt - 1), isText, isDate)
            Dim x As String = Txt(kids.GetRange(0, asAt))
            If isText AndAlso type = "CHAR" Then Return Raw(DefaultDateText(x), space, True)
            Return Raw("CAST(" & x & " AS " & type & ")", space, isText)
        End Function

        ''' <summary>
        ''' .NET date format letters (FORMAT(d, 'ddd dd MMM yyyy')) as DATE_FORMAT letters.
        ''' </summary>
        Private Shared Function DateFormat(f As String) As String
            Dim sb As New StringBuilder
            Dim i As Integer = 0
            While i < f.Length
                Dim c As Char = f(i)
                Dim n As Integer = 1
                While i + n < f.Length AndAlso f(i + n) = c
                    n += 1
                End While
                Dim s As String = Nothing
                Select Case c
                    Case "d"c : s = If(n >= 4, "%W", If(n = 3, "%a", If(n = 2, "%d", "%e")))
                    Case "M"c : s = If(n >= 4, "%M", If(n = 3, "%b", If(n = 2, "%m", "%c")))
                    Case "y"c : s = If(n >= 3, "%Y", "%y")
                    Case "H"c : s = If(n >= 2, "%H", "%k")
                    Case "h"c : s = If(n >= 2, "%h", "%l")
                    Case "m"c : s = "%i"
                    Case "s"c : s = "%s"
                    Case "t"c : s = "%p"
                End Select
                If s Is Nothing Then
                    sb.Append(New String(c, n).Replace("%", "%%").Replace("'", "''"))
                Else
                    sb.Append(s)
                End If
                i += n
            End While
            Return sb.ToString()
        End Function

        ''' <summary>
        ''' OBJECT_ID('[dbo].[t]') is the table's "schema.name", or NULL when there is no such table.
        ''' </summary>
        Private Shared Function ObjectId(name As String) As String
            Dim parts As New List(Of String)
            For Each p As String In name.Split("."c)
                parts.Add(p.Trim().Trim("["c, "]"c, """"c))
            Next
            Dim table As String = parts(parts.Count - 1).Replace("'", "''")
            Dim schema As String = If(parts.Count >= 3 AndAlso parts(0) <> "", "'" & parts(0).Replace("'", "''") & "'", "DATABASE()")
            Return "(SELECT CONCAT(TABLE_SCHEMA, '.', TABLE_NAME) FROM information_schema.TABLES WHERE TABLE_SCHEMA = " & schema & " AND TABLE_NAME = '" & table & "')"
        End Function

        ''' <summary>
        ''' Table hints WITH (NOLOCK) are dropped.
        ''' </summary>
        Private Shared Function NoLock(list As List(Of Node)) As List(Of Node)
            For i As Integer = list.Count - 2 To 0 Step -1
                If WordOf(list, i) = "WITH" AndAlso list(i + 1).Kind = K.Group AndAlso list(i + 1).Kids.Count = 1 AndAlso WordOf(list(i + 1).Kids, 0) = "NOLOCK" Then list.RemoveRange(i, 2)
            Next
            Return list
        End Function

        ''' <summary>
        ''' SELECT [DISTINCT] TOP n ... becomes SELECT [DISTINCT] ... LIMIT n.
        ''' </summary>
        Private Shared Function Top(list As List(Of Node)) As List(Of Node)
            For i As Integer = list.Count - 1 To 0 Step -1
                If WordOf(list, i) <> "SELECT" Then Continue For
                Dim j As Integer = i + 1
                If WordOf(list, j) = "DISTINCT" OrElse WordOf(list, j) = "ALL" Then j += 1
                If WordOf(list, j) <> "TOP" OrElse j + 1 >= list.Count Then Continue For
                Dim n As Node = list(j + 1)
                Dim count As String
                If n.Kind = K.Num OrElse n.Kind = K.Param Then
                    count = n.Text
                ElseIf n.Kind = K.Group Then
                    count = Txt(n.Kids)
                Else
                    Continue For
                End If
                Dim e As Integer = j + 2
                While e < list.Count AndAlso WordOf(list, e) <> "UNION" AndAlso WordOf(list, e) <> "EXCEPT" AndAlso WordOf(list, e) <> "INTERSECT"
                    e += 1
                End While
                list.Insert(e, Raw("LIMIT " & count, True))
                list.RemoveRange(j, 2)
            Next
            Return list
        End Function

        Private Shared ReadOnly ConcatStop As New HashSet(Of String) From {"SELECT", "FROM", "WHERE", "AND", "OR", "NOT", "AS", "ON", "THEN", "ELSE", "WHEN", "END", "CASE", "LIKE", "IN", "BETWEEN", "IS", "BY", "ORDER", "GROUP", "HAVING", "SET", "VALUES", "INTO", "UNION", "ALL", "DISTINCT", "JOIN", "INNER", "LEFT", "RIGHT", "LIMIT", "ASC", "DESC", "EXISTS", "RETURN", "UPDATE", "INSERT", "DELETE"}

        ''' <summary>
        ''' a + 'text' + b, where one operand is text, becomes CONCAT(a, 'text', b).
        ''' </summary>
        Private Shared Function Concat(list As List(Of Node)) As List(Of Node)
            If Not list.Exists(Function(t) IsOp(t, "+")) Then Return list
            Dim outList As New List(Of Node)
            Dim seg As New List(Of Node)
            For Each t As Node In list
                Dim isStop As Boolean = (t.Kind = K.Op AndAlso t.Text <> "+" AndAlso t.Text <> "-" AndAlso t.Text <> "*" AndAlso t.Text <> "/" AndAlso t.Text <> "%" AndAlso t.Text <> ".") OrElse ConcatStop.Contains(WordOf(New List(Of Node) From {t}, 0))
                If isStop Then
                    outList.AddRange(ConcatSegment(seg))
                    seg.Clear()
                    outList.Add(t)
                Else
                    seg.Add(t)
                End If
            Next
            outList.AddRange(ConcatSegment(seg))
            Return outList
        End Function

        Private Shared Function ConcatSegment(seg As List(Of Node)) As List(Of Node)
            If Not seg.Exists(Function(t) IsOp(t, "+")) Then Return New List(Of Node)(seg)
            Dim operands As List(Of List(Of Node)) = SplitOn(seg, "+")
            Dim text As Boolean = False
            For Each o As List(Of Node) In operands
                If o.Count = 0 Then Return New List(Of Node)(seg)
                If o.Count = 1 AndAlso (o(0).Kind = K.Str OrElse (o(0).Kind = K.Raw AndAlso o(0).IsText)) Then text = True
            Next
            If Not text Then Return New List(Of Node)(seg)
            Dim parts As New List(Of String)
            For Each o As List(Of Node) In operands
                parts.Add(Txt(o))
            Next
            Return New List(Of Node) From {Raw("CONCAT(" & String.Join(", ", parts) & ")", seg(0).Space, True)}
        End Function

        ''' <summary>
        ''' UPDATE t SET ... FROM a JOIN b ... WHERE ... becomes UPDATE [t,] a JOIN b ... SET ... WHERE ...
        ''' </summary>
        Private Shared Function UpdateFrom(list As List(Of Node)) As List(Of Node)
            Dim setAt As Integer = list.FindIndex(Function(t) t.Kind = K.Word AndAlso t.Text.ToUpperInvariant() = "SET")
            If setAt < 2 Then Return list
            Dim fromAt As Integer = list.FindIndex(setAt, Function(t) t.Kind = K.Word AndAlso t.Text.ToUpperInvariant() = "FROM")
            If fromAt < 0 Then Return list
            Dim whereAt As Integer = list.FindIndex(fromAt, Function(t) t.Kind = K.Word AndAlso t.Text.ToUpperInvariant() = "WHERE")
            If whereAt < 0 Then whereAt = list.Count
            Dim target As List(Of Node) = list.GetRange(1, setAt - 1)
            Dim targetName As String = target(target.Count - 1).Text
            Dim fromPart As List(Of Node) = list.GetRange(fromAt + 1, whereAt - fromAt - 1)
            Dim named As Boolean = False
            For j As Integer = 0 To fromPart.Count - 1
                If IsName(fromPart(j)) AndAlso String.Equals(fromPart(j).Text, targetName, StringComparison.OrdinalIgnoreCase) AndAlso Not (j + 1 < fromPart.Count AndAlso IsOp(fromPart(j + 1), ".")) Then named = True
            Next
            Dim r As New List(Of Node) From {list(0)}
            If Not named Then
                r.AddRange(target)
                r.Add(New Node(K.Op, ",", False))
            End If
            r.AddRange(fromPart)
            r.Add(list(setAt))
            Dim first As Boolean = True
            For Each assign As List(Of Node) In SplitOn(list.GetRange(setAt + 1, fromAt - setAt - 1), ",")
                If Not first Then r.Add(New Node(K.Op, ",", False))
                first = False
                If assign.Count >= 2 AndAlso IsName(assign(0)) AndAlso IsOp(assign(1), "=") Then
                    r.Add(New Node(K.Quoted, targetName, True))
                    r.Add(New Node(K.Op, ".", False))
                    assign(0).Space = False
                End If
                r.AddRange(assign)
            Next
            r.AddRange(list.GetRange(whereAt, list.Count - whereAt))
            Return r
        End Function

        ''' <summary>
        ''' INSERT without a column list leaves out the IDENTITY column on SQL Server: the column list
        ''' without the AUTO_INCREMENT column is written in.
        ''' </summary>
        Private Function InsertColumns(list As List(Of Node)) As List(Of Node)
            Dim i As Integer = 1
            If WordOf(list, i) = "INTO" Then i += 1
            If Not IsName(KindNode(list, i)) Then Return list
            Dim db As String = Nothing
            Dim table As String = list(i).Text
            Dim e As Integer = i + 1
            If e + 1 < list.Count AndAlso IsOp(list(e), ".") AndAlso IsName(list(e + 1)) Then
                db = table
                table = list(e + 1).Text
                e += 2
            End If
            If e >= list.Count Then Return list
            If list(e).Kind = K.Group AndAlso WordOf(list(e).Kids, 0) <> "SELECT" Then Return list
            Dim cols As RowSet = Query(_conn, "SELECT COLUMN_NAME, EXTRA FROM information_schema.COLUMNS WHERE TABLE_SCHEMA = " & If(db Is Nothing, "DATABASE()", "'" & db.Replace("'", "''") & "'") & " AND TABLE_NAME = '" & table.Replace("'", "''") & "' ORDER BY ORDINAL_POSITION")
            If cols Is Nothing OrElse Not cols.Rows.Exists(Function(row) CStr(row(1)).ToLowerInvariant().Contains("auto_increment")) Then Return list
            Dim g As New Node(K.Group, "", True)
            g.Kids = New List(Of Node)
            For Each row As Object() In cols.Rows
                If CStr(row(1)).ToLowerInvariant().Contains("auto_increment") Then Continue For
                If g.Kids.Count > 0 Then g.Kids.Add(New Node(K.Op, ",", False))
                g.Kids.Add(New Node(K.Quoted, CStr(row(0)), g.Kids.Count > 0))
            Next
            list.Insert(e, g)
            Return list
        End Function

        Private Shared Function KindNode(list As List(Of Node), i As Integer) As Node
            If i < 0 OrElse i >= list.Count Then Return Nothing
            Return list(i)
        End Function

        Private Shared ReadOnly TypeNames As New HashSet(Of String) From {"int", "integer", "bigint", "smallint", "tinyint", "bit", "decimal", "numeric", "money", "smallmoney", "float", "real", "date", "time", "datetime", "datetime2", "smalldatetime", "char", "nchar", "varchar", "nvarchar", "text", "ntext", "image", "binary", "varbinary", "uniqueidentifier"}

        ''' <summary>
        ''' CREATE/ALTER TABLE: IDENTITY, storage clauses and SQL Server-only types; ALTER TABLE t ADD a, b
        ''' becomes ADD a, ADD b; ALTER COLUMN becomes MODIFY COLUMN.
        ''' </summary>
        Private Shared Function TableDdl(list As List(Of Node)) As List(Of Node)
            Dim r As List(Of Node) = DdlTypes(list)
            If WordOf(r, 0) = "ALTER" Then
                Dim addAt As Integer = r.FindIndex(Function(t) t.Kind = K.Word AndAlso t.Text.ToUpperInvariant() = "ADD")
                If addAt > 0 Then
                    Dim outList As New List(Of Node)(r.GetRange(0, addAt + 1))
                    Dim first As Boolean = True
                    For Each part As List(Of Node) In SplitOn(r.GetRange(addAt + 1, r.Count - addAt - 1), ",")
                        If Not first Then
                            outList.Add(New Node(K.Op, ",", False))
                            outList.Add(New Node(K.Word, "ADD", True))
                        End If
                        first = False
                        outList.AddRange(part)
                    Next
                    r = outList
                End If
                For j As Integer = 0 To r.Count - 2
                    If WordOf(r, j) = "ALTER" AndAlso WordOf(r, j + 1) = "COLUMN" Then r(j).Text = "MODIFY"
                Next
            End If
            Return r
        End Function

        Private Shared Function DdlTypes(list As List(Of Node)) As List(Of Node)
            Dim r As New List(Of Node)
            Dim i As Integer = 0
            Dim identityCols As New List(Of String)
            Dim keyed As New List(Of String)
            While i < list.Count
                Dim t As Node = list(i)
                Dim prev As Node = If(r.Count > 0, r(r.Count - 1), Nothing)
                Dim w As String = WordOf(list, i)
                ' [int] after a column name is a type, not a name
                If t.Kind = K.Quoted AndAlso IsName(prev) AndAlso TypeNames.Contains(t.Text.ToLowerInvariant()) Then
                    t = New Node(K.Word, t.Text, t.Space)
                    w = t.Text.ToUpperInvariant()
                End If
                If t.Kind = K.Group Then
                    t.Kids = DdlTypes(t.Kids)
                    If (WordOf(r, r.Count - 1) = "KEY" OrElse WordOf(r, r.Count - 1) = "UNIQUE") Then
                        For Each k As Node In t.Kids
                            If IsName(k) Then keyed.Add(k.Text.ToLowerInvariant())
                        Next
                    End If
                End If
                Select Case w
                    Case "IDENTITY"
                        identityCols.Add(ColumnOfDefinition(r))
                        r.Add(New Node(K.Word, "AUTO_INCREMENT", t.Space))
                        i += If(i + 1 < list.Count AndAlso list(i + 1).Kind = K.Group, 2, 1)
                        Continue While
                    Case "CLUSTERED", "NONCLUSTERED"
                        i += 1
                        Continue While
                    Case "ON", "TEXTIMAGE_ON"
                        If i + 1 < list.Count AndAlso IsName(list(i + 1)) AndAlso list(i + 1).Text.ToUpperInvariant() = "PRIMARY" Then
                            i += 2
                            Continue While
                        End If
                    Case "WITH"
                        If i + 1 < list.Count AndAlso list(i + 1).Kind = K.Group Then
                            i += 2
                            Continue While
                        End If
                    Case "PRIMARY", "UNIQUE"
                        If Not (i + 2 < list.Count AndAlso list(i + 2).Kind = K.Group) AndAlso Not (i + 1 < list.Count AndAlso list(i + 1).Kind = K.Group) Then keyed.Add(ColumnOfDefinition(r))
                    Case "DATETIME2", "SMALLDATETIME", "DATETIMEOFFSET"
                        If IsName(prev) Then
                            r.Add(New Node(K.Word, "DATETIME", t.Space))
                            i += If(i + 1 < list.Count AndAlso list(i + 1).Kind = K.Group, 2, 1)
                            Continue While
                        End If
                    Case "NTEXT", "TEXT", "MONEY", "SMALLMONEY", "UNIQUEIDENTIFIER", "IMAGE"
                        If IsName(prev) Then
                            Dim mapped As String = If(w = "MONEY", "DECIMAL(19, 4)", If(w = "SMALLMONEY", "DECIMAL(10, 4)", If(w = "UNIQUEIDENTIFIER", "CHAR(36)", If(w = "IMAGE", "LONGBLOB", "LONGTEXT"))))
                            r.Add(Raw(mapped, t.Space))
                            i += 1
                            Continue While
                        End If
                    Case "VARCHAR", "NVARCHAR", "VARBINARY"
                        If IsName(prev) AndAlso i + 1 < list.Count AndAlso list(i + 1).Kind = K.Group AndAlso WordOf(list(i + 1).Kids, 0) = "MAX" Then
                            r.Add(Raw(If(w = "VARBINARY", "LONGBLOB", "LONGTEXT"), t.Space))
                            i += 2
                            Continue While
                        End If
                End Select
                r.Add(t)
                i += 1
            End While
            ' MariaDB wants an AUTO_INCREMENT column to be a key
            For Each c As String In identityCols
                If c <> "" AndAlso Not keyed.Contains(c) Then
                    r.Add(New Node(K.Op, ",", False))
                    r.Add(Raw("KEY (`" & c & "`)", True))
                End If
            Next
            Return r
        End Function

        ''' <summary>
        ''' The name that begins the column definition being read (after the last comma).
        ''' </summary>
        Private Shared Function ColumnOfDefinition(r As List(Of Node)) As String
            Dim j As Integer = r.Count - 1
            While j >= 0 AndAlso Not IsOp(r(j), ",")
                j -= 1
            End While
            If j + 1 < r.Count AndAlso IsName(r(j + 1)) Then Return r(j + 1).Text.ToLowerInvariant()
            Return ""
        End Function

#End Region

    End Class

End Namespace
