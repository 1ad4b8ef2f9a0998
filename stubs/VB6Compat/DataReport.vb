' Stand-in for MSDataReportLib (the VB6 DataReport library, not available here), as frmReports drives it:
' a report window over a recordset (DataSource), its sections by name with their controls counted from 1, the
' report labels (RptLabel) whose Caption the form sets, Refresh and a modal Show (which reads the report first when
' nothing has refreshed it, as a DataReport's Show does).
Namespace Global.MSDataReportLib

    Public Class RptLabel
        Public Name As String
        Public Caption As String

        Public Sub New(ByVal Name As String, Optional ByVal Caption As String = "")
            Me.Name = Name
            Me.Caption = Caption
        End Sub
    End Class

    ' The controls of a section, counted from 1 as in VB6.
    Public Class Controls
        Private ReadOnly list As New List(Of Object)

        Public ReadOnly Property Count() As Integer
            Get
                Return list.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Object) As Object
            Get
                Return list(CInt(Index) - 1)
            End Get
        End Property

        Public Sub Add(ByVal Control As Object)
            list.Add(Control)
        End Sub
    End Class

    Public Class Section
        Public ReadOnly Name As String
        Public ReadOnly Controls As New Controls

        Public Sub New(ByVal Name As String)
            Me.Name = Name
        End Sub
    End Class

    Public Class Sections
        Friend ReadOnly list As New List(Of Section)

        Default Public ReadOnly Property Item(ByVal Index As Object) As Section
            Get
                If TypeOf Index Is String Then Return list.First(Function(s) String.Equals(s.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                Return list(CInt(Index) - 1)
            End Get
        End Property

        Public Sub Add(ByVal Section As Section)
            list.Add(Section)
        End Sub
    End Class

    ' The report: its sections' labels at the top, the recordset's rows below them.
    Public Class DataReport
        Inherits Form

        Public DataSource As Object
        Public ReadOnly Sections As New Sections
        Private ReadOnly labels As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True}
        Private ReadOnly grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
        Private refreshed As Boolean

        Public Sub New()
            Controls.Add(grid)
            Controls.Add(labels)
        End Sub

        ' Reads the labels' captions and the recordset's rows into the window.
        Public Overrides Sub Refresh()
            refreshed = True
            labels.Controls.Clear()
            For Each sec As Section In Sections.list
                For c As Integer = 1 To sec.Controls.Count
                    If TypeOf sec.Controls(c) Is RptLabel Then labels.Controls.Add(New Label With {.AutoSize = True, .Text = CType(sec.Controls(c), RptLabel).Caption})
                Next
            Next
            grid.Columns.Clear()
            grid.Rows.Clear()
            If DataSource IsNot Nothing Then
                For f As Integer = 0 To DataSource.Fields.Count - 1
                    grid.Columns.Add(CStr(DataSource.Fields(f).Name), CStr(DataSource.Fields(f).Name))
                Next
                Do While Not DataSource.EOF
                    Dim values(DataSource.Fields.Count - 1) As Object
                    For f As Integer = 0 To DataSource.Fields.Count - 1
                        values(f) = DataSource.Fields(f).Value
                    Next
                    grid.Rows.Add(values)
                    DataSource.MoveNext()
                Loop
            End If
            MyBase.Refresh()
        End Sub

        Public Overloads Sub Show(ByVal Modal As Integer)
            If Not refreshed Then Refresh()
            If Modal = 1 Then ShowDialog() Else Show()
        End Sub
    End Class

End Namespace
