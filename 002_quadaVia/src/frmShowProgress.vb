''' <summary>
''' Shows progress for a long operation in a form with a log box. ShowLog shows or hides the box,
''' sizing the form to 272 or 80 pixels high, and AppendProgressLog adds each value on a new line.
''' When the close reason is UserClosing, the close is cancelled and OnCloseMessage is shown
''' instead. Other reasons, such as Application.Exit, close normally.
''' </summary>
Public Class frmShowProgress

    Private OnCloseMessage_ As String

    Public Property OnCloseMessage() As String
        Get
            Return OnCloseMessage_
        End Get
        Set(ByVal value As String)
            OnCloseMessage_ = value
        End Set
    End Property

    Public Property ShowLog() As Boolean
        Get
            Return tbProgress.Visible
        End Get
        Set(ByVal value As Boolean)
            tbProgress.Visible = value
            If value = True Then
                Me.Height = 272
            Else
                Me.Height = 80
            End If
        End Set
    End Property

    Public WriteOnly Property AppendProgressLog()
        Set(ByVal value)
            tbProgress.AppendText(vbCrLf & value)
        End Set
    End Property

    Private Sub frmShowDownloadProgress_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If (e.CloseReason = CloseReason.UserClosing And e.CloseReason <> CloseReason.ApplicationExitCall) Then
            MsgBox(OnCloseMessage_)
            e.Cancel = True
        End If
    End Sub

    Private Sub frmShowProgress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub

End Class
