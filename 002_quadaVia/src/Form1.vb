Imports System.IO
''' <summary>
''' Main form of the backup utility. It reads the connection from the DSN, shows the progress
''' window, runs the whole backup and then ends the program, so that a caller waiting for the
''' process goes on.
''' </summary>
Public Class Form1

    ' One log file a day in the Log folder beside the exe.
    Private LogFilePath As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Log", "quadaVia_" & DateTime.Today.ToString("dd_MM_yyyy") & ".log")

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WriteLog("Backup utility started...")
        ' InitilizeConnectionString must run first: setServerPath reads the server name it sets.
        InitilizeConnectionString()
        setServerPath()
    End Sub

    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        frmShowProgress.OnCloseMessage = "Backup is in progress, please wait until it completes!"
        frmShowProgress.ShowLog = True
        frmShowProgress.Show(Me)
        Application.DoEvents()
        ' The backup runs here on the form's thread; DoBackUp lets the windows repaint between
        ' its steps. Application.Exit closes the progress window too, which refuses a user close.
        TakeBackupAndCompress()
        WriteLog("Backup utility ended...")
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Appends a timestamped line to the day's log file. Errors are swallowed so logging never
    ''' breaks the backup.
    ''' </summary>
    Public Sub WriteLog(ByVal LogText As String)
        Try
            Dim sFolder As String = Path.GetDirectoryName(LogFilePath)
            If Directory.Exists(sFolder) = False Then
                Directory.CreateDirectory(sFolder)
            End If
            Using writer As StreamWriter = File.AppendText(LogFilePath)
                writer.WriteLine(DateTime.UtcNow.ToString("UTC_dd_MMM_yyyy_hh_mm_ss") & vbTab & LogText)
            End Using
        Catch ex As Exception
            'Do Nothing
        End Try
    End Sub

End Class
