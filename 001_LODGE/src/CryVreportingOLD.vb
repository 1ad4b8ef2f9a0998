' Exposes the embedded layout CryVreportingOLD.rpt as a typed ReportClass and adds typed accessors
' for seven named text objects on that layout. Header fields are found in Section1 (index 0) and
' the sales totals in Section6 (index 3), each looked up by object name on every read. Callers
' fetch a TextObject this way and set its text directly. A companion component implements
' ICachedReport with fixed settings and creates one new report per request, sharing its Site.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel


Public Class CryVreportingOLD
    Inherits ReportClass

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Setter ignored, so the report always resolves this resource name.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "CryVreportingOLD.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Namespace-qualified form of ResourceName; both strings must change together if the .rpt file
    ''' is renamed.
    ''' </summary>
    Public Overrides Property FullResourceName As String
        Get
            Return "LODGE.CryVreportingOLD.rpt"
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(2)
        End Get
    End Property

    ''' <summary>
    ''' Index 3 is the fourth section, though the property is named Section6. The txtInSales,
    ''' txtExSales, txtTaxSales, txtVatSales and txtNonTaxSales accessors below all depend on this
    ''' mapping.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section6() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section7() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(4)
        End Get
    End Property


    ' The objects that the old VAT report sets in the older call form (x.txtInSales.SetText(...)).

    Public ReadOnly Property txtCompanyName() As TextObject
        Get
            ' Looks the object up by name in the first section and casts it with CType. If the
            ' layout holds a non-text object under this name, the cast throws
            ' InvalidCastException.
            Return CType(Section1.ReportObjects("txtCompanyName"), TextObject)
        End Get
    End Property

    Public ReadOnly Property txtFilter() As TextObject
        Get
            ' Same lookup as txtCompanyName, also in the first section. Renaming the object in the
            ' layout requires changing this string.
            Return CType(Section1.ReportObjects("txtFilter"), TextObject)
        End Get
    End Property

    Public ReadOnly Property txtInSales() As TextObject
        Get
            ' Resolves through Section6, that is ReportDefinition.Sections(3), then finds the
            ' object named txtInSales. Nothing is cached, so each read repeats both steps.
            Return CType(Section6.ReportObjects("txtInSales"), TextObject)
        End Get
    End Property

    Public ReadOnly Property txtExSales() As TextObject
        Get
            Return CType(Section6.ReportObjects("txtExSales"), TextObject)
        End Get
    End Property

    Public ReadOnly Property txtTaxSales() As TextObject
        Get
            ' The name string must match the layout's object name exactly, or the lookup does not
            ' return this field.
            Return CType(Section6.ReportObjects("txtTaxSales"), TextObject)
        End Get
    End Property

    Public ReadOnly Property txtVatSales() As TextObject
        Get
            Return CType(Section6.ReportObjects("txtVatSales"), TextObject)
        End Get
    End Property

    Public ReadOnly Property txtNonTaxSales() As TextObject
        Get
            ' Last of the five sales fields read from the fourth section. Moving the object to
            ' another section in the layout means changing Section6 here.
            Return CType(Section6.ReportObjects("txtNonTaxSales"), TextObject)
        End Get
    End Property

End Class
'''<summary>
''' Represents the cached version of the strongly-typed ReportDocument class.
'''</summary>
<ToolboxBitmap(GetType(ExportOptions), "report.bmp")> _
Public Class CachedCryVreportingOLD
    Inherits Component
    Implements ICachedReport

    Public Sub New()
    End Sub

    Public Overridable Overloads Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overridable Overloads Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Returns the library default on each read; assignments are discarded.
    ''' </summary>
    Public Overridable Overloads Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' A new report per call, sited alongside this component; the typed text accessors above then
    ''' work on that instance.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
        Dim rpt As CryVreportingOLD = New CryVreportingOLD()
        rpt.Site = Me.Site
        Return rpt
    End Function

    ''' <summary>
    ''' Supplies no custom cache key, whatever the request.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
        Return Nothing
    End Function

End Class
