' Stand-in for AxMSComctlLib.AxImageList, the Windows Forms wrapper of the ImageList ActiveX control
' of MSComctlLib (Microsoft Windows Common Controls). The main form declares one and never creates
' it, so only the type is needed: an invisible control.
Imports System.ComponentModel

Namespace Global.AxMSComctlLib

    Public Class AxImageList
        Inherits System.Windows.Forms.Control
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Property OcxState() As System.Windows.Forms.AxHost.State

    End Class

End Namespace
