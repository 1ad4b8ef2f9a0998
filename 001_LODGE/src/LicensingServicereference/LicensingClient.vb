' Client for the ILicensing service contract: every method hands its arguments unchanged, in the
' same order, to the channel that System.ServiceModel.ClientBase builds from the endpoint the
' chosen constructor describes, and returns the service's reply as its own result. No method adds
' checks, retries, caching or conversion. The only state is the channel and its communication
' state, both held by the base class. A caller constructs the client, makes its calls, then closes
' or aborts it; the channel opens on the first call if it was not opened first. After a
' communication failure the base class puts the channel in the Faulted state, and later calls on
' that instance throw, so a fresh client is needed.
Option Strict On
Option Explicit On


Namespace LicensingServicereference
    
    ''' <summary>
    ''' DebuggerStepThroughAttribute tells the debugger to step over these members, so stepping into
    ''' a service call does not stop on the one-line forwarding bodies below.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class LicensingClient
        Inherits System.ServiceModel.ClientBase(Of LODGE.LicensingServicereference.ILicensing)
        Implements LODGE.LicensingServicereference.ILicensing
        
        ''' <summary>
        ''' Relies on the application configuration having exactly one client endpoint for the
        ''' ILicensing contract; with none or more than one, the base class throws
        ''' InvalidOperationException.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' endpointConfigurationName must match the name of a client endpoint element in
        ''' configuration, and that element supplies both the binding and the address.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Binding and behaviors still come from the named configuration endpoint while this string
        ''' replaces its address; a string that is not a valid absolute URI makes construction
        ''' throw.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, but an EndpointAddress can carry identity and headers along
        ''' with the URI.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' No configuration is read here, because the binding and address passed in fully define
        ''' the endpoint.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' The argument is serialized into the request and the result is a separate
        ''' RegistartionInfo built from the reply, so callers read the outcome from the return
        ''' value.
        ''' </summary>
        Public Function GetRegistrationNumber(ByVal objValidateVoucher As LODGE.LicensingServicereference.RegistartionInfo) As LODGE.LicensingServicereference.RegistartionInfo Implements LODGE.LicensingServicereference.ILicensing.GetRegistrationNumber
            Return MyBase.Channel.GetRegistrationNumber(objValidateVoucher)
        End Function
        
        ''' <summary>
        ''' The V2 operation uses RegistartionInformation for both argument and result, not
        ''' RegistartionInfo, and the two types cannot be swapped here.
        ''' </summary>
        Public Function GetRegistrationNumberV2(ByVal objRegistartionInformation As LODGE.LicensingServicereference.RegistartionInformation) As LODGE.LicensingServicereference.RegistartionInformation Implements LODGE.LicensingServicereference.ILicensing.GetRegistrationNumberV2
            Return MyBase.Channel.GetRegistrationNumberV2(objRegistartionInformation)
        End Function
        
        ''' <summary>
        ''' Returns the Dictionary(Of String, Boolean) exactly as the service sends it; its keys are
        ''' chosen by the service, so callers should look up keys rather than rely on their order.
        ''' </summary>
        Public Function ValidateRegistrationNumber(ByVal objValidateVoucher As LODGE.LicensingServicereference.RegistartionInfo) As System.Collections.Generic.Dictionary(Of String, Boolean) Implements LODGE.LicensingServicereference.ILicensing.ValidateRegistrationNumber
            Return MyBase.Channel.ValidateRegistrationNumber(objValidateVoucher)
        End Function
        
        ''' <summary>
        ''' Takes the same RegistartionInfo shape as LicenseMoveRequest below and returns a plain
        ''' string whose meaning is left entirely to the caller.
        ''' </summary>
        Public Function LicenseMoveStatus(ByVal objValidateVoucher As LODGE.LicensingServicereference.RegistartionInfo) As String Implements LODGE.LicensingServicereference.ILicensing.LicenseMoveStatus
            Return MyBase.Channel.LicenseMoveStatus(objValidateVoucher)
        End Function
        
        Public Function LicenseMoveRequest(ByVal objValidateVoucher As LODGE.LicensingServicereference.RegistartionInfo) As String Implements LODGE.LicensingServicereference.ILicensing.LicenseMoveRequest
            Return MyBase.Channel.LicenseMoveRequest(objValidateVoucher)
        End Function
        
        ''' <summary>
        ''' Only the voucher string travels in the request; the service fills the returned
        ''' RegistartionInfo.
        ''' </summary>
        Public Function LicenseMoveGetRegistrationDetails(ByVal VoucherNumber As String) As LODGE.LicensingServicereference.RegistartionInfo Implements LODGE.LicensingServicereference.ILicensing.LicenseMoveGetRegistrationDetails
            Return MyBase.Channel.LicenseMoveGetRegistrationDetails(VoucherNumber)
        End Function
        
        ''' <summary>
        ''' The Date comes from the service in one round trip, not from the local clock, so it does
        ''' not depend on this machine's clock setting.
        ''' </summary>
        Public Function GetUTCDate() As Date Implements LODGE.LicensingServicereference.ILicensing.GetUTCDate
            Return MyBase.Channel.GetUTCDate
        End Function
        
        ''' <summary>
        ''' Each parameterless getter in this class costs a full network round trip on every call,
        ''' since nothing here keeps the previous answer.
        ''' </summary>
        Public Function GetVersionDetails() As String Implements LODGE.LicensingServicereference.ILicensing.GetVersionDetails
            Return MyBase.Channel.GetVersionDetails
        End Function
        
        Public Function VerifyVoucherNumber(ByVal objVoucherInfo As LODGE.LicensingServicereference.VoucherInfo) As LODGE.LicensingServicereference.VoucherInfo Implements LODGE.LicensingServicereference.ILicensing.VerifyVoucherNumber
            Return MyBase.Channel.VerifyVoucherNumber(objVoucherInfo)
        End Function
        
        ''' <summary>
        ''' Five of the six arguments are strings passed by position, so swapping two of them at a
        ''' call site still compiles but sends the wrong values.
        ''' </summary>
        Public Function RegisterPOS(ByVal HDDSerialNumber As String, ByVal CompanyName As String, ByVal VoucherNumber As String, ByVal POS_Name As String, ByVal CompanyVoucherNumber As String, ByVal CompanyID As Integer) As String Implements LODGE.LicensingServicereference.ILicensing.RegisterPOS
            Return MyBase.Channel.RegisterPOS(HDDSerialNumber, CompanyName, VoucherNumber, POS_Name, CompanyVoucherNumber, CompanyID)
        End Function
        
        ''' <summary>
        ''' Sends the same six values in the same order as RegisterPOS, followed by POSType and
        ''' DeviceInfo.
        ''' </summary>
        Public Function RegisterPOSDevice(ByVal HDDSerialNumber As String, ByVal CompanyName As String, ByVal VoucherNumber As String, ByVal POS_Name As String, ByVal CompanyVoucherNumber As String, ByVal CompanyID As Integer, ByVal POSType As Integer, ByVal DeviceInfo As String) As String Implements LODGE.LicensingServicereference.ILicensing.RegisterPOSDevice
            Return MyBase.Channel.RegisterPOSDevice(HDDSerialNumber, CompanyName, VoucherNumber, POS_Name, CompanyVoucherNumber, CompanyID, POSType, DeviceInfo)
        End Function
        
        Public Function SendRegistrationInfo(ByVal VoucherNumber As String) As String Implements LODGE.LicensingServicereference.ILicensing.SendRegistrationInfo
            Return MyBase.Channel.SendRegistrationInfo(VoucherNumber)
        End Function
        
        Public Function GetLatestVersion() As String Implements LODGE.LicensingServicereference.ILicensing.GetLatestVersion
            Return MyBase.Channel.GetLatestVersion
        End Function
        
        ''' <summary>
        ''' The Integer is returned as received, and this class gives it no interpretation.
        ''' </summary>
        Public Function GetCriticalDetails() As Integer Implements LODGE.LicensingServicereference.ILicensing.GetCriticalDetails
            Return MyBase.Channel.GetCriticalDetails
        End Function
        
        Public Function POSReigstrationMail(ByVal Company_Name As String, ByVal companyVoucherNumber As String, ByVal POSVoucherNumber As String, ByVal POSName As String) As String Implements LODGE.LicensingServicereference.ILicensing.POSReigstrationMail
            Return MyBase.Channel.POSReigstrationMail(Company_Name, companyVoucherNumber, POSVoucherNumber, POSName)
        End Function
        
        ''' <summary>
        ''' Returns the PosInfo array built from the reply, and callers should not assume it holds
        ''' any elements.
        ''' </summary>
        Public Function GetRegistrationInfoExistingCustomer(ByVal objPosVouchers As LODGE.LicensingServicereference.POSVouchers) As LODGE.LicensingServicereference.PosInfo() Implements LODGE.LicensingServicereference.ILicensing.GetRegistrationInfoExistingCustomer
            Return MyBase.Channel.GetRegistrationInfoExistingCustomer(objPosVouchers)
        End Function
        
        Public Function SendMailtoMoveLicense(ByVal companyVoucherNumber As String) As String Implements LODGE.LicensingServicereference.ILicensing.SendMailtoMoveLicense
            Return MyBase.Channel.SendMailtoMoveLicense(companyVoucherNumber)
        End Function
        
        Public Function UpdateVersionNo(ByVal objValidateVoucher As LODGE.LicensingServicereference.RegistartionInfo) As String Implements LODGE.LicensingServicereference.ILicensing.UpdateVersionNo
            Return MyBase.Channel.UpdateVersionNo(objValidateVoucher)
        End Function
        
        Public Function SendMailtoCompanyNameChange(ByVal companyName As String, ByVal newCompanyName As String, ByVal companyVoucherNumber As String) As String Implements LODGE.LicensingServicereference.ILicensing.SendMailtoCompanyNameChange
            Return MyBase.Channel.SendMailtoCompanyNameChange(companyName, newCompanyName, companyVoucherNumber)
        End Function
        
        ''' <summary>
        ''' Both arguments are strings in the order VoucherNo then CompanyName, and reversing them
        ''' still compiles.
        ''' </summary>
        Public Function UpdateNewCompanyName(ByVal VoucherNo As String, ByVal CompanyName As String) As String Implements LODGE.LicensingServicereference.ILicensing.UpdateNewCompanyName
            Return MyBase.Channel.UpdateNewCompanyName(VoucherNo, CompanyName)
        End Function
        
        Public Function CompanyNameChangeStatus(ByVal VoucherNo As String) As String Implements LODGE.LicensingServicereference.ILicensing.CompanyNameChangeStatus
            Return MyBase.Channel.CompanyNameChangeStatus(VoucherNo)
        End Function
        
        Public Function SendMailtoReRegistration(ByVal companyVoucherNumber As String) As String Implements LODGE.LicensingServicereference.ILicensing.SendMailtoReRegistration
            Return MyBase.Channel.SendMailtoReRegistration(companyVoucherNumber)
        End Function
        
        Public Function GetVersionFeaturesDetails() As String Implements LODGE.LicensingServicereference.ILicensing.GetVersionFeaturesDetails
            Return MyBase.Channel.GetVersionFeaturesDetails
        End Function
        
        ''' <summary>
        ''' The seven strings, Password included, travel in a single request in the order shown, so
        ''' whatever protection they get comes from the binding of the chosen endpoint.
        ''' </summary>
        Public Function AirTimeReigstrationMail(ByVal CompanyName As String, ByVal ConpanyAddress As String, ByVal CompanyEmail As String, ByVal CompanyMobile As String, ByVal CompanyVat As String, ByVal UserNumber As String, ByVal Password As String) As String Implements LODGE.LicensingServicereference.ILicensing.AirTimeReigstrationMail
            Return MyBase.Channel.AirTimeReigstrationMail(CompanyName, ConpanyAddress, CompanyEmail, CompanyMobile, CompanyVat, UserNumber, Password)
        End Function
        
        Public Function GetSQLVersionFeaturesDetails() As String Implements LODGE.LicensingServicereference.ILicensing.GetSQLVersionFeaturesDetails
            Return MyBase.Channel.GetSQLVersionFeaturesDetails
        End Function
        
        Public Function GetSQLVersionDetails() As String Implements LODGE.LicensingServicereference.ILicensing.GetSQLVersionDetails
            Return MyBase.Channel.GetSQLVersionDetails
        End Function
        
        Public Function GetSQLLatestVersion() As String Implements LODGE.LicensingServicereference.ILicensing.GetSQLLatestVersion
            Return MyBase.Channel.GetSQLLatestVersion
        End Function
        
        Public Function AppliedForNomad(ByVal VoucherNo As String, ByVal ContactPersonName As String, ByVal ContactPersonMobile As String) As String Implements LODGE.LicensingServicereference.ILicensing.AppliedForNomad
            Return MyBase.Channel.AppliedForNomad(VoucherNo, ContactPersonName, ContactPersonMobile)
        End Function
        
        Public Function AuthorizeforNomad(ByVal VoucherNo As String) As String Implements LODGE.LicensingServicereference.ILicensing.AuthorizeforNomad
            Return MyBase.Channel.AuthorizeforNomad(VoucherNo)
        End Function
        
        ''' <summary>
        ''' Eight positional strings, so keep the call site's order in step with this signature.
        ''' </summary>
        Public Function SendMailAppliedForNomad(ByVal CompanyName As String, ByVal companyVoucherNumber As String, ByVal POSTerminals As String, ByVal ContactPerson As String, ByVal CellNumber As String, ByVal CompanyAddress As String, ByVal CompanyTelephone As String, ByVal RegisteredEmailID As String) As String Implements LODGE.LicensingServicereference.ILicensing.SendMailAppliedForNomad
            Return MyBase.Channel.SendMailAppliedForNomad(CompanyName, companyVoucherNumber, POSTerminals, ContactPerson, CellNumber, CompanyAddress, CompanyTelephone, RegisteredEmailID)
        End Function
        
        ''' <summary>
        ''' Unlike IsCreditCardAuthorized further down, which returns a String, this check returns a
        ''' Boolean.
        ''' </summary>
        Public Function IsNomadAuthorized(ByVal VoucherNo As String) As Boolean Implements LODGE.LicensingServicereference.ILicensing.IsNomadAuthorized
            Return MyBase.Channel.IsNomadAuthorized(VoucherNo)
        End Function
        
        Public Function PAYReigstrationMail(ByVal Company_Name As String, ByVal companyVoucherNumber As String, ByVal POSVoucherNumber As String, ByVal POSName As String) As String Implements LODGE.LicensingServicereference.ILicensing.PAYReigstrationMail
            Return MyBase.Channel.PAYReigstrationMail(Company_Name, companyVoucherNumber, POSVoucherNumber, POSName)
        End Function
        
        ''' <summary>
        ''' VoucherNumbers is passed as a single string; any structure inside it is set by the
        ''' caller and service, not by this class.
        ''' </summary>
        Public Function SendRegistration4PayInfo(ByVal VoucherNumbers As String) As String Implements LODGE.LicensingServicereference.ILicensing.SendRegistration4PayInfo
            Return MyBase.Channel.SendRegistration4PayInfo(VoucherNumbers)
        End Function
        
        Public Function TFMReigstrationMail(ByVal Company_Name As String, ByVal companyVoucherNumber As String, ByVal POSVoucherNumber As String, ByVal POSName As String) As String Implements LODGE.LicensingServicereference.ILicensing.TFMReigstrationMail
            Return MyBase.Channel.TFMReigstrationMail(Company_Name, companyVoucherNumber, POSVoucherNumber, POSName)
        End Function
        
        Public Function SendRegistration4TFMInfo(ByVal VoucherNumbers As String) As String Implements LODGE.LicensingServicereference.ILicensing.SendRegistration4TFMInfo
            Return MyBase.Channel.SendRegistration4TFMInfo(VoucherNumbers)
        End Function
        
        Public Function IsCreditCardAuthorized(ByVal VoucherNo As String) As String Implements LODGE.LicensingServicereference.ILicensing.IsCreditCardAuthorized
            Return MyBase.Channel.IsCreditCardAuthorized(VoucherNo)
        End Function
        
        ''' <summary>
        ''' TimeZoneDiff is forwarded unchanged as an Integer, so any adjustment of times happens on
        ''' the service side.
        ''' </summary>
        Public Function GetCompanyRegistrationDetails(ByVal VoucherNo As String, ByVal TimeZoneDiff As Integer) As LODGE.LicensingServicereference.PosInfo() Implements LODGE.LicensingServicereference.ILicensing.GetCompanyRegistrationDetails
            Return MyBase.Channel.GetCompanyRegistrationDetails(VoucherNo, TimeZoneDiff)
        End Function
    End Class
End Namespace
