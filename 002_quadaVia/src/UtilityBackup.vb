' Reads SQL Server connection details from the per-user ODBC DSN and derives the server data
' folder from them. It repairs a database that is not online by restoring it from its .bak file,
' picks a writable backup folder and hands it to DoBackUp. It also copies a finished backup file
' to a local support folder and to a terminal's share. InitilizeConnectionString fills the module
' fields that getServerPathFromRegistry (through setServerPath) and GetDataTable read, so it has
' to run first. Errors are mostly reported by message box or log line rather than thrown to
' callers.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO
Partial Module UtilityBackup
    ''' <summary>
    ''' Set by setServerPath to "" or a folder ending in "\". TakeBackupAndCompress falls back to it
    ''' and IsServer tests it, so both see Nothing until setServerPath has run.
    ''' </summary>
    Public serverPath As String
    Private BackupTotalFiles As List(Of String)
    Private BackUpAddedFiles As Integer = 0
    Private BackupFileName As String = ""
    Private BackupFileSize As Long = 0
    Private RemovableDirInfo As System.IO.DriveInfo 
    ''' <summary>
    ''' TakeBackupAndCompress resets this to C:\ELVERIO on each call, and it ends in "\" once a
    ''' folder has been accepted.
    ''' </summary>
    Public BackUpPath As String = ""

    Public IsExistingBackupFound As Boolean = False
    Public strExistingBackupName As String = ""
    Public StrBackupSetArray() As String = Nothing

    ''' <summary>
    ''' Holds the server and credentials but no catalog. GetDataTable appends "Initial
    ''' Catalog=Pricing;" to it, so the trailing ";" must stay.
    ''' </summary>
    Public StrConnectionProvider As String
    Public ConnectionStringProvider As String
    Public PubSQLServerName As String
    Public PubSQLServerUserName As String
    Public PubSQLServerPassword As String

    Public Delegate Sub ShowProgress()

    ''' <summary>
    ''' Must run after InitilizeConnectionString, because the path is derived from PubSQLServerName.
    ''' </summary>
    Sub setServerPath()
        serverPath = getServerPathFromRegistry()
    End Sub
    ''' <summary>
    ''' If the whole DSN key is absent, GetValue yields Nothing, which the concatenations treat as
    ''' empty. A failure part way shows a message and leaves the fields already read in place.
    ''' </summary>
    Public Sub InitilizeConnectionString()
        Try
            ' These read the per-user ODBC DSN ELVERIO; a missing value gives the default "".
            PubSQLServerName = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ODBC\odbc.ini\ELVERIO\", "Server", "")
            PubSQLServerUserName = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ODBC\odbc.ini\ELVERIO\", "UserName", "")
            PubSQLServerPassword = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\ODBC\odbc.ini\ELVERIO\", "Password", "")
            StrConnectionProvider = "Provider=SQLOLEDB;Server=" & PubSQLServerName & ";User ID=" & PubSQLServerUserName & ";Password=" & PubSQLServerPassword & ";"
            ConnectionStringProvider = "Data Provider=sqloledb;Data Source=" & PubSQLServerName & ";Database=ELVERIO;User Id=" & PubSQLServerUserName & ";Password=" & PubSQLServerPassword & ";"
        Catch ex As Exception
            MsgBox("Error while reading DSN ! " & ex.Message)

        End Try

    End Sub
    ''' <summary>
    ''' Returns the ELVERIOServer folder of the SQL host, ending in "\", or "" when the DSN has no
    ''' server.
    ''' </summary>
    Public Function getServerPathFromRegistry() As String

        ' Stays "" when the server name is empty, so that is what callers receive.
        Dim valueString As String = ""
        Dim terminalString As String = ""
        Dim SQLServerParts() As String
        Dim hostName As String
        Dim ip As String

        Try
            valueString = PubSQLServerName

            ' Convert.ToString turns a Nothing server name into "", so an absent DSN key also
            ' gives no path.
            If (Convert.ToString(valueString) <> "") Then
                ' Only the host part before "\" counts. For example, "HOST\SQLEXPRESS2012" gives
                ' "\\HOST\c\ELVERIOServer\" unless HOST is this machine.
                SQLServerParts = Split(valueString, "\")
                ' The machine name and its first address let the host part match by name in any
                ' case, by exact IP, or as "." or "(local)". Only AddressList(0) is compared.
                hostName = System.Net.Dns.GetHostName()
                ip = System.Net.Dns.GetHostByName(hostName).AddressList(0).ToString()
                If (SQLServerParts(0) = "." Or SQLServerParts(0).ToLower = "(local)" Or SQLServerParts(0).ToUpper = hostName.ToUpper Or SQLServerParts(0) = ip) Then
                    terminalString = "c:\ELVERIOServer\"
                Else
                    terminalString = "\\" & SQLServerParts(0) & "\c\ELVERIOServer\"
                End If

            End If

        Catch ex As Exception
            ' Any DNS or split failure ends the whole process after the message, so an empty
            ' result never comes from an error.
            MsgBox("Unable to read the database path from ODBC " & vbCrLf & ex.Message)
            Environment.Exit(0)
        End Try
        Return terminalString
    End Function

    ''' <summary>
    ''' This runs only where the local data folder exists. A ELVERIO database that is not ONLINE is
    ''' dropped and restored from its .bak file.
    ''' </summary>
    Private Sub RepairSuspectDB_AndRestore()
        If Not Directory.Exists("C:\ELVERIOServer\SQLData") Then
            Exit Sub
        End If

        Dim mcommand As SqlCommand = New SqlCommand()
        Dim mDa As SqlDataAdapter = New SqlDataAdapter()
        Dim mDt As DataTable = New DataTable()
        ' Connects to master on the instance named by the LocalSqlServer app setting with Windows
        ' authentication, since the target database is about to be dropped.
        Dim mSqlConnStr As String = "Data Source =" & System.Configuration.ConfigurationManager.AppSettings("LocalSqlServer") & "; Integrated Security = True;Initial Catalog =Master"
        Dim strSql As String = ""
        Dim dataPath As String
        Dim backupName As String
        Dim i As Integer = 0
        Dim DBF As String

        ' From here a failing statement falls through to the next one. A failed Open leaves State
        ' not Open so nothing runs, and a failed DROP still goes on to the restore attempt.
        On Error Resume Next

        Dim mSqlConn As SqlConnection = New SqlConnection(mSqlConnStr)
        mSqlConn.Open()
        If Not mSqlConn Is Nothing Then
            If mSqlConn.State = ConnectionState.Open Then
                ' Database names are unique in sys.databases, so this returns at most one row.
                strSql = "SELECT name,state_desc FROM master.sys.databases WHERE name in('ELVERIO') and state_desc <> 'ONLINE' "
                mDa = New SqlDataAdapter(strSql, mSqlConn)
                mDa.Fill(mDt)
                mDa.Dispose()
                If mDt.Rows.Count <> 0 Then
                    For i = 0 To mDt.Rows.Count - 1
                        DBF = CStr(mDt.Rows(i)("name"))
                        backupName = DBF
                        dataPath = "C:\ELVERIOServer\SQLData"
                        ' The drop comes first so the restore recreates the database. Any .mdf or
                        ' .ldf still on disk is cleared below.
                        strSql = "DROP DATABASE [" & DBF & "]"
                        mcommand = New SqlCommand(strSql, mSqlConn)
                        mcommand.ExecuteNonQuery()
                        ' When the .bak is not in SQLData but is in C:\temp4LODGE\Bak, it is
                        ' copied in and the loop runs again so the restore branch finds it. With
                        ' neither file present, or when the copy fails, nothing is restored.
                        Do While True
                            ' If the connection is no longer open, for example after a failed
                            ' statement, a new one is opened before the next command.
                            If mSqlConn.State <> ConnectionState.Open Then
                                mSqlConn = New SqlConnection(mSqlConnStr)
                                mSqlConn.Open()
                            End If
                            If File.Exists("C:\ELVERIOServer\SQLData\" & DBF & ".bak") Then
                                ' Either leftover file triggers both deletes; File.Delete does
                                ' nothing for the one that is absent. WITH REPLACE then lets the
                                ' restore overwrite what remains.
                                If File.Exists(dataPath & "\" & DBF & ".mdf") Or File.Exists(dataPath & "\" & DBF & "_Log.ldf") Then
                                    File.Delete(dataPath & "\" & DBF & ".mdf")
                                    File.Delete(dataPath & "\" & DBF & "_Log.ldf")
                                    ' The logical file names are taken to be the database name and
                                    ' name "_log". For ELVERIO, this moves 'ELVERIO' to
                                    ' SQLData\ELVERIO.mdf and 'ELVERIO_log' to
                                    ' SQLData\ELVERIO_log.ldf.
                                    strSql = "RESTORE DATABASE [" & DBF & "] FROM DISK='" & dataPath & "\" & backupName & ".bak' WITH REPLACE, MOVE '" & backupName & "' TO '" & dataPath & "\" & DBF & ".mdf', MOVE '" & backupName & "_log' TO '" & dataPath & "\" & DBF & "_log.ldf'"
                                    mcommand = New SqlCommand(strSql, mSqlConn)
                                    mcommand.ExecuteNonQuery()
                                Else
                                    strSql = "RESTORE DATABASE [" & DBF & "] FROM DISK='" & dataPath & "\" & backupName & ".bak' WITH MOVE '" & backupName & "' TO '" & dataPath & "\" & DBF & ".mdf', MOVE '" & backupName & "_log' TO '" & dataPath & "\" & DBF & "_log.ldf'"
                                    mcommand = New SqlCommand(strSql, mSqlConn)
                                    mcommand.ExecuteNonQuery()

                                End If

                                ' Leaves after one restore attempt, successful or not, so each
                                ' database gets a single try.
                                Exit Do
                            ElseIf File.Exists("C:\temp4LODGE\Bak\" & DBF & ".bak") Then
                                ' Err is cleared so Err.Number reflects only the copy. Without the
                                ' exit on failure the loop would retry the missing file forever.
                                Err.Clear()
                                File.Copy("C:\temp4LODGE\Bak\" & DBF & ".bak", "C:\ELVERIOServer\SQLData\" & DBF & ".bak", True)
                                If Err.Number <> 0 Then Exit Do
                            Else
                                Exit Do
                            End If
                        Loop
                    Next
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Repairs the database first, then chooses the folder in this order: the exe folder, then
    ''' C:\ELVERIO, then on a terminal serverPath. Any exception, including one from DoBackUp, goes
    ''' to the progress form, a message box and the log.
    ''' </summary>
    Public Sub TakeBackupAndCompress()
        Try


            RepairSuspectDB_AndRestore()

            Dim ExecDirectory As Boolean = False
            BackUpPath = "C:\ELVERIO"
            ' Errors here are ignored, so a problem with the exe folder leads on to the default
            ' paths.
            Try
                Dim exePath As String = System.AppDomain.CurrentDomain.BaseDirectory()
                ' BaseDirectory ends in "\", hence the trailing "\" in the comparison. A writable
                ' exe folder other than C:\ELVERIO takes priority over both the default and the
                ' server path.
                If Not exePath.ToUpper.Equals("C:\ELVERIO\") Then
                    ' A failing check here still shows its message box before the defaults are
                    ' tried.
                    If CheckBackUpDirectory(exePath) Then
                        BackUpPath = exePath
                        ExecDirectory = True
                    End If
                End If
            Catch ex As Exception

            End Try
            ' A server uses C:\ELVERIO or nothing. A terminal checks it silently, then falls back
            ' to serverPath.
            If IsServer() And Not ExecDirectory Then
                If CheckBackUpDirectory(BackUpPath & "\") = False Then
                    Exit Sub
                Else
                    BackUpPath = BackUpPath & "\"
                End If
            ElseIf Not ExecDirectory Then

                If CheckBackUpDirectory(BackUpPath, False) = False Then
                    MsgBox("The backup path " & BackUpPath & " does not exists, now trying to create backup on server!")
                    If CheckBackUpDirectory(serverPath) = True Then
                        BackUpPath = serverPath & "\"
                    Else
                        Exit Sub
                    End If
                Else
                    BackUpPath = BackUpPath & "\"

                End If
            End If

            Form1.WriteLog("Detecting Backup Location")
            Form1.WriteLog("Backup Location Detected to : " & BackUpPath)
            ' DoBackUp runs inside the outer Try, so its exceptions are reported by the handler
            ' below.
            DoBackUp(BackUpPath)
        Catch ex As Exception
            frmShowProgress.AppendProgressLog = "Backup interrupted!" & vbCrLf & ex.Message
            MsgBox("Unable to create backup." & vbCrLf & "TakeBackupAndCompress()" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "BackUp Failed!")
            Form1.WriteLog("An error occured while detecting backup location " & vbTab & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Copies a finished backup file, overwriting any file of the same name, into a local support
    ''' folder and then into the Backup folder of the first enabled terminal's C:\ELVERIO share. An
    ''' empty or Nothing name copies nothing.
    ''' </summary>
    Public Sub CopyBackUpToterminal(ByVal FileName As String)
        Dim dt As DataTable
        Dim strPath As String = String.Empty
        Try
            If Not String.IsNullOrEmpty(FileName) Then
                ' A failed local copy is ignored so the terminal copy is still tried.
                Try
                    strPath = "C:\cyreTiaSupport\Backup\"
                    If Not System.IO.Directory.Exists(strPath) Then
                        System.IO.Directory.CreateDirectory(strPath)
                    End If
                    If System.IO.Directory.Exists(strPath) Then
                        System.IO.File.Copy(FileName, strPath & System.IO.Path.GetFileName(FileName), True)
                    End If
                Catch ex As Exception

                End Try


                ' Takes the lowest POSID among enabled rows that are not the server and have a
                ' real address. With no such row, no terminal copy is made.
                dt = GetDataTable("Select top 1 POS_IPAddress from POS where pos_name <> 'server' and POS_IPAddress<>'localhost' and IsNull(POS_IPAddress,'') <>'' and pos_disabled = 0 order by POSID")

                If dt.Rows.Count > 0 Then
                    ' For a terminal address A this gives \\A\c\ELVERIO\, and the copy goes to its
                    ' Backup subfolder, created when missing.
                    strPath = "\\" & dt.Rows(0)("POS_IPAddress").ToString() & "\c\ELVERIO\"

                    Try
                        If System.IO.Directory.Exists(strPath) Then
                            strPath = strPath & "Backup\"
                            If Not System.IO.Directory.Exists(strPath) Then
                                System.IO.Directory.CreateDirectory(strPath)
                            End If
                        Else
                            ' An unreachable share is only logged, and no further copy is tried.
                            Form1.WriteLog(strPath & " is not accessible...")
                            Exit Sub
                        End If
                    Catch ex As Exception

                    End Try

                    ' An exception while creating Backup is swallowed above, so the folder is
                    ' checked again before copying.
                    If System.IO.Directory.Exists(strPath) Then
                        System.IO.File.Copy(FileName, strPath & System.IO.Path.GetFileName(FileName), True)
                    End If

                End If
            End If

        Catch ex As Exception
            ' Reached, for example, when GetDataTable returned Nothing or the terminal copy threw.
            ' The local support copy is then made again, overwriting the first one.
            Form1.WriteLog("There occured some error while copying backup on terminal " & ex.Message)
            Try
                strPath = "C:\cyreTiaSupport\Backup\"
                If Not System.IO.Directory.Exists(strPath) Then
                    System.IO.Directory.CreateDirectory(strPath)
                End If
                If System.IO.Directory.Exists(strPath) Then
                    System.IO.File.Copy(FileName, strPath & System.IO.Path.GetFileName(FileName), True)
                End If
            Catch ex1 As Exception
                Form1.WriteLog("There occured some error while copying backup on Server-CYRETIASupport-Backup " & ex1.Message)
            End Try
        End Try
    End Sub
    ''' <summary>
    ''' Accepts a folder only if it exists, a Backup subfolder exists or can be created, and a probe
    ''' file can be created and deleted there. A missing folder shows a message only when
    ''' ShowMessage is True, while a write failure always shows one.
    ''' </summary>
    Friend Function CheckBackUpDirectory(ByVal DirectoryPath As String, Optional ByVal ShowMessage As Boolean = True) As Boolean
        If System.IO.Directory.Exists(DirectoryPath) = False Then
            If ShowMessage Then
                MsgBox("Backup path [" & DirectoryPath & "] is not accessable!" & vbCrLf & "Please select a backup folder which is accessible for creating backup.", MsgBoxStyle.Exclamation, "BackUp Failed!")

            End If
            Return False
        End If
        Try
            If System.IO.Directory.Exists(DirectoryPath & "\Backup") = False Then
                System.IO.Directory.CreateDirectory(DirectoryPath & "\Backup")
            End If
            ' Close releases the file handle so the Delete right after can succeed.
            System.IO.File.CreateText(DirectoryPath & "\CheckBackupPermission.txt").Close()
            System.IO.File.Delete(DirectoryPath & "\CheckBackupPermission.txt")
        Catch ex As Exception
            MsgBox("Seems backup path [" & DirectoryPath & "] is read only!" & vbCrLf & "Please select a backup folder where backup file can be created.", MsgBoxStyle.Exclamation, "BackUp Failed!")
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Runs sql through late-bound ADODB against the Pricing catalog using StrConnectionProvider.
    ''' It copies every row into a DataTable whose columns are typed Object and named after the
    ''' recordset fields. Any failure is swallowed and the function then returns Nothing, so callers
    ''' get a table or Nothing.
    ''' </summary>
    Public Function GetDataTable(ByRef sql As String) As DataTable

        Try
            Dim datT As DataTable
            Dim connectionClsid As New System.Guid("00000514-0000-0010-8000-00AA006D2EA4")
            Dim oConR As ADODB.Connection
            Dim recordsetClsid As New System.Guid("00000535-0000-0010-8000-00AA006D2EA4")
            Dim oRs As ADODB.Recordset
            Dim ostrConnection As String
            oConR = CreateObject("ADODB.Connection")
            oRs = CreateObject("ADODB.Recordset")
            datT = New DataTable

            ostrConnection = StrConnectionProvider & "Initial Catalog=Pricing;"
            oConR.Open(ostrConnection)
            oRs.Open(sql, oConR, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic, -1)

            ' The table is built from the recordset's fields (Mono has no OLE DB to fill it from).
            Dim fld As ADODB.Field
            For Each fld In oRs.Fields
                datT.Columns.Add(fld.Name, GetType(Object))
            Next
            Do Until oRs.EOF
                ' Values are read in field order, the same order the columns were added, so each
                ' row lines up with its columns.
                datT.Rows.Add((From f As ADODB.Field In oRs.Fields Select f.Value).ToArray())
                oRs.MoveNext()
            Loop

            oConR.Close()
            Return datT

        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Lowers serverPath and returns True only when it contains "c:\4lodgeserver\"; otherwise Exit
    ''' Function leaves the default False. A Nothing serverPath throws, shows the message and also
    ''' gives False.
    ''' </summary>
    Public Function IsServer() As Boolean
        Try
            If serverPath.ToLower.Contains("c:\4lodgeserver\") Then
                Return True
            Else
                Exit Function
            End If
        Catch ex As Exception
            MsgBox("IsServer Problem " & ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Returns True only when the program's own drive is a ready removable drive with free space,
    ''' and that drive is kept in RemovableDirInfo. For example, an exe in E:\App\ gives the root
    ''' "E:\", which matches that drive's root name. Any exception gives False.
    ''' </summary>
    Public Function IsRemovableDiskExists() As Boolean
        Try
            Dim RemovableDisk As Boolean = False
            Dim exePath As String = System.AppDomain.CurrentDomain.BaseDirectory()
            For Each Drive As System.IO.DriveInfo In My.Computer.FileSystem.Drives
                If Drive.DriveType = System.IO.DriveType.Removable Then
                    If (Drive.IsReady AndAlso Drive.AvailableFreeSpace <> 0 AndAlso System.IO.Directory.GetDirectoryRoot(exePath) = Drive.RootDirectory.Name) Then
                        RemovableDirInfo = Drive
                        Return True
                    End If
                End If
            Next
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

End Module
