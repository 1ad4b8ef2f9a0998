Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Base of the typed wrappers over the two room letter layouts, cryReservation.rpt and
''' cryRegistration.rpt (embedded): the layout named by the wrapper and the text objects both
''' letters share, reached by name, as the older call form sets them (r.lblComp.SetText(...)).
''' </summary>
Public MustInherit Class cryRoomLetter
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    Private ReadOnly mLayoutName As String

    Protected Sub New(ByVal layoutName As String)
        MyBase.New()
        mLayoutName = layoutName
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return mLayoutName & ".rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "LODGE." & mLayoutName & ".rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' The text object of that name in whichever section the layout puts it; a name the layout
    ''' lacks becomes a new text object of the first section.
    ''' </summary>
    Protected Function Item(ByVal name As String) As TextObject
        For Each s As Section In Me.ReportDefinition.Sections
            For Each o As ReportObject In s.ReportObjects
                If String.Equals(o.Name, name, StringComparison.OrdinalIgnoreCase) Then Return o
            Next
        Next
        Return Me.ReportDefinition.Sections(0).ReportObjects(name)
    End Function

    Public ReadOnly Property lbld() As TextObject
        Get
            Return Item("lbld")
        End Get
    End Property

    Public ReadOnly Property lblComp() As TextObject
        Get
            Return Item("lblComp")
        End Get
    End Property

    Public ReadOnly Property lblAddPh() As TextObject
        Get
            Return Item("lblAddPh")
        End Get
    End Property

    Public ReadOnly Property lblAddPo() As TextObject
        Get
            Return Item("lblAddPo")
        End Get
    End Property

    Public ReadOnly Property lblTel() As TextObject
        Get
            Return Item("lblTel")
        End Get
    End Property

    Public ReadOnly Property lblFax() As TextObject
        Get
            Return Item("lblFax")
        End Get
    End Property

    Public ReadOnly Property lblName() As TextObject
        Get
            Return Item("lblName")
        End Get
    End Property

    Public ReadOnly Property lblAdd() As TextObject
        Get
            Return Item("lblAdd")
        End Get
    End Property

    Public ReadOnly Property lblNameInv() As TextObject
        Get
            Return Item("lblNameInv")
        End Get
    End Property

    Public ReadOnly Property lblAddInv() As TextObject
        Get
            Return Item("lblAddInv")
        End Get
    End Property

    Public ReadOnly Property lblTaxInv() As TextObject
        Get
            Return Item("lblTaxInv")
        End Get
    End Property

    Public ReadOnly Property lblDear() As TextObject
        Get
            Return Item("lblDear")
        End Get
    End Property

    Public ReadOnly Property lblResNo() As TextObject
        Get
            Return Item("lblResNo")
        End Get
    End Property

    Public ReadOnly Property lblTDate() As TextObject
        Get
            Return Item("lblTDate")
        End Get
    End Property

    Public ReadOnly Property lblSDate() As TextObject
        Get
            Return Item("lblSDate")
        End Get
    End Property

    Public ReadOnly Property lblEDate() As TextObject
        Get
            Return Item("lblEDate")
        End Get
    End Property

    Public ReadOnly Property lblLOS() As TextObject
        Get
            Return Item("lblLOS")
        End Get
    End Property

    Public ReadOnly Property lblRoomNo() As TextObject
        Get
            Return Item("lblRoomNo")
        End Get
    End Property

    Public ReadOnly Property lblRoomType() As TextObject
        Get
            Return Item("lblRoomType")
        End Get
    End Property

    Public ReadOnly Property lblRate() As TextObject
        Get
            Return Item("lblRate")
        End Get
    End Property

    Public ReadOnly Property txtAC() As TextObject
        Get
            Return Item("txtAC")
        End Get
    End Property

    Public ReadOnly Property lbldep() As TextObject
        Get
            Return Item("lbldep")
        End Get
    End Property

    Public ReadOnly Property lblChIn() As TextObject
        Get
            Return Item("lblChIn")
        End Get
    End Property

    Public ReadOnly Property lblChOut() As TextObject
        Get
            Return Item("lblChOut")
        End Get
    End Property

    Public ReadOnly Property lblNotes() As TextObject
        Get
            Return Item("lblNotes")
        End Get
    End Property

    Public ReadOnly Property lblBody() As TextObject
        Get
            Return Item("lblBody")
        End Get
    End Property

    Public ReadOnly Property lblBy() As TextObject
        Get
            Return Item("lblBy")
        End Get
    End Property
End Class
