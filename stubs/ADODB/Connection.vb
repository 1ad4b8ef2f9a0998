' Stand-in for ADODB.Connection of the COM ADO library: opens MariaDB (the SQL Server stand-in) through MySqlConnector.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports MySqlConnector

Namespace Global.ADODB

    ''' <summary>
    ''' Open takes an ODBC DSN name (read from the keys the program writes under
    ''' HKCU\Software\ODBC\odbc.ini\&lt;DSN&gt;) or a "Provider=SQLOLEDB;Server=...;Initial Catalog=..."
    ''' string. The local SQL Server names go to the local MariaDB (port from LODGE_DB_PORT).
    ''' </summary>
    <ProgId("ADODB.Connection")>
    Public Class Connection

        ''' <summary>
        ''' The connection opened last, used by a Recordset opened without one.
        ''' </summary>
        Friend Shared LastOpened As Connection

        Friend Db As MySqlConnection
        ''' <summary>Where and as whom Db was opened (the client tools of BACKUP/RESTORE use it).</summary>
        Friend Settings As MySqlConnectionStringBuilder

        Public Property ConnectionString As String = ""
        Public Property CommandTimeout As Integer = 30
        Public Property ConnectionTimeout As Integer = 15
        Public Property CursorLocation As CursorLocationEnum = CursorLocationEnum.adUseServer
        Public Property Provider As String = "MSDASQL"

        Public ReadOnly Property State As Integer
            Get
                Return If(Db IsNot Nothing AndAlso Db.State = ConnectionState.Open, ObjectStateEnum.adStateOpen, ObjectStateEnum.adStateClosed)
            End Get
        End Property

        Public Sub Open(Optional ConnectionString As String = "", Optional UserID As String = "", Optional Password As String = "", Optional Options As Integer = -1)
            If State = ObjectStateEnum.adStateOpen Then Throw New COMException("Operation is not allowed when the object is open.", -2146824583)
            If ConnectionString <> "" Then Me.ConnectionString = ConnectionString
            Dim cs As String = Me.ConnectionString
            Dim server As String = "", database As String = "", user As String = "", pwd As String = "", dsn As String = ""
            Dim viaOdbc As Boolean
            If cs.Contains("=") Then
                For Each part As String In cs.Split(";"c)
                    Dim eq As Integer = part.IndexOf("="c)
                    If eq < 0 Then Continue For
                    Dim key As String = part.Substring(0, eq).Trim().ToLowerInvariant()
                    Dim value As String = part.Substring(eq + 1).Trim()
                    Select Case key
                        Case "server", "data source", "address", "addr", "network address"
                            server = value
                        Case "initial catalog", "database"
                            database = value
                        Case "user id", "uid", "user"
                            user = value
                        Case "password", "pwd"
                            pwd = value
                        Case "dsn"
                            dsn = value
                        Case "provider"
                            Provider = value
                    End Select
                Next
            Else
                dsn = cs
            End If
            If dsn <> "" Then
                viaOdbc = True
                Dim key As RegistryKey = OpenKey(Registry.CurrentUser, "Software\ODBC\odbc.ini\" & dsn)
                If key Is Nothing Then Throw New COMException("[Microsoft][ODBC Driver Manager] Data source name not found and no default driver specified", -2147467259)
                If server = "" Then server = KeyValue(key, "Server")
                If database = "" Then database = KeyValue(key, "Database")
                If user = "" Then user = KeyValue(key, "UserName")
                If pwd = "" Then pwd = KeyValue(key, "Password")
                key.Close()
            End If
            If UserID <> "" Then user = UserID
            If Password <> "" Then pwd = Password

            Dim b As New MySqlConnectionStringBuilder
            Dim host As String = server.Split("\"c)(0).Split(","c)(0).Trim()
            If IsLocalServer(host) Then
                b.Server = "127.0.0.1"
                Dim port As String = Environment.GetEnvironmentVariable("LODGE_DB_PORT")
                b.Port = If(String.IsNullOrEmpty(port), 3306UI, CUInt(port))
            Else
                b.Server = host
            End If
            b.UserID = user
            b.Password = pwd
            b.Database = database
            b.ConnectionTimeout = CUInt(Math.Max(1, ConnectionTimeout))
            b.DefaultCommandTimeout = CUInt(Math.Max(0, CommandTimeout))
            b.AllowUserVariables = True
            b.ConvertZeroDateTime = True
            b.GuidFormat = MySqlGuidFormat.None
            b.TreatTinyAsBoolean = True
            b.SslMode = MySqlSslMode.None
            b.CharacterSet = "utf8mb4"
            b.AllowLoadLocalInfile = False
            Dim conn As New MySqlConnection(b.ConnectionString)
            Try
                conn.Open()
            Catch ex As MySqlException
                conn.Dispose()
                Dim prefix As String = If(viaOdbc, "[Microsoft][ODBC SQL Server Driver]", "")
                Select Case ex.ErrorCode
                    Case MySqlErrorCode.AccessDenied, MySqlErrorCode.DatabaseAccessDenied
                        Throw New COMException(prefix & "[SQL Server]Login failed for user '" & user & "'.", -2147217843)
                    Case MySqlErrorCode.UnknownDatabase
                        Throw New COMException(prefix & "[SQL Server]Cannot open database """ & database & """ requested by the login. The login failed.", -2147467259)
                    Case MySqlErrorCode.UnableToConnectToHost
                        Throw New COMException(If(viaOdbc, prefix & "[DBNETLIB]", "[DBNETLIB][ConnectionOpen (Connect()).]") & "SQL Server does not exist or access denied.", -2147467259)
                    Case Else
                        Throw New COMException(prefix & "[SQL Server]" & ex.Message, -2147467259)
                End Select
            End Try
            Db = conn
            Settings = b
            LastOpened = Me
        End Sub

        ''' <summary>
        ''' SQL Server names that stand for this machine: (local), ".", localhost, 127.0.0.1, the
        ''' machine's name or one of its addresses.
        ''' </summary>
        Friend Shared Function IsLocalServer(host As String) As Boolean
            Dim h As String = host.Trim().ToLowerInvariant()
            If h = "" OrElse h = "." OrElse h = "(local)" OrElse h = "localhost" OrElse h = "127.0.0.1" OrElse h = "::1" Then Return True
            If h = Environment.MachineName.ToLowerInvariant() Then Return True
            Try
                Dim name As String = Net.Dns.GetHostName()
                If h = name.ToLowerInvariant() Then Return True
                For Each a As Net.IPAddress In Net.Dns.GetHostAddresses(name)
                    If h = a.ToString().ToLowerInvariant() Then Return True
                Next
            Catch ex As Exception
            End Try
            Return False
        End Function

        ''' <summary>
        ''' Registry key names are case-insensitive on Windows; the emulated registry is searched
        ''' name by name.
        ''' </summary>
        Private Shared Function OpenKey(root As RegistryKey, path As String) As RegistryKey
            Dim key As RegistryKey = root
            For Each part As String In path.Split(New Char() {"\"c}, StringSplitOptions.RemoveEmptyEntries)
                Dim found As String = Nothing
                For Each name As String In key.GetSubKeyNames()
                    If String.Equals(name, part, StringComparison.OrdinalIgnoreCase) Then
                        found = name
                        Exit For
                    End If
                Next
                If found Is Nothing Then Return Nothing
                Dim child As RegistryKey = key.OpenSubKey(found)
                If key IsNot root Then key.Close()
                key = child
                If key Is Nothing Then Return Nothing
            Next
            Return key
        End Function

        Private Shared Function KeyValue(key As RegistryKey, name As String) As String
            For Each n As String In key.GetValueNames()
                If String.Equals(n, name, StringComparison.OrdinalIgnoreCase) Then Return Convert.ToString(key.GetValue(n))
            Next
            Return ""
        End Function

        ''' <summary>
        ''' Runs T-SQL (read by TSql) and gives the first result as a static Recordset.
        ''' </summary>
        Public Function Execute(CommandText As String, Optional ByRef RecordsAffected As Object = Nothing, Optional Options As Integer = -1) As Recordset
            If State <> ObjectStateEnum.adStateOpen Then Throw Recordset.Closed("Operation is not allowed when the object is closed.")
            Dim affected As Integer
            Dim rows As RowSet = TSql.Run(Me, CommandText, Nothing, affected)
            RecordsAffected = affected
            Return Recordset.FromRows(rows, Me, CommandText)
        End Function

        ''' <summary>
        ''' BeginTrans, CommitTrans and RollbackTrans run as statements on the open connection, so the
        ''' commands that Execute and Recordset send in between belong to the transaction.
        ''' </summary>
        Public Function BeginTrans() As Integer
            TSql.Query(Me, "START TRANSACTION")
            Return 1
        End Function

        Public Sub CommitTrans()
            TSql.Query(Me, "COMMIT")
        End Sub

        Public Sub RollbackTrans()
            TSql.Query(Me, "ROLLBACK")
        End Sub

        Public Sub Close()
            If State <> ObjectStateEnum.adStateOpen Then Throw Recordset.Closed("Operation is not allowed when the object is closed.")
            Db.Close()
            Db.Dispose()
            Db = Nothing
        End Sub

    End Class

End Namespace
