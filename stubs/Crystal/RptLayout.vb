' Stand-in for the Crystal Reports .rpt layout file: the plain text layout that the report stand-in
' (Engine.vb) reads in place of a designed report. There is no layout engine: a layout only names
' what the program sets and what the report shows.
'
' Format (UTF-8 text, one entry a line, INI-like):
'   ; or # at the start of a line: a comment.
'   [Report]                 the report itself; keys:
'     Title=<text>             heading printed first (default: none; the texts carry it)
'     Query=<SQL>              only for a layout that read its own table: run through the ADODB
'                              stand-in, with the logon of SetDatabaseLogon, when no data was set
'     Connection=<DSN or connection string>   where Query runs (default DSN 4Lodge)
'   [<section name>]         a section, in the order of the report (Sections(0) is the first one);
'                            the other lines of a section:
'     <object>=<default text>          a text object the code sets (txtTitle=, lblComp=Company),
'                                      printed on a line of its own
'     <object>|<caption>=<default>     a text object printed as "caption: text"
'     Row=<object>, <object>, ...      these text objects printed side by side on one line
'                                      (an object named here needs no line of its own)
'     Columns=<field>[|<heading>], ...  the details of this section: the rows of the data table,
'                                       these fields in this order (a field the data lacks is left
'                                       out; none known or "Columns=*": every field)
'     Table=<n>                the data table (Database.Tables(n)) of Columns (default: the first
'                              table holding rows)
'     Subreport=<name>         the subreport printed here (also a subreport object of that
'                              name in the section: ReportObjects(name).OpenSubreport())
'     Suppress=1               the section starts suppressed
'   [Subreport <name>]       starts a subreport (named as Subreports.Item(name) names it); the
'                            lines up to the first section are its [Report] keys, the sections after
'                            it are its own, up to the next [Subreport ...].
' "\n" in a text stands for a line break. Sections, objects and tables the layout lacks are made
' empty on first use, so the code can set any name; data tables no section shows are printed at the
' end with all their fields.
Imports System.IO
Imports System.Text

