' Stands in for the data contracts of the licensing service reference (the part of the generated
' Reference.vb that the folder lacks): the classes that ILicensing and LicensingClient name, with the
' members the program reads and writes, in the form the WCF tooling writes them.
Option Strict On
Option Explicit On

Imports System.Runtime.Serialization

Namespace LicensingServicereference
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="CustomException", [Namespace]:="http://schemas.datacontract.org/2004/07/Licensing"),  _
     System.SerializableAttribute()>  _
    Partial Public Class CustomException
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DescriptionField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Description() As String
            Get
                Return Me.DescriptionField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DescriptionField, value) <> true) Then
                    Me.DescriptionField = value
                    Me.RaisePropertyChanged("Description")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RegistartionInfo", [Namespace]:="http://schemas.datacontract.org/2004/07/Licensing"),  _
     System.SerializableAttribute()>  _
    Partial Public Class RegistartionInfo
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AddressField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CompanyNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ContactNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HddSerialNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RegistrationNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VersionNoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VoucherNoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private emailField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private posNameCodeField As System.Collections.Generic.Dictionary(Of String, String)
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Address() As String
            Get
                Return Me.AddressField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AddressField, value) <> true) Then
                    Me.AddressField = value
                    Me.RaisePropertyChanged("Address")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CompanyName() As String
            Get
                Return Me.CompanyNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CompanyNameField, value) <> true) Then
                    Me.CompanyNameField = value
                    Me.RaisePropertyChanged("CompanyName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ContactNumber() As String
            Get
                Return Me.ContactNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ContactNumberField, value) <> true) Then
                    Me.ContactNumberField = value
                    Me.RaisePropertyChanged("ContactNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HddSerialNumber() As String
            Get
                Return Me.HddSerialNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.HddSerialNumberField, value) <> true) Then
                    Me.HddSerialNumberField = value
                    Me.RaisePropertyChanged("HddSerialNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RegistrationNumber() As String
            Get
                Return Me.RegistrationNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RegistrationNumberField, value) <> true) Then
                    Me.RegistrationNumberField = value
                    Me.RaisePropertyChanged("RegistrationNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VersionNo() As String
            Get
                Return Me.VersionNoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VersionNoField, value) <> true) Then
                    Me.VersionNoField = value
                    Me.RaisePropertyChanged("VersionNo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VoucherNo() As String
            Get
                Return Me.VoucherNoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VoucherNoField, value) <> true) Then
                    Me.VoucherNoField = value
                    Me.RaisePropertyChanged("VoucherNo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property email() As String
            Get
                Return Me.emailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.emailField, value) <> true) Then
                    Me.emailField = value
                    Me.RaisePropertyChanged("email")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property posNameCode() As System.Collections.Generic.Dictionary(Of String, String)
            Get
                Return Me.posNameCodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.posNameCodeField, value) <> true) Then
                    Me.posNameCodeField = value
                    Me.RaisePropertyChanged("posNameCode")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="RegistartionInformation", [Namespace]:="http://schemas.datacontract.org/2004/07/Licensing"),  _
     System.SerializableAttribute()>  _
    Partial Public Class RegistartionInformation
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AddressField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ApplicationTypeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CDKeysField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CompanyNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ContactNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HddSerialNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private POSNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RegistrationNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VoucherNoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private emailField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Address() As String
            Get
                Return Me.AddressField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AddressField, value) <> true) Then
                    Me.AddressField = value
                    Me.RaisePropertyChanged("Address")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ApplicationType() As String
            Get
                Return Me.ApplicationTypeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ApplicationTypeField, value) <> true) Then
                    Me.ApplicationTypeField = value
                    Me.RaisePropertyChanged("ApplicationType")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CDKeys() As String
            Get
                Return Me.CDKeysField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CDKeysField, value) <> true) Then
                    Me.CDKeysField = value
                    Me.RaisePropertyChanged("CDKeys")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CompanyName() As String
            Get
                Return Me.CompanyNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CompanyNameField, value) <> true) Then
                    Me.CompanyNameField = value
                    Me.RaisePropertyChanged("CompanyName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ContactNumber() As String
            Get
                Return Me.ContactNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ContactNumberField, value) <> true) Then
                    Me.ContactNumberField = value
                    Me.RaisePropertyChanged("ContactNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HddSerialNumber() As String
            Get
                Return Me.HddSerialNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.HddSerialNumberField, value) <> true) Then
                    Me.HddSerialNumberField = value
                    Me.RaisePropertyChanged("HddSerialNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property POSName() As String
            Get
                Return Me.POSNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.POSNameField, value) <> true) Then
                    Me.POSNameField = value
                    Me.RaisePropertyChanged("POSName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property RegistrationNumber() As String
            Get
                Return Me.RegistrationNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RegistrationNumberField, value) <> true) Then
                    Me.RegistrationNumberField = value
                    Me.RaisePropertyChanged("RegistrationNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VoucherNo() As String
            Get
                Return Me.VoucherNoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VoucherNoField, value) <> true) Then
                    Me.VoucherNoField = value
                    Me.RaisePropertyChanged("VoucherNo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property email() As String
            Get
                Return Me.emailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.emailField, value) <> true) Then
                    Me.emailField = value
                    Me.RaisePropertyChanged("email")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="VoucherInfo", [Namespace]:="http://schemas.datacontract.org/2004/07/Licensing"),  _
     System.SerializableAttribute()>  _
    Partial Public Class VoucherInfo
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CompanyNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VoucherNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private isValidVoucherField As Boolean
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private isVoucherSoldField As Boolean
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CompanyName() As String
            Get
                Return Me.CompanyNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CompanyNameField, value) <> true) Then
                    Me.CompanyNameField = value
                    Me.RaisePropertyChanged("CompanyName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VoucherNumber() As String
            Get
                Return Me.VoucherNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VoucherNumberField, value) <> true) Then
                    Me.VoucherNumberField = value
                    Me.RaisePropertyChanged("VoucherNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property isValidVoucher() As Boolean
            Get
                Return Me.isValidVoucherField
            End Get
            Set
                If (Me.isValidVoucherField.Equals(value) <> true) Then
                    Me.isValidVoucherField = value
                    Me.RaisePropertyChanged("isValidVoucher")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property isVoucherSold() As Boolean
            Get
                Return Me.isVoucherSoldField
            End Get
            Set
                If (Me.isVoucherSoldField.Equals(value) <> true) Then
                    Me.isVoucherSoldField = value
                    Me.RaisePropertyChanged("isVoucherSold")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="POSVouchers", [Namespace]:="http://schemas.datacontract.org/2004/07/Licensing"),  _
     System.SerializableAttribute()>  _
    Partial Public Class POSVouchers
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AddressField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CompanyNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ContactNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private HddSerialNumberField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private PosInfoField As LODGE.LicensingServicereference.PosInfo()
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private VoucherNoField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private emailField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property Address() As String
            Get
                Return Me.AddressField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AddressField, value) <> true) Then
                    Me.AddressField = value
                    Me.RaisePropertyChanged("Address")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CompanyName() As String
            Get
                Return Me.CompanyNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.CompanyNameField, value) <> true) Then
                    Me.CompanyNameField = value
                    Me.RaisePropertyChanged("CompanyName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property ContactNumber() As String
            Get
                Return Me.ContactNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ContactNumberField, value) <> true) Then
                    Me.ContactNumberField = value
                    Me.RaisePropertyChanged("ContactNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property HddSerialNumber() As String
            Get
                Return Me.HddSerialNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.HddSerialNumberField, value) <> true) Then
                    Me.HddSerialNumberField = value
                    Me.RaisePropertyChanged("HddSerialNumber")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property PosInfo() As LODGE.LicensingServicereference.PosInfo()
            Get
                Return Me.PosInfoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.PosInfoField, value) <> true) Then
                    Me.PosInfoField = value
                    Me.RaisePropertyChanged("PosInfo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property VoucherNo() As String
            Get
                Return Me.VoucherNoField
            End Get
            Set
                If (Object.ReferenceEquals(Me.VoucherNoField, value) <> true) Then
                    Me.VoucherNoField = value
                    Me.RaisePropertyChanged("VoucherNo")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property email() As String
            Get
                Return Me.emailField
            End Get
            Set
                If (Object.ReferenceEquals(Me.emailField, value) <> true) Then
                    Me.emailField = value
                    Me.RaisePropertyChanged("email")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="PosInfo", [Namespace]:="http://schemas.datacontract.org/2004/07/Licensing"),  _
     System.SerializableAttribute()>  _
    Partial Public Class PosInfo
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private POS_CodeField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private POS_NameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private voucherNumberField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property POS_Code() As String
            Get
                Return Me.POS_CodeField
            End Get
            Set
                If (Object.ReferenceEquals(Me.POS_CodeField, value) <> true) Then
                    Me.POS_CodeField = value
                    Me.RaisePropertyChanged("POS_Code")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property POS_Name() As String
            Get
                Return Me.POS_NameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.POS_NameField, value) <> true) Then
                    Me.POS_NameField = value
                    Me.RaisePropertyChanged("POS_Name")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property voucherNumber() As String
            Get
                Return Me.voucherNumberField
            End Get
            Set
                If (Object.ReferenceEquals(Me.voucherNumberField, value) <> true) Then
                    Me.voucherNumberField = value
                    Me.RaisePropertyChanged("voucherNumber")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
End Namespace
