' Area Q: the backup utility (002_quadaVia) run against the tests' database, the program's backup action that
' starts it through its launcher, and the rules of the utility's run: where the backup goes, the removable-drive
' check and the copy to the support folder.
Imports System.IO
Imports System.IO.Compression
Imports System.Windows.Forms

<Collection("Program")>
Public Class AreaQTests
    Inherits WindowTests

    ''' <summary>The utility as built beside the tests; its exe folder is this folder.</summary>
    Private Shared ReadOnly Utility As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "quadaVia.exe")
    Private Shared ReadOnly ExeBackup As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Backup")
    Private Shared ReadOnly Archive As String = "BackUp_" & Date.Today.ToString("dd_MMM_yyyy") & ".rar"

    ''' <summary>
    ''' The tests' database with a marked company name, the utility's DSN "ELVERIO" on it (no program writes it;
    ''' scripts/start-backup.sh seeds it), no backup left in the exe folder, and the given folder as working folder.
    ''' </summary>
    Private Sub Machine(ByVal dir As String)
        TestDb.Reset()
        LODGE.cnnDB.Execute("UPDATE company SET Company_Name = 'Backed Up Lodge'")
        Dim key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\ODBC\odbc.ini\ELVERIO")
        key.SetValue("Server", "(local)")
        key.SetValue("UserName", "sa")
        key.SetValue("Password", "Lodge2026")
        key.Close() ' Mono writes the key out on close, for the utility run as a process to read.
        ' The exe folder run on its own ends in "/"; the tests' host gives it without, so the utility's code run
        ' here names its Backup folder "<folder>Backup".
        For Each old In {ExeBackup, AppDomain.CurrentDomain.BaseDirectory & "Backup"}
            If Directory.Exists(old) Then Directory.Delete(old, True)
        Next
        If dir <> TestDb.Machine Then
            If Directory.Exists(dir) Then Directory.Delete(dir, True)
            Directory.CreateDirectory(dir)
        End If
        Environment.CurrentDirectory = dir
        _quadaVia.UtilityBackup.InitilizeConnectionString()
        _quadaVia.UtilityBackup.setServerPath()
    End Sub

    Private Shared Function Folder(ByVal name As String) As String
        Return Path.Combine(TestDb.Root, "run", "test", "areaQ", name)
    End Function

    ''' <summary>The archive holds the lodge database's dump at its root, with the marked company name.</summary>
    Private Shared Sub AssertHoldsLodgeDatabase(ByVal file As String)
        Assert.True(IO.File.Exists(file), file)
        Using z As New ZipArchive(IO.File.OpenRead(file), ZipArchiveMode.Read)
            Dim bak = z.Entries.Single(Function(e) e.FullName.ToLower = "4lodge.bak")
            Using r As New StreamReader(bak.Open())
                Dim dump = r.ReadToEnd()
                Assert.Contains("CREATE TABLE `room_reservation`", dump)
                Assert.Contains("'Backed Up Lodge'", dump)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The exe folder refuses the Backup folder the utility makes in it (a file stands in its way, as a read-only
    ''' folder would refuse it; the tests run as root, where a mode bit does not).
    ''' </summary>
    Private Class ExeFolderRefused
        Implements IDisposable
        Private ReadOnly InTheWay As String = AppDomain.CurrentDomain.BaseDirectory & "\Backup"
        Public Sub New()
            If Directory.Exists(InTheWay) Then Directory.Delete(InTheWay, True)
            File.WriteAllText(InTheWay, "")
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            File.Delete(InTheWay)
        End Sub
    End Class

    ' ---- Q1 ------------------------------------------------------------------------------------------------

    <Fact>
    Public Sub Utility_BacksUpTheDatabaseIntoTheExeFoldersArchiveAndEnds()
        Machine(Folder("utility"))
        Using p = Process.Start(New ProcessStartInfo("mono", """" & Utility & """") With {.WorkingDirectory = Folder("utility"), .UseShellExecute = False})
            Dim ended = p.WaitForExit(120000)
            If Not ended Then p.Kill()
            Assert.True(ended, "the utility did not end by itself")
        End Using
        AssertHoldsLodgeDatabase(Path.Combine(ExeBackup, Archive))
    End Sub

    ' ---- Q2 ------------------------------------------------------------------------------------------------

    <Fact>
    Public Sub Repair_OnTheSqlHost_ReachesNoLocalServerPromptly_AndTheBackupFollows()
        Machine(Folder("repair"))
        Directory.CreateDirectory("C:\ELVERIOServer\SQLData")
        File.WriteAllText("C:\ELVERIOServer\SQLData\ELVERIO.bak", "earlier backup")
        Dim took = Stopwatch.StartNew()
        Using d As New OBDialogs(DialogResult.OK)
            _quadaVia.UtilityBackup.TakeBackupAndCompress()
            Assert.Empty(d.Said)
        End Using
        ' The instance's pipe (setting LocalSqlServer) is refused at once: nothing is dropped or restored.
        Assert.InRange(took.Elapsed.TotalSeconds, 0, 10)
        Assert.Equal("earlier backup", File.ReadAllText("C:\ELVERIOServer\SQLData\ELVERIO.bak"))
        AssertHoldsLodgeDatabase(Path.Combine(_quadaVia.UtilityBackup.BackUpPath & "Backup", Archive))
    End Sub

    ' ---- Q3 ------------------------------------------------------------------------------------------------

    <Fact>
    Public Sub BackupMenuAction_RunsTheUtilityThroughItsLauncherAndWaitsForIt()
        Machine(TestDb.Machine)
        ' Laid out as scripts/start-lodge.sh does: the file the program checks, the launcher its Shell runs.
        File.Copy(Utility, "c:\4Lodge\quadavia.exe", True)
        Directory.CreateDirectory("c:/4Lodge")
        File.WriteAllText("c:/4Lodge/quadavia.exe", "#!/bin/sh" & vbLf & "exec timeout 120 mono '" & Utility & "'" & vbLf)
        ' Mono starts "c:\4Lodge\quadavia.exe" when that file is executable, through "c:/4Lodge/quadavia.exe".
        Process.Start("chmod", "+x c:/4Lodge/quadavia.exe ""c:\4Lodge\quadavia.exe""").WaitForExit()
        Assert.True(LODGE.IsServer())
        LODGE.My.MyProject.Forms.frmMain.doMenuForms("backupdatabase")
        ' Shell waited: the archive is complete when the action returns.
        AssertHoldsLodgeDatabase(Path.Combine(ExeBackup, Archive))
    End Sub

    ' ---- Q1 rules: where the backup goes ----------------------------------------------------------------------

    <Fact>
    Public Sub BackupFolder_ExeFolderRefused_TheDefaultFolderTakesIt()
        Machine(Folder("default"))
        Directory.CreateDirectory("C:\ELVERIO")
        Using d As New OBDialogs(DialogResult.OK), r As New ExeFolderRefused
            _quadaVia.UtilityBackup.TakeBackupAndCompress()
            Assert.True(d.SaidAny("is read only!"))
        End Using
        Assert.Equal("C:\ELVERIO\", _quadaVia.UtilityBackup.BackUpPath)
        AssertHoldsLodgeDatabase(Path.Combine("C:\ELVERIO\Backup", Archive))
        Assert.False(File.Exists(Path.Combine(ExeBackup, Archive)))
    End Sub

    <Fact>
    Public Sub BackupFolder_NoDefaultFolder_TheServerPathTakesItAfterSaying()
        Machine(Folder("server"))
        ' The DSN names this machine, so the server path is the local one.
        Assert.Equal("c:\ELVERIOServer\", _quadaVia.UtilityBackup.serverPath)
        Directory.CreateDirectory("c:\ELVERIOServer\")
        Using d As New OBDialogs(DialogResult.OK), r As New ExeFolderRefused
            _quadaVia.UtilityBackup.TakeBackupAndCompress()
            Assert.True(d.SaidAny("The backup path C:\ELVERIO does not exists, now trying to create backup on server!"))
        End Using
        AssertHoldsLodgeDatabase(Path.Combine("c:\ELVERIOServer\\Backup", Archive))
        Assert.False(Directory.Exists("C:\ELVERIO"))
    End Sub

    ' ---- Q1 rules: removable drive, support copy -----------------------------------------------------------

    <Fact>
    Public Sub RemovableDrive_TheExeRunsFromAFixedDisk_NoRemovableDrive()
        Assert.False(_quadaVia.UtilityBackup.IsRemovableDiskExists())
    End Sub

    <Fact>
    Public Sub SupportCopy_TheBackupIsCopiedToTheSupportFolder()
        Machine(Folder("support"))
        File.WriteAllText("BackUp_test.rar", "the backup")
        ' No terminal's share answers here: the copy to the support folder stands.
        _quadaVia.UtilityBackup.CopyBackUpToterminal(Path.GetFullPath("BackUp_test.rar"))
        Assert.Equal("the backup", File.ReadAllText("C:\cyreTiaSupport\Backup\BackUp_test.rar"))
    End Sub

    ' ---- Q4 ------------------------------------------------------------------------------------------------

    <Fact>
    Public Sub Restore_AWrongAuthorisationCode_IsSaidAndTheMainWindowStays()
        TestDb.Reset()
        OBDialogs.FromMenu("restorebackup", OBDialogs.Input("00##00"), OBDialogs.Answer("OK", "The password you provided is incorrect!"))
        Assert.False(Application.OpenForms.OfType(Of LODGE.FrmRestoreProgress)().Any(Function(f) f.Visible))
        Assert.True(LODGE.My.MyProject.Forms.frmMain.Enabled)
    End Sub

    <Fact>
    Public Sub Restore_ReachesNoLocalServerPromptly_AbortsAndRemovesTheCopiedArchive()
        Machine(TestDb.Machine)
        Const Folder As String = "C:\4LODGEServer\SqlData\RestoreBackup\"
        Directory.CreateDirectory("C:\4LODGEServer\SqlData\RestoreBackup")
        File.WriteAllText(Folder & "BackUp_test.rar", "")
        File.WriteAllText(Folder & "4Lodge.bak", "")
        Dim took = Stopwatch.StartNew()
        Using d As New OBDialogs(DialogResult.OK)
            Dim f As New LODGE.FrmRestoreProgress
            f.RestoreBackup("/elsewhere/BackUp_test.rar")
            Assert.True(f.IsDisposed)
            Assert.Empty(d.Said)
        End Using
        Assert.InRange(took.Elapsed.TotalSeconds, 0, 10)
        Assert.False(File.Exists(Folder & "BackUp_test.rar"))
        ' Nothing was restored: the extracted backup stays where it was.
        Assert.True(File.Exists(Folder & "4Lodge.bak"))
        Dim log = File.ReadAllText(Directory.GetFiles(".", Folder & "RestoreProgress_*.log").OrderBy(Function(n) n).Last())
        Assert.Contains("Some issue occured in ADODB connection.", log)
        Assert.Contains("Restore process aborted...", log)
    End Sub

End Class
