' Supplies Crystal Reports' caching layer with new cryAccAllocPerformance reports through
' ICachedReport. Every setting is fixed in code: the report is always cacheable, database logon
' info is never shared, the timeout is the library's default constant, and no custom cache key is
' given. Values assigned to these properties are discarded by their empty setters.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
''' <summary>
''' The toolbox icon is read from the report.bmp resource located next to the ExportOptions type.
''' </summary>
<ToolboxBitmap(GetType(CrystalDecisions.Shared.ExportOptions), "report.bmp")> _
Public Class CachedcryAccAllocPerformance
    Inherits Component
    Implements ICachedReport
    Public Overridable Property IsCacheable() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.IsCacheable
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            '  Do nothing
        End Set
    End Property

    Public Overridable Property ShareDBLogonInfo() As Boolean Implements CrystalDecisions.ReportSource.ICachedReport.ShareDBLogonInfo
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
            '  Do nothing
        End Set
    End Property

    Public Overridable Property CacheTimeOut() As TimeSpan Implements CrystalDecisions.ReportSource.ICachedReport.CacheTimeOut
        Get
            Return CachedReportConstants.DEFAULT_TIMEOUT
        End Get
        Set(ByVal value As TimeSpan)
            '  Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Each call builds a separate report and passes on this component's Site, so the report uses
    ''' the same container services as this wrapper.
    ''' </summary>
    Public Overridable Function CreateReport() As ReportDocument Implements CrystalDecisions.ReportSource.ICachedReport.CreateReport
        Dim Report As cryAccAllocPerformance = New cryAccAllocPerformance
        Report.Site = Me.Site
        Return Report
    End Function

    ''' <summary>
    ''' Returning Nothing means no key of its own is supplied for any request.
    ''' </summary>
    Public Overridable Function GetCustomizedCacheKey(ByVal request As RequestContext) As String Implements CrystalDecisions.ReportSource.ICachedReport.GetCustomizedCacheKey
        Return Nothing
    End Function
End Class
