' The tests' databases: the program's databases on the tests' own MariaDB (port 3307, data under run/test, as
' scripts/test.sh starts it), made afresh from 001_LODGE/db, with the DSNs the program opens written as
' frmAddGuest.AddDSN writes them. The working folder is run/test/lodge, which stands for the machine.
Imports System.IO

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module TestDb
    Public ReadOnly Root As String = FindRoot()
    Public ReadOnly Machine As String = Path.Combine(Root, "run", "test", "lodge")

    Private Function FindRoot() As String
        Dim d As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        While Not File.Exists(Path.Combine(d.FullName, "scripts", "db-create.sh"))
            d = d.Parent
        End While
        Return d.FullName
    End Function

    Private Watching As Boolean

    ''' <summary>
    ''' Outside Application.Run, Mono's Windows Forms keeps the context of the first modal window as the
    ''' thread's, so a drop-down made later asks that window, long disposed, for its handle; unhandled,
    ''' that makes Application.Exit close every window. In the program, Application.Run gives the main
    ''' window as the context's: that failure is passed over here, any other is written out.
    ''' </summary>
    Private Sub ThreadFailed(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
        If TypeOf e.Exception Is ObjectDisposedException Then Exit Sub
        Console.Error.WriteLine(e.Exception.ToString())
    End Sub

    ''' <summary>Drops and creates the databases, points the DSNs at them and opens the program's connections.</summary>
    Public Sub Reset()
        If Not Watching Then AddHandler System.Windows.Forms.Application.ThreadException, AddressOf ThreadFailed
        Watching = True
        If Environment.GetEnvironmentVariable("LODGE_DB_PORT") Is Nothing Then
            Environment.SetEnvironmentVariable("LODGE_RUN", Path.Combine(Root, "run", "test"))
            Environment.SetEnvironmentVariable("LODGE_DB_PORT", "3307")
        End If
        Shell("scripts/mariadb.sh start && scripts/mariadb.sh sql -e 'DROP DATABASE IF EXISTS `4lodge`; DROP DATABASE IF EXISTS pricing; DROP DATABASE IF EXISTS `4lodgetemplatereport`' && scripts/db-create.sh")
        For Each dsn In {"4Lodge", "4pos"}
            Dim key = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("SOFTWARE\ODBC\ODBC.INI\" & dsn)
            key.SetValue("Server", "(local)")
            key.SetValue("Database", If(dsn = "4pos", "Pricing", "4Lodge"))
            key.SetValue("UserName", "sa")
            key.SetValue("Password", "Lodge2026")
        Next
        Directory.CreateDirectory(Machine)
        Environment.CurrentDirectory = Machine
        LODGE.setShortDateFormat()
        Assert.True(LODGE.openConnectionLocal())
        Assert.True(LODGE.openConnection())
        ' The per-user report database is opened anew for the user the test logs on (an earlier test may have dropped it).
        LODGE.cnnDBreport = Nothing
    End Sub

    ''' <summary>The first value of a query on the main database.</summary>
    Public Function Scalar(ByVal sql As String) As Object
        Dim rs = LODGE.getRS(sql)
        If rs.EOF Then Return Nothing
        Return rs.Fields(0).Value
    End Function

    Private Sub Shell(ByVal command As String)
        Dim p = Process.Start(New ProcessStartInfo("bash", "-c """ & command.Replace("""", "\""") & """") With {
            .WorkingDirectory = Root, .UseShellExecute = False, .RedirectStandardOutput = True})
        p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        If p.ExitCode <> 0 Then Throw New InvalidOperationException(command & " exited with " & p.ExitCode)
    End Sub
End Module
