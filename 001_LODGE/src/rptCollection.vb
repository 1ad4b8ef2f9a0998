Option Strict Off
Option Explicit On
' Stands in for the VB6 DataReport designers of the legacy Reports window (frmReports: the daily, weekly,
' monthly, yearly and periodic collections of rooms, restaurant, bar and pool, and its VAT report) and of the main
' window's reservation confirmation, which are not in the tree: a report window titled after its collection,
' holding the labels the window fills by name (Section4 the heading, Section5 the totals) above the rows of the
' recordset the window gives it.
Friend Class rptCollection
	Inherits MSDataReportLib.DataReport

	Public Sub New(ByVal Title As String, ByVal HeadingLabels As String, Optional ByVal TotalLabels As String = "")
		MyBase.New()
		Me.Text = Title
		Sections.Add(NewSection("Section4", HeadingLabels))
		Sections.Add(NewSection("Section5", TotalLabels))
	End Sub

	''' <summary>A section holding one report label for each name in the comma-separated list.</summary>
	Private Shared Function NewSection(ByVal Name As String, ByVal Labels As String) As MSDataReportLib.Section
		Dim lbl As String
		NewSection = New MSDataReportLib.Section(Name)
		For Each lbl In Split(Labels, ",")
			If lbl <> "" Then NewSection.Controls.Add(New MSDataReportLib.RptLabel(lbl))
		Next
	End Function
End Class
