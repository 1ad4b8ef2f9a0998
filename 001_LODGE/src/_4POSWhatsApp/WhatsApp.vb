Option Strict Off
Option Explicit On
Imports System.Configuration
''' <summary>
''' Stands in for the maker's WhatsApp library (_4POSWhatsApp): whether this hotel may share
''' reports over WhatsApp, its WhatsApp number and voucher, and the upload of a report file to
''' the WhatsApp file server (appSetting WhatsAppUploadUrl) before the link is sent. The module
''' is in the global namespace, so the forms reach its members with or without the import.
''' </summary>
Public Module _4POSWhatsApp

    Public WMobileNo As String = ""
    Public WCountryCode As String = ""
    Public WVoucherNo As String = ""

    ''' <summary>
    ''' True when CompanyExt says the hotel is authorised for WhatsApp; also loads the country
    ''' code, mobile number and server voucher that the share button sends with.
    ''' </summary>
    Public Function CheckWhatsAppStatus() As Boolean
        Try
            Dim rs As ADODB.Recordset = LODGE.modRecordSet.getRS("SELECT IsNull(Company_IsAuthorizedForWhatsApp,0) AS Company_IsAuthorizedForWhatsApp, IsNull(Company_WhatsAppCountryCode,'') AS Company_WhatsAppCountryCode, IsNull(Company_WhatsAppMobileNo,'') AS Company_WhatsAppMobileNo, IsNull(Company_VNO,'') AS Company_VNO FROM CompanyExt")
            If rs.EOF Or rs.BOF Then Return False
            WCountryCode = CStr(rs.Fields("Company_WhatsAppCountryCode").Value)
            WMobileNo = CStr(rs.Fields("Company_WhatsAppMobileNo").Value)
            WVoucherNo = CStr(rs.Fields("Company_VNO").Value)
            Return CBool(rs.Fields("Company_IsAuthorizedForWhatsApp").Value)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Uploads the file into the hotel's WhatsApp folder on the file server and returns its link,
    ''' or "" when the upload fails.
    ''' </summary>
    Public Function Uploadfile(ByVal FilePath As String) As String
        Dim url As String = ConfigurationManager.AppSettings("WhatsAppUploadUrl") & WVoucherNo & "/WhatsApp/" & IO.Path.GetFileName(FilePath)
        Try
            Using client As New Net.WebClient
                client.UploadFile(url, "PUT", FilePath)
            End Using
            Return url
        Catch ex As Exception
            Return ""
        End Try
    End Function

End Module

Namespace Global.POSWhatsApp

    ''' <summary>
    ''' Sends a WhatsApp template message through the WhatsApp service (appSetting
    ''' WhatsAppMessageUrl): the number, the template name and its comma-separated parameters.
    ''' </summary>
    Public Class WhatsApp

        Public Function SendMessage(ByVal MobileNo As String, ByVal TemplateName As String, ByVal Parameters As String) As Boolean
            Try
                Dim values As New Collections.Specialized.NameValueCollection
                values.Add("mobile", MobileNo)
                values.Add("template", TemplateName)
                values.Add("params", Parameters)
                Using client As New Net.WebClient
                    client.UploadValues(ConfigurationManager.AppSettings("WhatsAppMessageUrl"), "POST", values)
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

    End Class

End Namespace
