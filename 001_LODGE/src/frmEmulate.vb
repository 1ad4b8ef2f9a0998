Option Strict Off
Option Explicit On
''' <summary>
''' On-screen preview of a receipt slip (frmDLL, printer choice 0): frmDLL draws on picDraw inside
''' picOuter, sizes both and shows the form; VScroll1 moves the slip, cmdExit closes it.
''' </summary>
Friend Class frmEmulate
    Inherits System.Windows.Forms.Form

    Private Sub VScroll1_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles VScroll1.Scroll
        VScroll1.Maximum = System.Math.Max(0, picDraw.Height - picOuter.Height)
        picDraw.Top = -eventArgs.NewValue
    End Sub

    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
End Class
