Imports System.IO
Imports System.IO.Compression
Partial Module UtilityBackup

    ''' <summary>
    ''' Backs up every database of the server (the backup set; the server's own system databases
    ''' are left out) into a .bak file each in the Backup folder of path, packs those files into the
    ''' day's archive there and copies it on. A later backup on the same day replaces that day's
    ''' archive once the new one is complete. The overall bar counts the steps, the item bar the
    ''' current file; any error goes to the caller, which reports it.
    ''' </summary>
    Public Sub DoBackUp(ByVal path As String)
        ' path ends in "\" (the exe folder in "/" here), so this is the Backup folder CheckBackUpDirectory made.
        Dim BackupFolder As String = path & "Backup"
        Dim oCon As ADODB.Connection
        Dim oRs As ADODB.Recordset
        Dim oCmd As ADODB.Command
        Dim BackupSet As New List(Of String)
        Dim BakFile As String
        Dim TempArchive As String

        If Not Directory.Exists(BackupFolder) Then
            Directory.CreateDirectory(BackupFolder)
        End If
        ShowBackupProgress("Backup started to " & BackupFolder)

        ' The connection has no catalog: the backup set is read from the server's list.
        oCon = New ADODB.Connection
        oCon.CommandTimeout = 0
        oCon.Open(StrConnectionProvider)
        oRs = oCon.Execute("SELECT name FROM master.dbo.sysdatabases WHERE name NOT IN ('master','model','msdb','tempdb') ORDER BY name")
        Do While Not oRs.EOF
            BackupSet.Add(CStr(oRs.Fields("name").Value))
            oRs.MoveNext()
        Loop
        oRs.Close()
        StrBackupSetArray = BackupSet.ToArray()
        If StrBackupSetArray.Length = 0 Then
            oCon.Close()
            Throw New Exception("No database found on server " & PubSQLServerName & " to back up.")
        End If
        ShowBackupProgress("Databases to back up : " & String.Join(", ", StrBackupSetArray))

        ' One step for each database backed up, one for each file packed, and the copy.
        BackupTotalFiles = New List(Of String)
        BackUpAddedFiles = 0
        BackupFileSize = 0
        frmShowProgress.ProgressBarOverall.Minimum = 0
        frmShowProgress.ProgressBarOverall.Maximum = StrBackupSetArray.Length * 2 + 1
        frmShowProgress.ProgressBarOverall.Value = 0

        For Each DBName As String In StrBackupSetArray
            BakFile = System.IO.Path.Combine(BackupFolder, DBName & ".bak")
            ShowBackupItem("Backing up database [" & DBName & "]...", 0)
            oCmd = New ADODB.Command
            oCmd.ActiveConnection = oCon
            oCmd.CommandText = "BACKUP DATABASE [" & Replace(DBName, "]", "]]") & "] TO DISK = ? WITH INIT"
            oCmd.Parameters.Append(oCmd.CreateParameter("@disk", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 260, BakFile))
            oCmd.Execute()
            BackupTotalFiles.Add(BakFile)
            BackupFileSize = BackupFileSize + New FileInfo(BakFile).Length
            ShowBackupItem("Database [" & DBName & "] backed up to " & BakFile, 100)
            StepOverall()
        Next
        oCon.Close()

        ' Run from a removable disk, the archive is written beside the .bak files on that disk.
        If IsRemovableDiskExists() Then
            If RemovableDirInfo.AvailableFreeSpace < BackupFileSize Then
                Throw New Exception("There is not enough free space on removable disk " & RemovableDirInfo.Name & " for the backup.")
            End If
        End If

        BackupFileName = System.IO.Path.Combine(BackupFolder, "BackUp_" & DateTime.Today.ToString("dd_MMM_yyyy") & ".rar")
        IsExistingBackupFound = File.Exists(BackupFileName)
        If IsExistingBackupFound Then
            strExistingBackupName = BackupFileName
            ShowBackupProgress("Existing backup " & strExistingBackupName & " will be replaced.")
        End If

        ' RAR cannot be written here: the archive is a zip file under the name the restore looks
        ' for, with the .bak files at its root.
        TempArchive = BackupFileName & ".tmp"
        Using ArchiveStream As New FileStream(TempArchive, FileMode.Create)
            Using Archive As New ZipArchive(ArchiveStream, ZipArchiveMode.Create)
                For Each FileName As String In BackupTotalFiles
                    AddFileToArchive(Archive, FileName)
                    BackUpAddedFiles = BackUpAddedFiles + 1
                    StepOverall()
                Next
            End Using
        End Using
        If IsExistingBackupFound Then
            File.Delete(strExistingBackupName)
        End If
        File.Move(TempArchive, BackupFileName)
        For Each FileName As String In BackupTotalFiles
            File.Delete(FileName)
        Next
        ShowBackupProgress(BackUpAddedFiles & " file(s) packed into " & BackupFileName & " (" & New FileInfo(BackupFileName).Length & " bytes)")

        ShowBackupItem("Copying backup...", 0)
        CopyBackUpToterminal(BackupFileName)
        ShowBackupItem("Backup copied.", 100)
        StepOverall()
        ShowBackupProgress("Backup completed successfully.")
    End Sub

    ''' <summary>
    ''' Packs one file under its own name; the item bar follows the bytes read.
    ''' </summary>
    Private Sub AddFileToArchive(ByVal Archive As ZipArchive, ByVal FileName As String)
        Dim Buffer(1048575) As Byte
        Dim Read As Integer
        Dim Done As Long = 0
        Dim Entry As ZipArchiveEntry = Archive.CreateEntry(Path.GetFileName(FileName), CompressionLevel.Optimal)
        ShowBackupItem("Compressing " & Path.GetFileName(FileName) & "...", 0)
        Using Source As FileStream = File.OpenRead(FileName)
            Using Target As Stream = Entry.Open()
                Do
                    Read = Source.Read(Buffer, 0, Buffer.Length)
                    If Read = 0 Then Exit Do
                    Target.Write(Buffer, 0, Read)
                    Done = Done + Read
                    If Source.Length > 0 Then
                        frmShowProgress.ProgressBar.Value = CInt(Done * 100 \ Source.Length)
                    End If
                    Application.DoEvents()
                Loop
            End Using
        End Using
        ShowBackupItem(Path.GetFileName(FileName) & " compressed.", 100)
    End Sub

    ''' <summary>
    ''' A line for the progress window's log and the log file.
    ''' </summary>
    Private Sub ShowBackupProgress(ByVal Text As String)
        frmShowProgress.AppendProgressLog = Text
        Form1.WriteLog(Text)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Names the current item above the item bar and logs it.
    ''' </summary>
    Private Sub ShowBackupItem(ByVal Text As String, ByVal Percent As Integer)
        frmShowProgress.lblThisItem.Text = Text
        frmShowProgress.ProgressBar.Value = Percent
        ShowBackupProgress(Text)
    End Sub

    Private Sub StepOverall()
        If frmShowProgress.ProgressBarOverall.Value < frmShowProgress.ProgressBarOverall.Maximum Then
            frmShowProgress.ProgressBarOverall.Value = frmShowProgress.ProgressBarOverall.Value + 1
        End If
        frmShowProgress.lblOverall.Text = "Overall Progress (" & frmShowProgress.ProgressBarOverall.Value & " of " & frmShowProgress.ProgressBarOverall.Maximum & ")"
        Application.DoEvents()
    End Sub

End Module
