Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Typed wrapper over the embedded cryReservation.rpt layout: the room reservation letter
''' (a confirmation, or a quotation while no deposit is held) that the reservation forms show or
''' e-mail.
''' </summary>
Public Class cryReservation
    Inherits cryRoomLetter

    Public Sub New()
        MyBase.New("cryReservation")
    End Sub

    Public ReadOnly Property lblInv() As TextObject
        Get
            Return Item("lblInv")
        End Get
    End Property
End Class
