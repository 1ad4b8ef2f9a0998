''' <summary>
''' Ties the embedded report definition LODGE.cryAccAllocPerformance.rpt to a typed ReportClass,
''' which CachedcryAccAllocPerformance.CreateReport builds on each call. The resource names and
''' generator flag are fixed, and assigned values are ignored. Seven read-only properties return
''' sections of the loaded definition by their position in ReportDefinition.Sections.
''' </summary>
Public Class cryAccAllocPerformance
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
            Return "cryAccAllocPerformance.rpt"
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
    ''' The LODGE prefix qualifies the embedded resource, so renaming the .rpt or its namespace
    ''' means changing this string as well.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "LODGE.cryAccAllocPerformance.rpt"
        End Get
        Set(ByVal value As String)
            '  Do nothing
        End Set
    End Property

    ''' <summary>
    ''' The numbers in the property names do not follow collection order. For example, Section8
    ''' reads index 0, Section6 reads index 1 and Section2 reads index 2. Only the index chooses the
    ''' section, so reordering sections in the .rpt changes what each property returns. These
    ''' attributes keep the properties out of designer serialization and the property grid.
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
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    ''' <summary>
    ''' Section10 reads index 3, coming after Section2, so the number in a name says nothing about
    ''' where the section sits.
    ''' </summary>
    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), Global.System.ComponentModel.BrowsableAttribute(false)> _
    Public ReadOnly Property Section10() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), Global.System.ComponentModel.BrowsableAttribute(false)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), Global.System.ComponentModel.BrowsableAttribute(false)> _
    Public ReadOnly Property Section9() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(5)
        End Get
    End Property

    ''' <summary>
    ''' Section7 reads index 6, the highest position any property here uses.
    ''' </summary>
    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden), Global.System.ComponentModel.BrowsableAttribute(false)> _
    Public ReadOnly Property Section7() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(6)
        End Get
    End Property


End Class
