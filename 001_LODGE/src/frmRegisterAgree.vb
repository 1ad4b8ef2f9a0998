Imports System.IO

''' <summary>
''' The licence agreement: shows the EULA file in a read-only box. Opened from the licence-agreement
''' link of the online registration (frmRegister) and from the menu action "frmeula", which hides
''' Command1 and names Command2 "Exit".
''' </summary>
Friend Class frmRegisterAgree

    Private Sub frmRegisterAgree_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Text1.Text = "" AndAlso File.Exists("C:\4LODGE\4LODGEEULA.txt") Then
            Text1.Text = File.ReadAllText("C:\4LODGE\4LODGEEULA.txt")
        End If
        Text1.SelectionStart = 0
    End Sub

    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command2.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
