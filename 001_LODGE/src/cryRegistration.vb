''' <summary>
''' Typed wrapper over the embedded cryRegistration.rpt layout: the registration card (sign-in
''' sheet) of a stay that the check-in forms show or e-mail.
''' </summary>
Public Class cryRegistration
    Inherits cryRoomLetter

    Public Sub New()
        MyBase.New("cryRegistration")
    End Sub
End Class
