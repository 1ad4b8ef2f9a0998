Imports System.Data.SqlClient
Imports System.IO
Imports System.Data
Imports System.Threading

Public Class FrmRestoreProgress
    ''' <summary>
    ''' Path chosen in the Load dialog; the timer tick later passes it to RestoreBackup, which
    ''' deletes its copy in the restore folder if the restore fails.
    ''' </summary>
    Dim BackupFile As String = String.Empty
    Dim Err As String = ""
    ''' <summary>
    ''' Named from the UTC time when the form instance is created, so each instance appends to its
    ''' own log inside the restore folder.
    ''' </summary>
    Dim logFilePath As String = "C:\4LODGEServer\SqlData\RestoreBackup\RestoreProgress_" & DateTime.UtcNow.ToString("UTC_dd_MMM_yyyy_H_mm_ss") & ".log"


    Sub New()
        InitializeComponent()
    End Sub

    Public Sub ShowMe()
        ' The dialog is modal and owned by frmMain, so the caller waits here until this form
        ' closes.
        Me.ShowDialog(frmMain)
        Me.TopLevel = True
        Me.TopMost = True
    End Sub

    Private Sub FrmBackupProgress_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The folder must exist before the first WriteLog call, because the log file is created
        ' inside it.
        If Directory.Exists("C:\4LODGEServer\SqlData\RestoreBackup") = False Then
            Directory.CreateDirectory("C:\4LODGEServer\SqlData\RestoreBackup")
        End If
        WriteLog("Restore Started...")
        ' Each stop closes the form from the message queue: under Mono a form disposed inside its own
        ' Load can't go on to ShowDialog.
        If IsServer() = False Then
            MsgBox("Restore can be run from server PC only!")
            Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If
        ' The expected text is built from today's day and month, so it changes every day.
        Dim Password As String = FrmInputBox.InputText("Restore Authorization")
        Dim ErrorMessage As String = String.Empty
        If Password <> DateTime.Today.ToString("dd") & "##" & DateTime.Today.ToString("MM") Then
            MsgBox("The password you provided is incorrect!")
            Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If
        ' Cancelling leaves FileName empty, and the check below treats that as an abort.
        Dim F As New OpenFileDialog
        With F
            .Title = "Browse Backup File"
            .Filter = "rar files (*.rar)|*.rar"
            .CheckFileExists = True
            .Multiselect = False
            .ShowDialog(Me)
        End With
        BackupFile = F.FileName
        If BackupFile = "" Then
            WriteLog("No backup file selected, restore process aborted...")
            Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If
        If File.Exists(BackupFile) = False Then
            ErrorMessage = "The file " & BackupFile & " does not exists or is not accessable!"
            MsgBox(ErrorMessage)
            WriteLog(ErrorMessage)
            WriteLog("Restore process aborted...")
            MsgBox("write cleaning code!")
            Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If
        ' The copy keeps the archive's file name, which is the same path RestoreBackup builds when
        ' it deletes the copy after a failed restore.
        Dim FileInTemp As String = "C:\4LODGEServer\SqlData\RestoreBackup\" & IO.Path.GetFileName(BackupFile)
        Application.DoEvents()
        File.Copy(BackupFile, FileInTemp, True)
        ' Local-time stamp that names the file capturing unrar's console output.
        Dim dtForLog As String = DateTime.Now.ToString("dd-MMM-yyyy-H-mm-tt")
        If File.Exists("C:\4Lodge\unrar.exe") Then
            ' Shell waits for unrar to exit. x extracts with stored paths and /o+ overwrites files
            ' already in the folder. The source is the path the user picked, not the copy.
            Shell("cmd.exe /c c:\4Lodge\unrar /o+ x " & """" & BackupFile & """" & " C:\4LODGEServer\SqlData\RestoreBackup\ > C:\4LODGEServer\SqlData\RestoreBackup\" & dtForLog & "_unrar.log", AppWinStyle.NormalFocus, True)
            WriteLog("cmd.exe /c c:\4Lodge\unrar /o+ x " & """" & BackupFile & """" & " C:\4LODGEServer\SqlData\RestoreBackup\")
        Else
            MsgBox("4LODGE Restore process requires unrar.exe file at [C:\4Lodge\] folder!Unable to continue..!")
            Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If
        ' Because x keeps folder paths, 4Lodge.bak must sit at the archive's root to land at this
        ' path.
        If File.Exists("C:\4LODGEServer\SqlData\RestoreBackup\4Lodge.bak") = False Then
            MsgBox("No Backup files could be extract process can not continue!")
            WriteLog("No Backup files could be extract process can not continue!" + ControlChars.NewLine)
            Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
            Exit Sub
        End If
        ' Deferring to the timer lets Load return and the form appear before the long restore
        ' starts.
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Copies the .bak into the directory the SQL Server instance reports for backups, then
    ''' restores from there. Any failure is logged, the database is set back to multi user, and an
    ''' exception is thrown at the end so the caller's Catch runs its cleanup.
    ''' </summary>
    Protected Sub RestoreDataBaseLodge(ByVal RestoreDBName As String, ByVal RestoreBAKFileName As String, ByVal databasePath As String)
        Dim SqlCon As SqlConnection = Nothing
        Dim BackUpPath As String = String.Empty
        Dim SqlComm As SqlCommand = Nothing
        Dim IsDBRestoreSuccess As Boolean = True
        OpenSqlConnection(SqlCon)
        If SqlCon IsNot Nothing Then
            Try
                ' xp_instance_regread returns the registry value in a column named Data, which is
                ' read below.
                SqlComm = New SqlCommand("EXECUTE [master].dbo.xp_instance_regread N'HKEY_LOCAL_MACHINE', N'SOFTWARE\Microsoft\MSSQLServer\MSSQLServer', N'BackupDirectory'", SqlCon)
                Dim Dr As SqlDataReader
                Try
                    Dr = SqlComm.ExecuteReader
                    Dr.Read()
                    BackUpPath = Dr.Item("Data").ToString
                    Dr.Close()
                Catch ex As Exception
                    MessageBox.Show("There occured an error while reading SQL Server backup directory!" & ControlChars.Lf & ex.Message)
                End Try
                File.Copy(databasePath & "\" & RestoreBAKFileName & ".bak", BackUpPath & "\" & RestoreBAKFileName & ".bak", True)
                WriteLog("Setting database [" & RestoreDBName & "] to single user if it exists...")
                ' Rollback immediate disconnects other sessions so RESTORE can get exclusive
                ' access. IF EXISTS skips this when the database is not there yet.
                SqlComm.CommandText = "IF EXISTS (SELECT name FROM master.dbo.sysdatabases WHERE name = N'" & RestoreDBName & "') alter database [" & RestoreDBName & "] set single_user with rollback immediate"
                SqlComm.ExecuteNonQuery()
                ' FILE = 1 takes the first backup set in the file, REPLACE overwrites the existing
                ' database, and STATS = 5 reports progress every 5 percent.
                SqlComm.CommandText = "RESTORE DATABASE [" & RestoreDBName & "] FROM DISK='" & BackUpPath & "\" & RestoreBAKFileName & ".bak'  WITH FILE = 1, NOUNLOAD,  REPLACE,  STATS = 5"
                SqlComm.ExecuteNonQuery()
                SqlComm.CommandText = "IF EXISTS (SELECT name FROM master.dbo.sysdatabases WHERE name = N'" & RestoreDBName & "') alter database [" & RestoreDBName & "] set multi_user"
                SqlComm.ExecuteNonQuery()
                WriteLog("Restoring [" & RestoreDBName & "] completed...")
                Try
                    ' The copy in the backup directory is no longer needed. Failing to delete it
                    ' is only logged, so the restore still counts as successful.
                    File.Delete(BackUpPath & "\" & RestoreBAKFileName & ".bak")
                Catch ex1 As Exception
                    WriteLog("Unable to delete the temp back file..." & ex1.Message)
                End Try
                WriteLog("Setting database [" & RestoreDBName & "] back to multi user...")
                WriteLog("Compacting database [" & RestoreDBName & "]...")
                ' The 10 asks SQL Server to leave 10 percent free space in the shrunk files.
                SqlComm.CommandText = "DBCC SHRINKDATABASE ([" & RestoreDBName & "], 10)"
                SqlComm.ExecuteNonQuery()
                WriteLog("Compacting database [" & RestoreDBName & "] completed...")
            Catch ex As Exception
                IsDBRestoreSuccess = False
                WriteLog("Restore failed for DB: " & RestoreDBName & ", RestoreBAKFileName-" & RestoreBAKFileName & ", DatabasePath-" & databasePath & vbTab & ex.Message & SqlComm.CommandText)
                MsgBox("Restore failed for DB: " & RestoreDBName & ", RestoreBAKFileName-" & RestoreBAKFileName & ", DatabasePath-" & databasePath & vbTab & ex.Message & SqlComm.CommandText)
                ' Puts the database back to multi user so a failure does not leave it locked to
                ' one session. An error here escapes after Finally runs.
                SqlComm.CommandText = "IF EXISTS (SELECT name FROM master.dbo.sysdatabases WHERE name = N'" & RestoreDBName & "') alter database [" & RestoreDBName & "] set multi_user"
                SqlComm.ExecuteNonQuery()
            Finally
                SqlCon.Dispose()
            End Try
        Else
            IsDBRestoreSuccess = False
            WriteLog("Some issue occured in ADODB connection.")
        End If
        If IsDBRestoreSuccess = False Then
            Throw New Exception("Exception Occured in Restoring DataBase.")
        End If
    End Sub
    ''' <summary>
    ''' Creates the log file if needed and appends one UTC-stamped, tab-separated line. Errors are
    ''' shown but not thrown, so a logging failure never stops a restore.
    ''' </summary>
    Friend Sub WriteLog(ByVal LogText As String)
        Try
            If File.Exists(logFilePath) = False Then
                File.CreateText(logFilePath).Close()
            End If
            Using w As StreamWriter = File.AppendText(logFilePath)
                w.WriteLine(DateTime.UtcNow.ToString("UTC dd/MMM/yyyy hh:mm:ss") + ControlChars.Tab + LogText)
            End Using
        Catch ex As Exception
            MessageBox.Show("Writing Log failed!\t" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs in this order: drop a 4Lodge entry stuck in recovery pending, restore, then archive the
    ''' extracted .bak. On success the application ends; on failure the copied archive is deleted.
    ''' </summary>
    Public Sub RestoreBackup(ByVal BackupFile As String)
        Try
            Me.Cursor = Cursors.WaitCursor
            DeleteBrokenDatabaseReferences()
            RestoreDataBaseLodge("4Lodge", "4Lodge", "C:\4LODGEServer\SqlData\RestoreBackup\")
            WriteLog("Processing completed, a progress log has been saved at directory[" & logFilePath & "]")
            Try
                If Directory.Exists("C:\4LODGEServer\SqlData\RestoreBackup") Then
                    If Directory.Exists("C:\4LODGEServer\SqlData\RestoreBackup\Completed") = False Then
                        Directory.CreateDirectory("C:\4LODGEServer\SqlData\RestoreBackup\Completed")
                    End If
                    If File.Exists("C:\4LODGEServer\SqlData\RestoreBackup\4Lodge.bak") Then
                        ' The UTC timestamp prefix keeps repeated restores from colliding in the
                        ' Completed folder.
                        File.Move("C:\4LODGEServer\SqlData\RestoreBackup\4Lodge.bak", "C:\4LODGEServer\SqlData\RestoreBackup\Completed\" & DateTime.UtcNow.ToString("UTC_dd_MMM_yyyy_H_mm_ss_") & "4Lodge.bak")
                    End If
                End If
            Catch exMvOld As Exception
                ' The restore has already succeeded by this point, so an archiving failure only
                ' disposes the form and execution continues to the success message.
                Me.Cursor = Cursors.No
                Me.Dispose()
            End Try
            Me.Cursor = Cursors.No
            ' The End statement that follows terminates the whole application, so the user must
            ' reopen it.
            MsgBox("Restore completed, Please Re-Open 4Lodge!.")
            End
        Catch ex As Exception
            ' Reached when RestoreDataBaseLodge throws. Only the copied archive is removed;
            ' extracted files stay in the restore folder.
            Me.Dispose()
            Me.Cursor = Cursors.No
            Try
                If File.Exists("C:\4LODGEServer\SqlData\RestoreBackup\" & IO.Path.GetFileName(BackupFile)) Then
                    File.Delete("C:\4LODGEServer\SqlData\RestoreBackup\" & IO.Path.GetFileName(BackupFile))
                End If
            Catch exFD As Exception
                Err = "There occured an error while deleting file C:\4LODGEServer\SqlData\RestoreBackup\" & IO.Path.GetFileName(BackupFile) & ControlChars.NewLine & exFD.Message
                MsgBox(Err)
                WriteLog(Err)
            End Try
            WriteLog("Restore process aborted...")
            Exit Sub
        Finally
            Me.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns through the ByRef argument an open connection to master, or Nothing on any failure.
    ''' Callers test for Nothing instead of catching.
    ''' </summary>
    Private Sub OpenSqlConnection(ByRef Con As SqlConnection)
        Dim SQLServer As String
        Dim uId As String
        Dim Password As String
        Dim ConStr As String

        ' The server name comes from the LocalSqlServer key in the application settings.
        SQLServer = System.Configuration.ConfigurationManager.AppSettings("LocalSqlServer")
        uId = "sa"
        Password = "<sql-password>"
        ConStr = ""
        Try
            ' Windows integrated security is used only when both the user ID and the password are
            ' blank; otherwise a SQL login is used.
            If uId.Trim = "" And Password.Trim = "" Then
                ConStr = "Data Source = " & SQLServer & "; Integrated Security = True;Initial Catalog = master;Connection Timeout=1800"
            Else
                ' Connection Timeout is in seconds, so 1800 allows up to 30 minutes to establish
                ' the connection.
                ConStr = "Server=" & SQLServer & "; User ID=" & uId & "; password=" & Password & "; database=master;Connection Timeout=1800"
            End If
            Con = New SqlConnection(ConStr)
            Con.Open()
        Catch ex As Exception
            Con = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Drops a 4Lodge database left in RECOVERY_PENDING so the restore can recreate it. Errors are
    ''' logged and not rethrown, so RestoreBackup goes on to the restore either way.
    ''' </summary>
    Private Sub DeleteBrokenDatabaseReferences()
        Dim Dt As DataTable
        Dim DtRow As DataRow
        Dim Da As SqlDataAdapter
        Dim SqlCom As SqlCommand = New SqlCommand
        Dim DBNm As String = ""
        Dim SqlCon As SqlConnection = Nothing

        OpenSqlConnection(SqlCon)
        If SqlCon IsNot Nothing Then
            Try
                SqlCom.Connection = SqlCon
                ' Only the 4Lodge database is checked, and only when it is in that state. No rows
                ' means nothing is dropped.
                SqlCom.CommandText = "SELECT name,state_desc FROM master.sys.databases WHERE name IN ('4Lodge') and state_desc ='RECOVERY_PENDING'"
                Dt = New DataTable
                Da = New SqlDataAdapter(SqlCom)
                Da.Fill(Dt)
                If Dt.Rows.Count > 0 Then
                    For Each DtRow In Dt.Rows
                        DBNm = DtRow.Item("name").ToString
                        WriteLog("Dropping database entry [" & DBNm & "] found in RECOVERY PENDING...")
                        SqlCom.CommandText = "DROP DATABASE [" & DBNm & "]"
                        SqlCom.ExecuteNonQuery()
                        WriteLog("Dropping database entry [" & DBNm & "] found in RECOVERY PENDING...")
                    Next
                End If
            Catch ex As Exception
                Me.Dispose()
                WriteLog("Unable to delete entry [" & DBNm & "] RECOVERY PENDING" & Environment.NewLine & ex.Message)
            Finally
                SqlCon.Dispose()
            End Try
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disabling the timer first makes the restore run once per enabling in Load.
        Timer1.Enabled() = False
        ' This pause, and the restore that follows, run synchronously on the UI thread.
        Thread.Sleep(2000)
        Call RestoreBackup(BackupFile)
    End Sub
End Class