Namespace Global.CrystalDecisions.CrystalReports.Engine

    Friend Class RptLayout
        Friend Class TextDef
            Public Name As String
            Public Caption As String = ""
            Public Text As String
            Public Sub New(ByVal name As String, ByVal text As String)
                Me.Name = name
                Me.Text = text
            End Sub
        End Class

        Friend Class SectionDef
            Public Name As String
            Public Texts As New List(Of TextDef)
            Public Columns As List(Of String())    ' {field, heading}; Nothing = no details here
            Public TableIndex As Integer = -1
            Public Items As New List(Of String())  ' print order: one object a line, or a Row
            Public Subreports As New List(Of String)
            Public Suppress As Boolean
            Public Sub New(ByVal name As String)
                Me.Name = name
            End Sub

            Public Function Find(ByVal objectName As String) As TextDef
                For Each t As TextDef In Texts
                    If String.Equals(t.Name, objectName, StringComparison.OrdinalIgnoreCase) Then Return t
                Next
                Return Nothing
            End Function

            Public Function ItemOf(ByVal objectName As String) As String()
                For Each i As String() In Items
                    For Each n As String In i
                        If String.Equals(n, objectName, StringComparison.OrdinalIgnoreCase) Then Return i
                    Next
                Next
                Return Nothing
            End Function
        End Class

        Public Name As String = ""
        Public Title As String = ""
        Public Query As String = ""
        Public Connection As String = ""
        Public Sections As New List(Of SectionDef)
        Public Subreports As New List(Of RptLayout)

        Public Function AddSection(ByVal name As String) As SectionDef
            Dim s As New SectionDef(name)
            Sections.Add(s)
            Return s
        End Function

        Public Shared Function FromFile(ByVal fileName As String) As RptLayout
            Using s As Stream = File.OpenRead(fileName)
                Return FromStream(s, Path.GetFileName(fileName))
            End Using
        End Function

        Public Shared Function FromStream(ByVal s As Stream, ByVal name As String) As RptLayout
            Using r As New StreamReader(s, Encoding.UTF8)
                Return Parse(r.ReadToEnd(), name)
            End Using
        End Function

        Public Shared Function Parse(ByVal text As String, ByVal name As String) As RptLayout
            Dim main As New RptLayout
            main.Name = name
            Dim report As RptLayout = main
            Dim section As SectionDef = Nothing
            Dim lineNo As Integer = 0
            For Each raw As String In text.Replace(vbCr, "").Split(CChar(vbLf))
                lineNo += 1
                Dim line As String = raw.Trim()
                If line = "" OrElse line.StartsWith(";") OrElse line.StartsWith("#") Then Continue For
                If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                    Dim head As String = line.Substring(1, line.Length - 2).Trim()
                    If String.Equals(head, "Report", StringComparison.OrdinalIgnoreCase) Then
                        report = main
                        section = Nothing
                    ElseIf head.StartsWith("Subreport ", StringComparison.OrdinalIgnoreCase) Then
                        report = New RptLayout
                        report.Name = head.Substring(10).Trim()
                        main.Subreports.Add(report)
                        section = Nothing
                    Else
                        section = report.AddSection(head)
                    End If
                    Continue For
                End If
                Dim eq As Integer = line.IndexOf("="c)
                If eq < 1 Then Throw New FormatException(name & " line " & lineNo & ": expected key=value")
                Dim key As String = line.Substring(0, eq).Trim()
                Dim value As String = line.Substring(eq + 1).Trim().Replace("\n", vbLf)
                If section Is Nothing Then
                    Select Case key.ToLowerInvariant()
                        Case "title" : report.Title = value
                        Case "query" : report.Query = value
                        Case "connection" : report.Connection = value
                        Case Else : Throw New FormatException(name & " line " & lineNo & ": unknown report key " & key)
                    End Select
                Else
                    Select Case key.ToLowerInvariant()
                        Case "columns"
                            section.Columns = New List(Of String())
                            If value <> "*" Then
                                For Each c As String In value.Split(","c)
                                    If c.Trim() = "" Then Continue For
                                    Dim bar As Integer = c.IndexOf("|"c)
                                    If bar < 0 Then
                                        section.Columns.Add(New String() {c.Trim(), c.Trim()})
                                    Else
                                        section.Columns.Add(New String() {c.Substring(0, bar).Trim(), c.Substring(bar + 1).Trim()})
                                    End If
                                Next
                            End If
                        Case "table" : section.TableIndex = CInt(value)
                        Case "subreport" : section.Subreports.Add(value)
                        Case "row"
                            Dim names As New List(Of String)
                            For Each n As String In value.Split(","c)
                                If n.Trim() = "" Then Continue For
                                names.Add(n.Trim())
                                If section.Find(n.Trim()) Is Nothing Then section.Texts.Add(New TextDef(n.Trim(), ""))
                                section.Items.RemoveAll(Function(i) i.Length = 1 AndAlso String.Equals(i(0), n.Trim(), StringComparison.OrdinalIgnoreCase))
                            Next
                            section.Items.Add(names.ToArray())
                        Case "suppress" : section.Suppress = (value = "1" OrElse String.Equals(value, "true", StringComparison.OrdinalIgnoreCase))
                        Case Else
                            Dim bar As Integer = key.IndexOf("|"c)
                            Dim objectName As String = If(bar < 0, key, key.Substring(0, Math.Max(bar, 0)).Trim())
                            Dim t As TextDef = section.Find(objectName)
                            If t Is Nothing Then
                                t = New TextDef(objectName, "")
                                section.Texts.Add(t)
                            End If
                            t.Text = value
                            If bar >= 0 Then t.Caption = key.Substring(bar + 1).Trim()
                            If section.ItemOf(objectName) Is Nothing Then section.Items.Add(New String() {objectName})
                    End Select
                End If
            Next
            Return main
        End Function

    End Class

End Namespace
