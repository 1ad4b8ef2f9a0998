''' <summary>
''' Ties the embedded report definition LODGE.cryBillingDB.rpt to a typed ReportClass, which
''' CachedcryBillingDB.CreateReport builds on each call. The resource names and generator flag are
''' fixed, and assigned values are ignored. Six read-only properties return sections of the loaded
''' definition by their position in ReportDefinition.Sections.
''' </summary>
Public Class cryBillingDB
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
            Return "cryBillingDB.rpt"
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
            Return "LODGE.cryBillingDB.rpt"
        End Get
        Set(ByVal value As String)
            '  Do nothing
        End Set
    End Property

    ''' <summary>
    ''' The numbers in the names do not match positions: Section8 reads index 0, Section6 reads
    ''' index 1 and Section10 reads index 2. Only the index chooses the section. The attributes hide
    ''' these properties from designer serialization and the property grid.
    ''' </summary>
    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), Global.System.ComponentModel.BrowsableAttribute(false)> _
    Public ReadOnly Property Section8() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), Global.System.ComponentModel.BrowsableAttribute(false)> _
    Public ReadOnly Property Section6() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), Global.System.ComponentModel.BrowsableAttribute(false)> _
    Public ReadOnly Property Section10() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    ''' <summary>
    ''' Section1 reads index 3, not index 0, because it comes fourth in the definition's order.
    ''' </summary>
    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), Global.System.ComponentModel.BrowsableAttribute(false)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), Global.System.ComponentModel.BrowsableAttribute(false)> _
    Public ReadOnly Property Section9() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    ''' <summary>
    ''' Section7 reads index 5, the highest position read here. Adding or removing sections in the
    ''' .rpt shifts these mappings.
    ''' </summary>
    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), Global.System.ComponentModel.BrowsableAttribute(false)> _
    Public ReadOnly Property Section7() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property


End Class
