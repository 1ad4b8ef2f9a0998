' Stand-in for CrystalDecisions.Windows.Forms.CrystalReportViewer (Crystal Reports for .NET): a
' Windows Forms control that shows the rendered report (its texts and rows, as the export prints
' them) in a read-only text box. The toolbar switches are kept but there is no toolbar.
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource

Namespace Global.CrystalDecisions.Windows.Forms

    Public Enum ToolPanelViewType
        None = 0
        GroupTree = 1
        ParameterPanel = 2
    End Enum

    Public Class CrystalReportViewer
        Inherits System.Windows.Forms.UserControl

        Private WithEvents txtReport As System.Windows.Forms.TextBox
        Private mSource As Object
        Private mZoom As Integer = 100

        Public Sub New()
            txtReport = New System.Windows.Forms.TextBox
            txtReport.Multiline = True
            txtReport.ReadOnly = True
            txtReport.WordWrap = False
            txtReport.ScrollBars = System.Windows.Forms.ScrollBars.Both
            txtReport.Dock = System.Windows.Forms.DockStyle.Fill
            txtReport.BackColor = System.Drawing.Color.White
            txtReport.Font = New System.Drawing.Font(System.Drawing.FontFamily.GenericMonospace, 9.0F)
            txtReport.Name = "txtReport"
            Controls.Add(txtReport)
        End Sub

        ''' <summary>
        ''' A report document, a cached-report factory (its CreateReport is used) or the path of a
        ''' layout file. Reading it back gives the report document.
        ''' </summary>
        <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
        Public Property ReportSource() As Object
            Get
                Return mSource
            End Get
            Set(ByVal value As Object)
                If TypeOf value Is ICachedReport Then
                    value = CType(value, ICachedReport).CreateReport()
                ElseIf TypeOf value Is String Then
                    Dim doc As New ReportDocument
                    doc.Load(CStr(value))
                    value = doc
                End If
                mSource = value
                ShowReport()
            End Set
        End Property

        ''' <summary>Renders the report again (its own query runs again).</summary>
        Public Sub RefreshReport()
            If TypeOf mSource Is ReportDocument Then CType(mSource, ReportDocument).Refresh()
            ShowReport()
        End Sub

        Public Overrides Sub Refresh()
            ShowReport()
            MyBase.Refresh()
        End Sub

        Public Sub Zoom(ByVal zoomLevel As Integer)
            If zoomLevel < 25 Then Exit Sub
            mZoom = zoomLevel
            txtReport.Font = New System.Drawing.Font(System.Drawing.FontFamily.GenericMonospace, CSng(9.0 * mZoom / 100))
        End Sub

        Private Sub ShowReport()
            If TypeOf mSource Is ReportDocument Then
                Try
                    txtReport.Text = String.Join(vbCrLf, RptRender.Lines(CType(mSource, ReportDocument)))
                Catch ex As Exception
                    ' As the viewer does, a report that can't be read shows why instead of its pages.
                    txtReport.Text = "The report could not be shown:" & vbCrLf & ex.Message
                End Try
            Else
                txtReport.Text = ""
            End If
            txtReport.Select(0, 0)
        End Sub

        ' A page is shown, not a text being edited: entering the box selects nothing.
        Private Sub txtReport_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txtReport.Enter
            BeginInvoke(New MethodInvoker(Sub() txtReport.Select(0, 0)))
        End Sub

        Public Property ActiveViewIndex As Integer = -1
        Public Property DisplayStatusBar As Boolean = True
        Public Property ShowCloseButton As Boolean = True
        Public Property ShowCopyButton As Boolean = True
        Public Property ShowExportButton As Boolean = True
        Public Property ShowGotoPageButton As Boolean = True
        Public Property ShowGroupTreeButton As Boolean = True
        Public Property ShowLogo As Boolean = True
        Public Property ShowParameterPanelButton As Boolean = True
        Public Property ShowRefreshButton As Boolean = True
        Public Property ShowTextSearchButton As Boolean = True
        Public Property ToolPanelView As ToolPanelViewType = ToolPanelViewType.GroupTree

    End Class

End Namespace
