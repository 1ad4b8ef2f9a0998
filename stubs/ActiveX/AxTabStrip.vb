' Stand-in for AxMSComctlLib.AxTabStrip, the Windows Forms wrapper of the TabStrip ActiveX control
' of MSComctlLib (Microsoft Windows Common Controls). The one form that holds it only places it,
' so it is a plain Windows Forms TabControl taking the designer's settings.
Imports System.ComponentModel

Namespace Global.AxMSComctlLib

    Public Class AxTabStrip
        Inherits System.Windows.Forms.TabControl
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Property OcxState() As System.Windows.Forms.AxHost.State

    End Class

End Namespace
