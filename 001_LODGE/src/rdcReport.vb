Option Strict Off
Option Explicit On
Imports CrystalDecisions.CrystalReports.Engine
' Stands in for the VB6 Crystal report designers of the legacy Reports window (frmReports: the outstanding
' deposits and the transactions reports), which are not in the tree: a report whose heading texts are members,
' as the designers had them (txtCompanyName, txtTitle), above the rows the window gives its table.
Friend Class rdcReport
	Inherits ReportDocument

	Public ReadOnly txtCompanyName As TextObject
	Public ReadOnly txtTitle As TextObject

	Public Sub New(ByVal Title As String)
		MyBase.New()
		txtCompanyName = CType(ReportDefinition.Sections("Section1").ReportObjects("txtCompanyName"), TextObject)
		txtTitle = CType(ReportDefinition.Sections("Section1").ReportObjects("txtTitle"), TextObject)
		txtTitle.Text = Title
	End Sub
End Class
