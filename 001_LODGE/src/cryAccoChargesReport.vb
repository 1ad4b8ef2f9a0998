''' <summary>
''' Ties the embedded report definition LODGE.cryAccoChargesReport.rpt to a typed ReportClass, which
''' CachedcryAccoChargesReport.CreateReport builds on each call. The resource names and generator
''' flag are fixed, and assigned values are ignored. Five read-only properties return sections of
''' the loaded definition by position.
''' </summary>
Public Class cryAccoChargesReport
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Public Sub New()
        MyBase.New()
    End Sub


    ''' <summary>
    ''' Returns the short file name. It has to stay in step with FullResourceName and with the name
    ''' of the embedded .rpt.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "cryAccoChargesReport.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing 
        End Set
    End Property

    ''' <summary>
    ''' This is always True, and the empty setter discards any value assigned.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            '  Do nothing 
        End Set
    End Property

    ''' <summary>
    ''' The LODGE prefix qualifies the embedded resource, so renaming the .rpt means changing this
    ''' string as well.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "LODGE.cryAccoChargesReport.rpt"
        End Get
        Set(ByVal value As String)
            '  Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Here the names line up with positions: SectionN reads index N minus 1, so Section1 reads
    ''' index 0. The attributes hide these properties from designer serialization and the property
    ''' grid.
    ''' </summary>
    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), Global.System.ComponentModel.BrowsableAttribute(false)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    ''' <summary>
    ''' Section2 reads index 1. Adding or removing sections in the .rpt shifts which section each
    ''' index returns.
    ''' </summary>
    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), Global.System.ComponentModel.BrowsableAttribute(false)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), Global.System.ComponentModel.BrowsableAttribute(false)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), Global.System.ComponentModel.BrowsableAttribute(false)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    ''' <summary>
    ''' Section5 reads index 4, the highest position read here.
    ''' </summary>
    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), Global.System.ComponentModel.BrowsableAttribute(false)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

End Class
