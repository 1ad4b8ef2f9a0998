' Stand-in for the Crystal Reports rendering and export engine: turns a report document (its texts,
' sections and data rows) into plain text lines, pages of those lines, and the files that export
' and print write (a PDF written here, no library; other formats as text). Also reads the data the
' program gives (ADODB recordset, late-bound; DataTable; DataSet; DataView) and runs a layout's
' own query. No layout engine.
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports CrystalDecisions.Shared

Namespace Global.CrystalDecisions.CrystalReports.Engine

    Friend NotInheritable Class RptData
        Private Sub New()
        End Sub

        ''' <summary>A copy of the rows; a recordset is read through a clone (or rewound and put back).</summary>
        Public Shared Function ToTable(ByVal source As Object) As DataTable
            If source Is Nothing OrElse TypeOf source Is DBNull Then Return Nothing
            If TypeOf source Is DataTable Then Return CType(source, DataTable).Copy()
            If TypeOf source Is DataSet Then
                If CType(source, DataSet).Tables.Count = 0 Then Return New DataTable
                Return CType(source, DataSet).Tables(0).Copy()
            End If
            If TypeOf source Is DataView Then Return CType(source, DataView).ToTable()
            If TypeOf source Is IDataReader Then
                Dim t As New DataTable
                t.Load(CType(source, IDataReader))
                Return t
            End If
            Return FromRecordset(source)
        End Function

        Private Shared Function FromRecordset(ByVal rs As Object) As DataTable
            Dim t As New DataTable
            Dim fields As Object = rs.Fields
            Dim n As Integer = fields.Count
            Dim i As Integer
            For i = 0 To n - 1
                Dim name As String = CStr(fields(i).Name)
                Dim unique As String = name
                Dim k As Integer = 1
                Do While t.Columns.Contains(unique)
                    unique = name & k
                    k += 1
                Loop
                t.Columns.Add(unique, GetType(Object))
            Next
            Dim reader As Object = Nothing
            Dim putBack As Object = Nothing
            Try
                reader = rs.Clone()
            Catch
                reader = Nothing
            End Try
            If reader Is Nothing Then
                reader = rs
                Try
                    putBack = rs.AbsolutePosition
                Catch
                    putBack = Nothing
                End Try
            End If
            If Not (reader.BOF And reader.EOF) Then
                reader.MoveFirst()
                Do While Not reader.EOF
                    Dim values(n - 1) As Object
                    For i = 0 To n - 1
                        values(i) = reader.Fields(i).Value
                        If values(i) Is Nothing Then values(i) = DBNull.Value
                    Next
                    t.Rows.Add(values)
                    reader.MoveNext()
                Loop
            End If
            If reader Is rs Then
                Try
                    If putBack IsNot Nothing AndAlso CInt(putBack) > 0 Then rs.AbsolutePosition = putBack Else rs.MoveFirst()
                Catch
                End Try
            Else
                Try
                    reader.Close()
                Catch
                End Try
            End If
            Return t
        End Function

        ''' <summary>The text of a value the program sets; an ADODB field gives its value.</summary>
        Public Shared Function AsText(ByVal value As Object) As String
            If value IsNot Nothing AndAlso value.GetType().FullName = "ADODB.Field" Then value = CallByName(value, "Value", CallType.Get)
            Return Cell(value)
        End Function

        Public Shared Function Cell(ByVal value As Object) As String
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
            If TypeOf value Is Date Then
                Dim d As Date = CDate(value)
                If d.TimeOfDay = TimeSpan.Zero Then Return d.ToString("yyyy/MM/dd", CultureInfo.InvariantCulture)
                Return d.ToString("yyyy/MM/dd HH:mm", CultureInfo.InvariantCulture)
            End If
            If TypeOf value Is Decimal OrElse TypeOf value Is Double OrElse TypeOf value Is Single Then
                Return CDec(value).ToString("#,##0.00", CultureInfo.InvariantCulture)
            End If
            If TypeOf value Is Byte() Then Return "(" & CType(value, Byte()).Length & " bytes)"
            Return CStr(value)
        End Function

        Public Shared Function IsNumber(ByVal value As Object) As Boolean
            Return TypeOf value Is Decimal OrElse TypeOf value Is Double OrElse TypeOf value Is Single OrElse
                TypeOf value Is Integer OrElse TypeOf value Is Long OrElse TypeOf value Is Short OrElse
                TypeOf value Is Byte OrElse TypeOf value Is UInteger OrElse TypeOf value Is ULong OrElse
                TypeOf value Is UShort OrElse TypeOf value Is SByte
        End Function

        ''' <summary>
        ''' Runs the layout's own query when its first table holds no data: on the program's open
        ''' connection when Connection=@name names a program global, else on a DSN / connection string
        ''' (default DSN 4Lodge) opened with the logon set by SetDatabaseLogon.
        ''' </summary>
        Public Shared Sub RunQuery(ByVal doc As ReportDocument)
            Dim layout As RptLayout = doc.Layout
            If layout.Query = "" Then Exit Sub
            Dim table As Table = doc.Database.Tables(0)
            If table.Data IsNot Nothing Then Exit Sub
            Dim cn As Object = Nothing
            Dim own As Boolean = False
            If layout.Connection.StartsWith("@") Then
                cn = ProgramGlobal(doc.GetType().Assembly, layout.Connection.Substring(1))
                If cn Is Nothing Then Throw New InvalidOperationException(doc.Name & ": the program has no open connection " & layout.Connection)
            Else
                Dim t As Type = Type.GetType("ADODB.Connection, ADODB")
                If t Is Nothing Then Throw New InvalidOperationException(doc.Name & ": ADODB is not loaded, the report's query can't run")
                cn = Activator.CreateInstance(t)
                cn.Open(IIf(layout.Connection = "", "4Lodge", layout.Connection), doc.LogonUser, doc.LogonPassword)
                own = True
            End If
            Try
                Dim rs As Object = cn.Execute(layout.Query)
                table.Data = ToTable(rs)
                table.Queried = True
                rs.Close()
            Finally
                If own Then cn.Close()
            End Try
        End Sub

        ''' <summary>A Public Shared field or property of that name in the program (the report class's assembly).</summary>
        Private Shared Function ProgramGlobal(ByVal asm As Reflection.Assembly, ByVal name As String) As Object
            Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static Or Reflection.BindingFlags.IgnoreCase
            Dim types() As Type
            Try
                types = asm.GetTypes()
            Catch ex As Reflection.ReflectionTypeLoadException
                types = ex.Types
            End Try
            For Each t As Type In types
                If t Is Nothing Then Continue For
                Dim f As Reflection.FieldInfo = t.GetField(name, flags)
                If f IsNot Nothing Then Return f.GetValue(Nothing)
                Dim p As Reflection.PropertyInfo = t.GetProperty(name, flags)
                If p IsNot Nothing AndAlso p.GetIndexParameters().Length = 0 Then Return p.GetValue(Nothing, Nothing)
            Next
            Return Nothing
        End Function
    End Class

    Friend NotInheritable Class RptRender
        Private Sub New()
        End Sub

        Private Const MaxCell As Integer = 40
        Private Const RowCell As Integer = 20

        ''' <summary>The report as text lines: title, then each section that is not suppressed (its texts, its rows, its subreport).</summary>
        Public Shared Function Lines(ByVal doc As ReportDocument) As List(Of String)
            Dim result As New List(Of String)
            Render(doc, result)
            Return result
        End Function

        Private Shared Sub Render(ByVal doc As ReportDocument, ByVal result As List(Of String))
            RptData.RunQuery(doc)
            Dim layout As RptLayout = doc.Layout
            If layout.Title <> "" Then
                result.Add(layout.Title)
                result.Add(New String("="c, Math.Min(layout.Title.Length, 100)))
            End If
            Dim shownTables As New List(Of Table)
            Dim shownSubs As New List(Of ReportDocument)
            For Each s As Section In doc.ReportDefinition.Sections
                If s.SectionFormat.EnableSuppress Then
                    ' A suppressed section hides its rows and subreports too.
                    If s.Def.Columns IsNot Nothing Then shownTables.Add(PickTable(doc, s.Def.TableIndex))
                    For Each n As String In s.Def.Subreports
                        shownSubs.Add(doc.Subreports.Item(n))
                    Next
                    Continue For
                End If
                Dim before As Integer = result.Count
                Dim printed As New List(Of String)
                For Each item As String() In s.Def.Items
                    printed.AddRange(item)
                    If item.Length = 1 Then
                        TextLines(s, s.ReportObjects.Item(item(0)), result)
                    Else
                        Dim cells As New StringBuilder
                        Dim any As Boolean = False
                        For Each n As String In item
                            Dim t As String = s.ReportObjects.Item(n).Text.Replace(vbCr, " ").Replace(vbLf, " ")
                            If t <> "" Then any = True
                            cells.Append(t.PadRight(Math.Max(RowCell, t.Length + 2)))
                        Next
                        If any Then result.Add(cells.ToString().TrimEnd())
                    End If
                Next
                For Each o As ReportObject In s.ReportObjects
                    If TypeOf o Is SubreportObject Then Continue For
                    If printed.Exists(Function(n) String.Equals(n, o.Name, StringComparison.OrdinalIgnoreCase)) Then Continue For
                    TextLines(s, o, result)
                Next
                If s.Def.Columns IsNot Nothing Then
                    Dim t As Table = PickTable(doc, s.Def.TableIndex)
                    If t IsNot Nothing Then
                        shownTables.Add(t)
                        Grid(t.Data, s.Def.Columns, result)
                    End If
                End If
                For Each n As String In s.Def.Subreports
                    Dim sd As ReportDocument = doc.Subreports.Item(n)
                    shownSubs.Add(sd)
                    If result.Count > before Then result.Add("")
                    Render(sd, result)
                Next
                If result.Count > before Then result.Add("")
            Next
            For Each t As Table In doc.Database.Tables
                If t.Data Is Nothing OrElse shownTables.Contains(t) Then Continue For
                Grid(t.Data, New List(Of String()), result)
                result.Add("")
            Next
            For Each sd As ReportDocument In doc.Subreports
                If shownSubs.Contains(sd) Then Continue For
                Dim part As New List(Of String)
                Render(sd, part)
                If part.Count > 2 Then result.AddRange(part) : result.Add("")
            Next
        End Sub

        ''' <summary>A text object on lines of its own ("caption: text" where the layout gives a caption).</summary>
        Private Shared Sub TextLines(ByVal s As Section, ByVal o As ReportObject, ByVal result As List(Of String))
            If o.Text = "" Then Exit Sub
            Dim d As RptLayout.TextDef = s.Def.Find(o.Name)
            Dim textLines() As String = o.Text.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(CChar(vbLf))
            If d IsNot Nothing AndAlso d.Caption <> "" Then textLines(0) = d.Caption & ": " & textLines(0)
            result.AddRange(textLines)
        End Sub

        Private Shared Function PickTable(ByVal doc As ReportDocument, ByVal index As Integer) As Table
            If index >= 0 Then
                If doc.Database.Tables(index).Data Is Nothing Then Return Nothing
                Return doc.Database.Tables(index)
            End If
            For Each t As Table In doc.Database.Tables
                If t.Data IsNot Nothing Then Return t
            Next
            Return Nothing
        End Function

        ''' <summary>The rows as a text grid: headings, a rule, one line a row; numbers to the right.</summary>
        Private Shared Sub Grid(ByVal data As DataTable, ByVal columns As List(Of String()), ByVal result As List(Of String))
            Dim shown As New List(Of String())
            For Each c As String() In columns
                If data.Columns.Contains(c(0)) Then shown.Add(c)
            Next
            If shown.Count = 0 Then
                For Each dc As DataColumn In data.Columns
                    shown.Add(New String() {dc.ColumnName, dc.ColumnName})
                Next
            End If
            Dim widths(shown.Count - 1) As Integer
            Dim right(shown.Count - 1) As Boolean
            Dim cells As New List(Of String())
            Dim i As Integer
            For i = 0 To shown.Count - 1
                widths(i) = Math.Min(shown(i)(1).Length, MaxCell)
            Next
            For Each r As DataRow In data.Rows
                Dim line(shown.Count - 1) As String
                For i = 0 To shown.Count - 1
                    Dim v As Object = r(shown(i)(0))
                    line(i) = RptData.Cell(v).Replace(vbCr, " ").Replace(vbLf, " ")
                    If line(i).Length > MaxCell Then line(i) = line(i).Substring(0, MaxCell)
                    If RptData.IsNumber(v) Then right(i) = True
                    widths(i) = Math.Max(widths(i), line(i).Length)
                Next
                cells.Add(line)
            Next
            Dim head As New StringBuilder
            Dim rule As New StringBuilder
            For i = 0 To shown.Count - 1
                If i > 0 Then head.Append("  ") : rule.Append("  ")
                Dim h As String = shown(i)(1)
                If h.Length > widths(i) Then h = h.Substring(0, widths(i))
                head.Append(IIf(right(i), h.PadLeft(widths(i)), h.PadRight(widths(i))))
                rule.Append(New String("-"c, widths(i)))
            Next
            result.Add(head.ToString().TrimEnd())
            result.Add(rule.ToString())
            For Each line As String() In cells
                Dim sb As New StringBuilder
                For i = 0 To shown.Count - 1
                    If i > 0 Then sb.Append("  ")
                    sb.Append(IIf(right(i), line(i).PadLeft(widths(i)), line(i).PadRight(widths(i))))
                Next
                result.Add(sb.ToString().TrimEnd())
            Next
            result.Add("(" & cells.Count & IIf(cells.Count = 1, " record)", " records)"))
        End Sub

        Public Shared Function Width(ByVal lines As List(Of String)) As Integer
            Dim w As Integer = 1
            For Each l As String In lines
                w = Math.Max(w, l.Length)
            Next
            Return w
        End Function

        ''' <summary>The lines cut into pages of the size the PDF page takes.</summary>
        Public Shared Function Paginate(ByVal all As List(Of String)) As List(Of List(Of String))
            Dim perPage As Integer = RptPdf.Setup(Width(all)).LinesPerPage
            Dim pages As New List(Of List(Of String))
            Dim i As Integer = 0
            Do
                pages.Add(all.GetRange(i, Math.Min(perPage, all.Count - i)))
                i += perPage
            Loop While i < all.Count
            Return pages
        End Function

        Public Shared Sub Export(ByVal doc As ReportDocument, ByVal formatType As ExportFormatType, ByVal fileName As String)
            Dim folder As String = Path.GetDirectoryName(Path.GetFullPath(fileName))
            Directory.CreateDirectory(folder)
            Select Case formatType
                Case ExportFormatType.PortableDocFormat
                    Dim all As List(Of String) = Lines(doc)
                    RptPdf.Write(fileName, Paginate(all), Width(all))
                Case ExportFormatType.NoFormat
                    Throw New ArgumentException("No export format")
                Case Else
                    File.WriteAllLines(fileName, Lines(doc).ToArray(), New UTF8Encoding(False))
            End Select
        End Sub

        Public Shared Function SafeName(ByVal name As String) As String
            If name Is Nothing Then Return ""
            Dim sb As New StringBuilder
            For Each ch As Char In name
                sb.Append(IIf(Char.IsLetterOrDigit(ch) OrElse ch = "-"c OrElse ch = "."c, ch, "_"c))
            Next
            Return sb.ToString()
        End Function
    End Class

    ''' <summary>
    ''' A plain PDF 1.4 writer: pages of text lines in the standard Courier font (WinAnsi), A4,
    ''' landscape when the lines are wide, with a correct cross-reference table.
    ''' </summary>
    Friend NotInheritable Class RptPdf
        Private Sub New()
        End Sub

        Friend Structure PageSetup
            Public PageWidth As Integer
            Public PageHeight As Integer
            Public FontSize As Double
            Public LinesPerPage As Integer
        End Structure

        Private Const Margin As Integer = 36

        Public Shared Function Setup(ByVal charsWide As Integer) As PageSetup
            Dim p As New PageSetup
            p.PageWidth = 595 : p.PageHeight = 842
            p.FontSize = Math.Min(10.0, (p.PageWidth - 2 * Margin) / (0.6 * charsWide))
            If p.FontSize < 7 Then
                p.PageWidth = 842 : p.PageHeight = 595
                p.FontSize = Math.Max(4.0, Math.Min(10.0, (p.PageWidth - 2 * Margin) / (0.6 * charsWide)))
            End If
            p.LinesPerPage = Math.Max(1, CInt(Math.Floor((p.PageHeight - 2 * Margin) / (p.FontSize * 1.2))))
            Return p
        End Function

        Public Shared Sub Write(ByVal fileName As String, ByVal pages As List(Of List(Of String)), ByVal charsWide As Integer)
            Dim p As PageSetup = Setup(charsWide)
            Dim inv As CultureInfo = CultureInfo.InvariantCulture
            Dim objects As New List(Of Byte())
            ' 1 catalog, 2 pages, 3 font, then per page: page object and content stream
            Dim kids As New StringBuilder
            Dim i As Integer
            For i = 0 To pages.Count - 1
                kids.Append((4 + 2 * i).ToString(inv) & " 0 R ")
            Next
            objects.Add(Latin("<< /Type /Catalog /Pages 2 0 R >>"))
            objects.Add(Latin("<< /Type /Pages /Kids [" & kids.ToString().TrimEnd() & "] /Count " & pages.Count.ToString(inv) & " >>"))
            objects.Add(Latin("<< /Type /Font /Subtype /Type1 /BaseFont /Courier /Encoding /WinAnsiEncoding >>"))
            For i = 0 To pages.Count - 1
                Dim content As New StringBuilder
                content.Append("BT" & vbLf & "/F1 " & p.FontSize.ToString("0.##", inv) & " Tf" & vbLf)
                content.Append((p.FontSize * 1.2).ToString("0.##", inv) & " TL" & vbLf)
                content.Append(Margin.ToString(inv) & " " & (p.PageHeight - Margin - p.FontSize).ToString("0.##", inv) & " Td" & vbLf)
                For Each line As String In pages(i)
                    content.Append("(" & Escape(line) & ") Tj T*" & vbLf)
                Next
                content.Append("ET" & vbLf)
                Dim stream As Byte() = Latin(content.ToString())
                objects.Add(Latin("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 " & p.PageWidth.ToString(inv) & " " & p.PageHeight.ToString(inv) &
                                  "] /Resources << /Font << /F1 3 0 R >> >> /Contents " & (5 + 2 * i).ToString(inv) & " 0 R >>"))
                Dim body As New MemoryStream
                Dim head As Byte() = Latin("<< /Length " & stream.Length.ToString(inv) & " >>" & vbLf & "stream" & vbLf)
                body.Write(head, 0, head.Length)
                body.Write(stream, 0, stream.Length)
                Dim tail As Byte() = Latin("endstream")
                body.Write(tail, 0, tail.Length)
                objects.Add(body.ToArray())
            Next
            Using f As New FileStream(fileName, FileMode.Create, FileAccess.Write)
                Dim offsets As New List(Of Long)
                Dim header As Byte() = Latin("%PDF-1.4" & vbLf & "%" & ChrW(226) & ChrW(227) & ChrW(207) & ChrW(211) & vbLf)
                f.Write(header, 0, header.Length)
                For i = 0 To objects.Count - 1
                    offsets.Add(f.Position)
                    Dim open As Byte() = Latin((i + 1).ToString(inv) & " 0 obj" & vbLf)
                    f.Write(open, 0, open.Length)
                    f.Write(objects(i), 0, objects(i).Length)
                    Dim close As Byte() = Latin(vbLf & "endobj" & vbLf)
                    f.Write(close, 0, close.Length)
                Next
                Dim xrefAt As Long = f.Position
                Dim xref As New StringBuilder
                xref.Append("xref" & vbLf & "0 " & (objects.Count + 1).ToString(inv) & vbLf)
                xref.Append("0000000000 65535 f " & vbLf)
                For Each o As Long In offsets
                    xref.Append(o.ToString("0000000000", inv) & " 00000 n " & vbLf)
                Next
                xref.Append("trailer" & vbLf & "<< /Size " & (objects.Count + 1).ToString(inv) & " /Root 1 0 R >>" & vbLf)
                xref.Append("startxref" & vbLf & xrefAt.ToString(inv) & vbLf & "%%EOF" & vbLf)
                Dim x As Byte() = Latin(xref.ToString())
                f.Write(x, 0, x.Length)
            End Using
        End Sub

        ''' <summary>A PDF string body: backslash, parentheses escaped; characters outside WinAnsi become '?'.</summary>
        Private Shared Function Escape(ByVal s As String) As String
            Dim sb As New StringBuilder
            For Each ch As Char In s
                Select Case ch
                    Case "\"c, "("c, ")"c : sb.Append("\"c).Append(ch)
                    Case vbTab : sb.Append("    ")
                    Case Else
                        If AscW(ch) < 32 OrElse AscW(ch) > 255 Then sb.Append("?"c) Else sb.Append(ch)
                End Select
            Next
            Return sb.ToString()
        End Function

        Private Shared Function Latin(ByVal s As String) As Byte()
            Dim b(s.Length - 1) As Byte
            Dim i As Integer
            For i = 0 To s.Length - 1
                b(i) = CByte(AscW(s(i)) And 255)
            Next
            Return b
        End Function
    End Class

End Namespace
