Option Strict Off
Option Explicit On
''' <summary>
''' Stands in for the program's missing socket helper modSocketIP: the computer name and the IP
''' address of this PC, which the terminal checks compare with POS.POS_IPAddress. It is a class
''' so that its GetIPAddress does not clash with LicenseMgmt.GetIPAddress, which other forms call
''' unqualified.
''' </summary>
Friend NotInheritable Class modSocketIP

    Public Shared Function GetComputerNameAPI() As String
        Return modUtilities.GetComputerNameAPI()
    End Function

    Public Shared Function GetIPAddress() As String
        Return LicenseMgmt.GetIPAddress()
    End Function

End Class
