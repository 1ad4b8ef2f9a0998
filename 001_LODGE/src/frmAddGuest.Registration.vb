Option Strict Off
Option Explicit On
' The old registration scheme that the unused checkSecurity still names: its dialogs no longer
' exist, so registration through it is always refused and no key is taken.
Partial Friend Class frmAddGuest
    Inherits System.Windows.Forms.Form

    Private strCDKey As String

    Private NotInheritable Class frmReg
        Public Shared Function RegYes() As Boolean
            Return False
        End Function
    End Class

    Private NotInheritable Class frmPOSCode
        Public Shared Function setupCode() As Boolean
            Return False
        End Function
    End Class

End Class
