Option Strict Off
Option Explicit On
''' <summary>
''' Stands in for the missing input box FrmInputBox: InputText shows a small modal dialog titled
''' with the caption, takes a masked authorisation password and returns what was typed, or ""
''' when the dialog is cancelled.
''' </summary>
Friend Class FrmInputBox
    Inherits System.Windows.Forms.Form

    Private WithEvents txtInput As TextBox
    Private WithEvents cmdOK As Button
    Private WithEvents cmdCancel As Button
    Private lblPrompt As Label

    Public Sub New()
        MyBase.New()
        lblPrompt = New Label
        txtInput = New TextBox
        cmdOK = New Button
        cmdCancel = New Button

        lblPrompt.AutoSize = True
        lblPrompt.Location = New Point(12, 15)
        lblPrompt.Text = "Password:"

        txtInput.Location = New Point(12, 35)
        txtInput.Size = New Size(260, 20)
        txtInput.PasswordChar = "*"c

        cmdOK.Location = New Point(116, 68)
        cmdOK.Size = New Size(75, 25)
        cmdOK.Text = "&OK"
        cmdOK.DialogResult = DialogResult.OK

        cmdCancel.Location = New Point(197, 68)
        cmdCancel.Size = New Size(75, 25)
        cmdCancel.Text = "&Cancel"
        cmdCancel.DialogResult = DialogResult.Cancel

        Me.AcceptButton = cmdOK
        Me.CancelButton = cmdCancel
        Me.ClientSize = New Size(284, 105)
        Me.Controls.AddRange(New Control() {lblPrompt, txtInput, cmdOK, cmdCancel})
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterScreen
    End Sub

    Public Shared Function InputText(ByVal Caption As String) As String
        Using frm As New FrmInputBox
            frm.Text = Caption
            If frm.ShowDialog() = DialogResult.OK Then
                Return frm.txtInput.Text
            End If
            Return ""
        End Using
    End Function

End Class
