' Stand-in for AxMSCommLib.AxMSComm, the Windows Forms wrapper of the MSComm serial-port ActiveX
' control. The form that holds two of them (till and customer display) only places them; the
' control is invisible at run time, so this is an invisible control taking the designer's
' settings.
Imports System.ComponentModel

Namespace Global.AxMSCommLib

    Public Class AxMSComm
        Inherits System.Windows.Forms.Control
        Implements ISupportInitialize

        Public Sub New()
            MyBase.New()
            Visible = False
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Property OcxState() As System.Windows.Forms.AxHost.State

    End Class

End Namespace
