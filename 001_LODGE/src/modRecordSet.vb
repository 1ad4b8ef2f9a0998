''' <summary>
''' Opens and holds the program's ADO connections and hands out client-side recordsets over them.
''' The open functions read server, user and password from the current user's ODBC registry keys
''' once, cache them in the public connection-string fields, derive a server folder path from the
''' server name, and then open cnnDB, cnnDBPricing, cnnDBreport or Cnn. The getRS family runs
''' queries on whichever of those is already open, so the matching open call must come first.
''' openConnectionInstance and openConnectionInstance_Pricing return separate connections for the
''' caller to hold, and Win7Ver reports whether the Windows major version is 6 or higher.
''' </summary>
Module modRecordSet

#Region "DataBase Connection"

    ''' <summary>
    ''' Main connection, replaced by openConnection and closed by closeConnection; getRS queries it.
    ''' </summary>
    Public cnnDB As ADODB.Connection
    ''' <summary>
    ''' Set by openConnection_Pricing and queried by getRS_Pricing.
    ''' </summary>
    Public cnnDBPricing As ADODB.Connection
    ''' <summary>
    ''' Opened or reused by openConnectionReport and queried by getRSreport.
    ''' </summary>
    Public cnnDBreport As ADODB.Connection
    Public cnnDB1 As ADODB.Connection
    Public cnnIns As ADODB.Connection
    Public gDisp As Boolean
    Public picP As Boolean
    Public gDisplay As Boolean
    Public gDQuote As Short
    Public gMain As Short
    Public gInt As Short
    Public StrLocRep As String
    Public RptHead As String
    Public gPersonID As Short
    'Server Path Variables
    Public StrPubSqlDataPath As String = "C:\4LodgeServer\SQLData"
    ''' <summary>
    ''' Filled by openConnection and openConnectionLocal from getServerPathFromRegistry; IsServer
    ''' tests it.
    ''' </summary>
    Public serverPath As String
    Public serverPathPricing As String
    Public dltDayEndID As Short
    Public intCur As Short
    ''' <summary>
    ''' Folder prefix for the shape connection; file names are appended directly, so it must end
    ''' with a backslash.
    ''' </summary>
    Public iserverPath As String
    'Declaration of Connection String Variables
    Public StrConnectionProvider As String
    Public PubSQLServerName As String
    Public PubSQLServerUserName As String
    Public PubSQLServerPassword As String

    ''' <summary>
    ''' Same cache for the pricing DSN, filled by InitilizeConnectionString_Pricing.
    ''' </summary>
    Public StrConnectionProvider_Pricing As String
    Public PubSQLServerName_Pricing As String
    Public PubSQLServerUserName_Pricing As String
    Public PubSQLServerPassword_Pricing As String

    ''' <summary>
    ''' An upper bound of 100 gives each of these arrays 101 slots, indexes 0 through 100.
    ''' </summary>
    Public intArrayProd(100) As String
    Public intArrayCode(100) As Short
    Public intArrayQty(100) As Short

