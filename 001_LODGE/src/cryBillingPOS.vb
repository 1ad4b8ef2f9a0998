Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel


''' <summary>
''' Typed wrapper over the embedded cryBillingPOS layout: the accommodation invoice printed at check-out (nightly charges in Subreport1). Its section
''' properties read that layout's sections directly by position.
''' </summary>
Public Class cryBillingPOS
    Inherits ReportClass

    Public Sub New()
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "cryBillingPOS.rpt"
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

    Public Overrides Property FullResourceName As String
        Get
            ' The namespace-qualified name the .rpt is embedded under.
            Return "LODGE.cryBillingPOS.rpt"
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return ReportDefinition.Sections(4)
        End Get
    End Property

    ' The objects that the code sets in the older call form (Report.lblX.SetText(...)).

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property lblComp() As TextObject
        Get
            Return CType(Section2.ReportObjects("lblComp"), TextObject)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property lblAdd() As TextObject
        Get
            Return CType(Section2.ReportObjects("lblAdd"), TextObject)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property lblPh() As TextObject
        Get
            Return CType(Section2.ReportObjects("lblPh"), TextObject)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property lblVat() As TextObject
        Get
            Return CType(Section2.ReportObjects("lblVat"), TextObject)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property lblInv() As TextObject
        Get
            Return CType(Section2.ReportObjects("lblInv"), TextObject)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property lblGID() As TextObject
        Get
            Return CType(Section3.ReportObjects("lblGID"), TextObject)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property lblRN() As TextObject
        Get
            Return CType(Section3.ReportObjects("lblRN"), TextObject)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property lblT() As TextObject
        Get
            Return CType(Section3.ReportObjects("lblT"), TextObject)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property lblRTNO() As TextObject
        Get
            Return CType(Section3.ReportObjects("lblRTNO"), TextObject)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property lbld() As TextObject
        Get
            Return CType(Section3.ReportObjects("lbld"), TextObject)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property lblRate() As TextObject
        Get
            Return CType(Section3.ReportObjects("lblRate"), TextObject)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property lblLOS() As TextObject
        Get
            Return CType(Section3.ReportObjects("lblLOS"), TextObject)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property lblGName() As TextObject
        Get
            Return CType(Section3.ReportObjects("lblGName"), TextObject)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property lblGAdd() As TextObject
        Get
            Return CType(Section3.ReportObjects("lblGAdd"), TextObject)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property lblGNameInv() As TextObject
        Get
            Return CType(Section3.ReportObjects("lblGNameInv"), TextObject)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property lblGAddInv() As TextObject
        Get
            Return CType(Section3.ReportObjects("lblGAddInv"), TextObject)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property lblGTaxInv() As TextObject
        Get
            Return CType(Section3.ReportObjects("lblGTaxInv"), TextObject)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property lblA() As TextObject
        Get
            Return CType(Section4.ReportObjects("lblA"), TextObject)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property lblDepo() As TextObject
        Get
            Return CType(Section4.ReportObjects("lblDepo"), TextObject)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property lblC() As TextObject
        Get
            Return CType(Section4.ReportObjects("lblC"), TextObject)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property txtTax() As TextObject
        Get
            Return CType(Section4.ReportObjects("txtTax"), TextObject)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property lblTax() As TextObject
        Get
            Return CType(Section4.ReportObjects("lblTax"), TextObject)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property lblTOT() As TextObject
        Get
            Return CType(Section4.ReportObjects("lblTOT"), TextObject)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property txtNotes() As TextObject
        Get
            Return CType(Section4.ReportObjects("txtNotes"), TextObject)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property txtCash() As TextObject
        Get
            Return CType(Section5.ReportObjects("txtCash"), TextObject)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property txtCC() As TextObject
        Get
            Return CType(Section5.ReportObjects("txtCC"), TextObject)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property txtDC() As TextObject
        Get
            Return CType(Section5.ReportObjects("txtDC"), TextObject)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property txtCh() As TextObject
        Get
            Return CType(Section5.ReportObjects("txtCh"), TextObject)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property txtTender() As TextObject
        Get
            Return CType(Section5.ReportObjects("txtTender"), TextObject)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property txtChange() As TextObject
        Get
            Return CType(Section5.ReportObjects("txtChange"), TextObject)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Subreport1() As SubreportObject
        Get
            Return CType(Section1.ReportObjects("Subreport1"), SubreportObject)
        End Get
    End Property

End Class