#End Region

    ''' <summary>
    ''' Layout filled by GetVersionEx in Win7Ver; dwOSVersionInfoSize must hold the structure size
    ''' before the call.
    ''' </summary>
    Public Structure OSVERSIONINFO
        Public dwOSVersionInfoSize As Integer
        Public dwMajorVersion As Integer
        Public dwMinorVersion As Integer
        Public dwBuildNumber As Integer
        Public dwPlatformId As Integer
        ''' <summary>
        ''' Fixed 128-character buffer marshaled inline so the structure size matches what the API
        ''' expects.
        ''' </summary>
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValTStr, SizeConst:=128), VBFixedString(128)> Public szCSDVersion As String
    End Structure

    ''' <summary>
    ''' getServerPathFromRegistry yields the c: form only when the SQL server is this machine, and
    ''' ToLower makes the match case-insensitive; otherwise no Return runs and the default False
    ''' comes back.
    ''' </summary>
    Friend Function IsServer() As Boolean
        If serverPath.ToLower.Contains("c:\4lodgeserver\") Then
            Return True
        End If
    End Function

    Public Sub setServerPath()

    End Sub

    ''' <summary>
    ''' Runs sql on Cnn with a client-side static cursor, so ADO pulls the whole result to the
    ''' client and later changes by others are not seen; optimistic locking lets edits be saved with
    ''' Update.
    ''' </summary>
    Public Function getRSL(ByRef sql As Object) As ADODB.Recordset
        getRSL = New ADODB.Recordset
        getRSL.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        getRSL.Open(sql, Cnn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
    End Function

    ''' <summary>
    ''' Same cursor settings on cnnDB, so openConnection must have succeeded first.
    ''' </summary>
    Public Function getRS(ByRef sql As Object) As ADODB.Recordset
        getRS = New ADODB.Recordset
        getRS.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        getRS.Open(sql, cnnDB, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
    End Function

    ''' <summary>
    ''' Call openConnectionReport first and check its result, because on failure it only logs and
    ''' cnnDBreport may not be open.
    ''' </summary>
    Public Function getRSreport(ByRef sql As Object) As ADODB.Recordset
        getRSreport = New ADODB.Recordset
        getRSreport.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        getRSreport.Open(sql, cnnDBreport, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
    End Function

    ''' <summary>
    ''' Opens cnnDBreport on the logged-on user's report database Lodgereport(UserID), on the server and
    ''' login of the main database. An open connection is kept; a closed one is opened again.
    ''' </summary>
    Public Function openConnectionReport() As Boolean
        Dim lDatabase As String
        ' For example, UserID 7 gives the catalog Lodgereport7.
        lDatabase = "Lodgereport" & UserID
        Try
            If Not cnnDBreport Is Nothing Then
                If cnnDBreport.State = ADODB.ObjectStateEnum.adStateOpen Then Return True
            End If
            cnnDBreport = New ADODB.Connection
            ' The prefix is read from the registry only the first time; later calls reuse the
            ' cached string.
            If StrConnectionProvider = "" Then
                InitilizeConnectionString()
            End If

            cnnDBreport.CommandTimeout = 300
            cnnDBreport.ConnectionTimeout = 300
            cnnDBreport.CursorLocation = ADODB.CursorLocationEnum.adUseClient

            ' This is an OLE DB string rather than a DSN name, so only the catalog differs from
            ' the main server and login.
            cnnDBreport.ConnectionString = StrConnectionProvider & "Initial Catalog=" & lDatabase & ";"
            cnnDBreport.Open()
            Return True
        Catch ex As Exception
            Call WriteLog("An error occured_openConnectionReport" & Environment.NewLine & ex.Message)
            Return False
        End Try
    End Function

    Public Function getRS_Pricing(sql As Object) As ADODB.Recordset
        getRS_Pricing = New ADODB.Recordset
        getRS_Pricing.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        getRS_Pricing.Open(sql, cnnDBPricing, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
    End Function

    ''' <summary>
    ''' Lets callers query a connection they hold, such as one from openConnectionInstance.
    ''' </summary>
    Public Function getRSLocal(ByRef sql As Object, ByRef localConn As ADODB.Connection) As ADODB.Recordset
        getRSLocal = New ADODB.Recordset
        getRSLocal.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        getRSLocal.Open(sql, localConn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
    End Function

    ''' <summary>
    ''' Same as getRSL: queries Cnn, which openConnectionLocal opens.
    ''' </summary>
    Public Function getRSLocal(ByRef sql As Object) As ADODB.Recordset
        getRSLocal = New ADODB.Recordset
        getRSLocal.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        getRSLocal.Open(sql, Cnn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
    End Function

    Public Function openConnectionLocal() As Boolean
        Dim lDatabase As String
        lDatabase = "4lodge"
        Try


            Cnn = New ADODB.Connection
            If StrConnectionProvider = "" Then
                InitilizeConnectionString()
            End If

            ' Must follow InitilizeConnectionString, because the path is derived from
            ' PubSQLServerName which that call fills.
            serverPath = getServerPathFromRegistry()


            ' ADO timeouts are in seconds, so commands and the connect attempt may each wait five
            ' minutes.
            Cnn.CommandTimeout = 300
            Cnn.ConnectionTimeout = 300


            Cnn.CursorLocation = ADODB.CursorLocationEnum.adUseClient

            ' A bare name with no "=" makes ADO treat it as an ODBC data source name, so the DSN
            ' whose registry key was read supplies the server, with the stored login.
            Cnn.Open(lDatabase, PubSQLServerUserName, PubSQLServerPassword)
            Return True
        Catch ex As Exception
            ' A missing DSN shows nothing and the function returns False, as does any unmatched
            ' error; the four matched errors show a message and End stops the whole application,
            ' so the caller never gets a result.
            If ex.Message.Contains("[Microsoft][ODBC Driver Manager] Data source name not found and no default driver specified") Then
            ElseIf ex.Message.Contains("[Microsoft][ODBC SQL Server Driver][DBNETLIB]SQL Server does not exist or access denied.") Then
                MsgBox("SQL Server does not exist or access denied.")
                End
            ElseIf ex.Message.Contains("[Microsoft][ODBC SQL Server Driver][DBMSLPCN]SQL Server does not exist or access denied.") Then
                MsgBox("SQL Server does not exist or Service is Stopped")
                End
            ElseIf ex.Message.Contains("[Microsoft][ODBC SQL Server Driver][SQL Server]Cannot open database") Then
                MsgBox("4LODGE database does not exis")
                End
            ElseIf ex.Message.Contains("[Microsoft][ODBC SQL Server Driver][SQL Server]Login failed for user 'sa'") Then
                MsgBox("Password for SA login is incorrect")
                End
            End If
        End Try
    End Function

    Public Function openConnection() As Boolean
        Dim lDatabase As String
        lDatabase = "4Lodge"
        Try
            ' Same steps as openConnectionLocal but into cnnDB and without setting a client cursor
            ' on the connection.
            cnnDB = New ADODB.Connection
            If StrConnectionProvider = "" Then
                InitilizeConnectionString()
            End If

            serverPath = getServerPathFromRegistry()


            cnnDB.CommandTimeout = 300
            cnnDB.ConnectionTimeout = 300

            cnnDB.Open(lDatabase, PubSQLServerUserName, PubSQLServerPassword)
            Return True
        Catch ex As Exception
            If ex.Message.Contains("[Microsoft][ODBC Driver Manager] Data source name not found and no default driver specified") Then
            ElseIf ex.Message.Contains("[Microsoft][ODBC SQL Server Driver][DBNETLIB]SQL Server does not exist or access denied.") Then
                MsgBox("SQL Server does not exist or access denied.")
                End
            ElseIf ex.Message.Contains("[Microsoft][ODBC SQL Server Driver][DBMSLPCN]SQL Server does not exist or access denied.") Then
                MsgBox("SQL Server does not exist or Service is Stopped")
                End
            ElseIf ex.Message.Contains("[Microsoft][ODBC SQL Server Driver][SQL Server]Cannot open database") Then
                MsgBox("Database 4LODGE does not exists")
                End
            ElseIf ex.Message.Contains("[Microsoft][ODBC SQL Server Driver][SQL Server]Login failed for user 'sa'") Then
                MsgBox("Password for SA login is incorrect")
                End
            End If
        End Try
    End Function

    Public Function openConnection_Pricing() As Boolean
        Dim lDatabase As String
        lDatabase = "4pos"
        Try
            cnnDBPricing = New ADODB.Connection
            If StrConnectionProvider_Pricing = "" Then
                InitilizeConnectionString_Pricing()
            End If

            serverPathPricing = getServerPathFromRegistry_Pricing()


            cnnDBPricing.CommandTimeout = 300
            cnnDBPricing.ConnectionTimeout = 300

            ' Any failure here returns False quietly; unlike openConnection it never shows a
            ' message or ends the program.
            cnnDBPricing.Open(lDatabase, PubSQLServerUserName_Pricing, PubSQLServerPassword_Pricing)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Win7Ver() As Boolean

        Dim OSInfo As OSVERSIONINFO
        Dim Version As String
        Dim r As Integer


        ' Set the structure size. 

        OSInfo.dwOSVersionInfoSize = Len(OSInfo)


        ' Get the operating system version information and store it in a variable 

        r = GetVersionEx(OSInfo)


        ' Zero means the call failed, and the function reports False.
        If r = 0 Then

            Win7Ver = False


        Else

            ' Return the appropriate user readable string 

            Select Case OSInfo.dwPlatformId

                Case 0

                    Version = "Windows 32s "


                Case 1

                    Version = "Windows 95/98"


                Case 2

                    Version = "Windows NT "

            End Select

            ' Example: major version 6 or 10 returns True; 5 falls through and returns the default
            ' False.
            If OSInfo.dwMajorVersion >= 6 Then
                Return True
            End If
        End If

    End Function

    ''' <summary>
    ''' Returns an open connection for the caller to close, or Nothing on any failure, since
    ''' cnnDBIns is set only after Open succeeds. It does not read the registry, so
    ''' StrConnectionProvider must already be filled by an earlier open call.
    ''' </summary>
    Public Function openConnectionInstance(Optional ByRef lDatabase As String = "") As ADODB.Connection
        openConnectionInstance = New ADODB.Connection
        Dim cnnDBIns As ADODB.Connection = Nothing
        Try


            ' lDatabase is ByRef: a blank or all-space name becomes "Pricing" here and in the
            ' caller's variable too.
            If lDatabase.Trim = "" Then lDatabase = "Pricing"

            openConnectionInstance.ConnectionString = StrConnectionProvider & "Initial Catalog=" & lDatabase & ";"

            ' 900 seconds, three times the shared connections' timeout.
            openConnectionInstance.CommandTimeout = 900
            openConnectionInstance.ConnectionTimeout = 900

            openConnectionInstance.Open()
            cnnDBIns = openConnectionInstance
        Catch ex As Exception
        End Try
        Return cnnDBIns
    End Function

    ''' <summary>
    ''' Same steps with the pricing prefix, which InitilizeConnectionString_Pricing must already
    ''' have filled; the default catalog is also "Pricing".
    ''' </summary>
    Public Function openConnectionInstance_Pricing(Optional ByRef lDatabase As String = "") As ADODB.Connection
        openConnectionInstance_Pricing = New ADODB.Connection
        Dim cnnDBIns As ADODB.Connection = Nothing
        Try

            If lDatabase.Trim = "" Then lDatabase = "Pricing"

            openConnectionInstance_Pricing.ConnectionString = StrConnectionProvider_Pricing & "Initial Catalog=" & lDatabase & ";"

            openConnectionInstance_Pricing.CommandTimeout = 900
            openConnectionInstance_Pricing.ConnectionTimeout = 900

            openConnectionInstance_Pricing.Open()
            cnnDBIns = openConnectionInstance_Pricing
        Catch ex As Exception
        End Try
        Return cnnDBIns
    End Function

    Public Function openConnectionShapeInstance() As ADODB.Connection
        ' Any error jumps to the label and exits, returning the Nothing set below.
        On Error GoTo openConnectionInstanceErr
        ' Open the initial connection.
        Dim cnnDBIns As ADODB.Connection = New ADODB.Connection
        openConnectionShapeInstance = Nothing
        Dim lDB As String
        If iserverPath = "" Then setServerPath()
        ' With no folder known the function returns Nothing without trying to connect.
        If iserverPath = "" Then Exit Function
        lDB = iserverPath & "Pricing.mdb"
        'Make a new Command object based on a connection 
        With cnnDBIns
            ' MSDataShape over Jet lets SHAPE commands build hierarchical recordsets; the database
            ' file and its workgroup file both come from iserverPath.
            .Provider = "MSDataShape"
            .Open("Data Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & lDB & ";User Id=<user>;Password=<password>;Jet OLEDB:System Database=" & iserverPath & "Secured.mdw")
        End With
        Return cnnDBIns

openConnectionInstanceErr:
        Exit Function
    End Function

    Public Sub closeConnection()
        ' Resume Next lets this run when cnnDB is Nothing or already closed; the field is cleared
        ' either way.
        On Error Resume Next
        cnnDB.Close()
        cnnDB = Nothing
    End Sub

    Private Sub InitilizeConnectionString()


        Try
            ' GetValue yields the "" default for a missing value and Nothing when the key itself
            ' is missing; both concatenate as empty below.
            PubSQLServerName = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ODBC\odbc.ini\4Lodge\", "Server", "")
            PubSQLServerUserName = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ODBC\odbc.ini\4Lodge\", "UserName", "")
            PubSQLServerPassword = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ODBC\odbc.ini\4Lodge\", "Password", "")
            StrConnectionProvider = "Provider=SQLOLEDB;" & "Server=" & PubSQLServerName & _
            ";User ID=" & PubSQLServerUserName & _
            ";Password=" & PubSQLServerPassword & ";"
        Catch ex As Exception
            ' After a failure the message shows and StrConnectionProvider stays empty, so the next
            ' open call reads the registry again.
            MsgBox("Error while reading DSN ! " + ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Maps PubSQLServerName to a server folder: a local server gives c:\4LodgeServer\, a remote
    ''' server SRV\INST gives \\SRV\c\4LodgeServer\, and an empty name gives "".
    ''' </summary>
    Public Function getServerPathFromRegistry() As String
        Dim tmpServerLocation As String = ""
        Dim path As String
        Dim slashTest() As String
        Dim hostName As String
        Dim HOMENAME As String
        path = ""
        Try

            tmpServerLocation = PubSQLServerName
            If Convert.ToString(tmpServerLocation) <> "" Then
                ' Only the text before the first backslash is the host; a name with no backslash
                ' is used whole.
                slashTest = Split(tmpServerLocation, "\", , vbBinaryCompare)
                hostName = System.Net.Dns.GetHostName()
                ' Only the first address of this host is compared, so a server given as that
                ' address counts as local.
                HOMENAME = System.Net.Dns.GetHostByName(hostName).AddressList(0).ToString
                ' "." and "(local)" must match exactly, while the host name is compared without
                ' regard to case.
                If slashTest(0) = "." Or slashTest(0) = "(local)" Or slashTest(0).ToString.ToUpper = hostName.ToUpper Or slashTest(0) = HOMENAME Then
                    path = "c:\4LodgeServer\"
                Else
                    path = "\\" & slashTest(0) & "\c\4LodgeServer\"
                End If

            End If

        Catch ex As Exception
            MsgBox("Unable to read the database path from ODBC " & vbCrLf & ex.Message)
            ' Any failure, a DNS lookup included, ends the process with exit code 0.
            Environment.Exit(0)
        End Try
        getServerPathFromRegistry = path
    End Function

    Private Sub InitilizeConnectionString_Pricing()

        Try
            ' Same reading as InitilizeConnectionString, but from the pricing DSN's registry key.
            PubSQLServerName_Pricing = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ODBC\odbc.ini\4pos\", "Server", "")
            PubSQLServerUserName_Pricing = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ODBC\odbc.ini\4pos\", "UserName", "")
            PubSQLServerPassword_Pricing = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ODBC\odbc.ini\4pos\", "Password", "")
            StrConnectionProvider_Pricing = "Provider=SQLOLEDB;" & "Server=" & PubSQLServerName_Pricing & _
            ";User ID=" & PubSQLServerUserName_Pricing & _
            ";Password=" & PubSQLServerPassword_Pricing & ";"
        Catch ex As Exception
            MsgBox("Error while reading DSN ! " + ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Same mapping as getServerPathFromRegistry, but from the pricing server name and to
    ''' 4PosServer folders.
    ''' </summary>
    Public Function getServerPathFromRegistry_Pricing() As String
        Dim tmpServerLocation As String = ""
        Dim path As String
        Dim slashTest() As String
        Dim hostName As String
        Dim HOMENAME As String
        path = ""
        Try

            tmpServerLocation = PubSQLServerName_Pricing
            If Convert.ToString(tmpServerLocation) <> "" Then
                slashTest = Split(tmpServerLocation, "\", , vbBinaryCompare)
                hostName = System.Net.Dns.GetHostName()
                HOMENAME = System.Net.Dns.GetHostByName(hostName).AddressList(0).ToString
                If slashTest(0) = "." Or slashTest(0) = "(local)" Or slashTest(0).ToString.ToUpper = hostName.ToUpper Or slashTest(0) = HOMENAME Then
                    path = "c:\4PosServer\"
                Else
                    path = "\\" & slashTest(0) & "\c\4PosServer\"
                End If

            End If

        Catch ex As Exception
            MsgBox("Unable to read the database path from ODBC " & vbCrLf & ex.Message)
            Environment.Exit(0)
        End Try
        getServerPathFromRegistry_Pricing = path
    End Function

End Module
