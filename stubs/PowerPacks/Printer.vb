' Stand-in for Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6 (the VB6 Printer object and Printers
' collection of the PowerPacks library, not available here). There is no printer on this machine: the print folder
' (env LODGE_PRINT_DIR, else the "printer" folder of the current directory) stands for the print system, each
' folder in it for one printer (its name is the DeviceName), and each document sent with EndDoc becomes a plain
' text file in its printer's folder, the text laid out by where it was printed.
Imports System.IO
Imports System.Text

Namespace Global.Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

    Public Module GlobalModule

        Friend Function PrintFolder() As String
            Dim dir As String = Environment.GetEnvironmentVariable("LODGE_PRINT_DIR")
            If dir = "" Then dir = Path.Combine(Directory.GetCurrentDirectory(), "printer")
            Return dir
        End Function

        ' A new file in a printer's folder, named by the time it is printed.
        Friend Function NewFileName(ByVal Dir As String, ByVal Extension As String) As String
            Dim name As String = Path.Combine(Dir, Now.ToString("yyyyMMdd-HHmmss-fff", Globalization.CultureInfo.InvariantCulture))
            Dim file As String = name & Extension
            Dim n As Integer = 1
            Do While IO.File.Exists(file)
                n += 1
                file = name & "-" & n & Extension
            Loop
            Return file
        End Function

        Public ReadOnly Property Printers() As PrinterCollection
            Get
                Return New PrinterCollection
            End Get
        End Property

    End Module

    Public Class PrinterCollection
        Implements IEnumerable

        Private ReadOnly list As New List(Of Printer)

        Public Sub New()
            If Directory.Exists(PrintFolder()) Then
                Dim names As String() = Directory.GetDirectories(PrintFolder())
                Array.Sort(names, StringComparer.Ordinal)
                For Each name As String In names
                    list.Add(New Printer(Path.GetFileName(name)))
                Next
            End If
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return list.GetEnumerator()
        End Function
    End Class

    Public Class Printer

        ' What was put on the page: position in twips, text (or a line), in order.
        Private Class PageItem
            Public X As Single
            Public Y As Single
            Public Col As Integer
            Public Text As String
            Public IsLine As Boolean
            Public Height As Single
        End Class

        Private ReadOnly m_DeviceName As String
        Private ReadOnly page As New List(Of PageItem)
        Private Shared ReadOnly measure As Graphics = Graphics.FromImage(New Bitmap(1, 1))

        Public ForeColor As Integer = 0
        Public FontName As String = "Arial"
        Public FontSize As Single = 10
        Public FontBold As Boolean
        Public FontUnderline As Boolean
        Public CurrentX As Single
        Public CurrentY As Single

        ' The default printer: the first one in the print folder.
        Public Sub New()
            For Each p As Printer In Printers
                m_DeviceName = p.DeviceName
                Exit For
            Next
        End Sub

        Friend Sub New(ByVal DeviceName As String)
            m_DeviceName = DeviceName
        End Sub

        Public ReadOnly Property DeviceName() As String
            Get
                Return m_DeviceName
            End Get
        End Property

        ' The page is kept at 96 dots per inch.
        Public ReadOnly Property TwipsPerPixelX() As Single
            Get
                Return 15
            End Get
        End Property

        Private Function CurrentFont() As Font
            Dim style As FontStyle = FontStyle.Regular
            If FontBold Then style = style Or FontStyle.Bold
            If FontUnderline Then style = style Or FontStyle.Underline
            Return New Font(FontName, FontSize, style)
        End Function

        Public Function TextWidth(ByVal Text As String) As Single
            Using f As Font = CurrentFont()
                Return measure.MeasureString(Text, f, PointF.Empty, StringFormat.GenericTypographic).Width * 15
            End Using
        End Function

        Private Function TextHeight() As Single
            Using f As Font = CurrentFont()
                Return f.GetHeight(1440)
            End Using
        End Function

        Private Function Column(ByVal X As Single) As Integer
            Return CInt(Math.Round(X / TextWidth("0")))
        End Function

        ' Prints at CurrentX/CurrentY and goes to the start of the next line. Text in white leaves no mark.
        Public Sub Print(ByVal ParamArray Args As Object())
            Dim text As String = String.Concat(Args)
            For Each lineText As String In text.Replace(vbCrLf, vbLf).Split(CChar(vbLf))
                If (ForeColor And &HFFFFFF) <> &HFFFFFF Then
                    page.Add(New PageItem With {.X = CurrentX, .Y = CurrentY, .Col = Column(CurrentX), .Text = lineText, .Height = TextHeight()})
                End If
                CurrentX = 0
                CurrentY += TextHeight()
            Next
        End Sub

        ' A point: on this text page only the move of CurrentX/CurrentY shows.
        Public Sub PSet(ByVal X As Single, ByVal Y As Single)
            CurrentX = X
            CurrentY = Y
        End Sub

        ' A line: a row of dashes where it runs across the page.
        Public Sub Line(ByVal X1 As Single, ByVal Y1 As Single, ByVal X2 As Single, ByVal Y2 As Single)
            If (ForeColor And &HFFFFFF) <> &HFFFFFF AndAlso Math.Abs(Y2 - Y1) < TextHeight() Then
                Dim c1 As Integer = Column(Math.Min(X1, X2))
                Dim c2 As Integer = Column(Math.Max(X1, X2))
                page.Add(New PageItem With {.X = Math.Min(X1, X2), .Y = Y1, .Col = c1, .Text = New String("-"c, Math.Max(1, c2 - c1)), .IsLine = True, .Height = TextHeight()})
            End If
            CurrentX = X2
            CurrentY = Y2
        End Sub

        Public Sub PaintPicture(ByVal Picture As Image, ByVal X1 As Single, ByVal Y1 As Single, Optional ByVal Width1 As Object = Nothing, Optional ByVal Height1 As Object = Nothing)
            Dim h As Single = If(Height1 Is Nothing, Picture.Height * 15, CSng(Height1))
            page.Add(New PageItem With {.X = X1, .Y = Y1, .Col = Column(X1), .Text = "[picture " & Picture.Width & "x" & Picture.Height & "]", .Height = h})
        End Sub

        ' Ends the document: the page goes to a new file in the printer's folder.
        Public Sub EndDoc()
            If page.Count > 0 Then
                Dim dir As String = Path.Combine(PrintFolder(), m_DeviceName)
                Directory.CreateDirectory(dir)
                IO.File.WriteAllText(NewFileName(dir, ".txt"), LayOut(), New UTF8Encoding(False))
            End If
            KillDoc()
        End Sub

        ' Ends the document unprinted: the page is dropped.
        Public Sub KillDoc()
            page.Clear()
            CurrentX = 0
            CurrentY = 0
        End Sub

        ' Items at (about) the same height share a text row; larger gaps leave blank rows.
        Private Function LayOut() As String
            Dim items As List(Of PageItem) = page.OrderBy(Function(p) p.Y).ToList()
            Dim rows As New List(Of StringBuilder)
            Dim rowY As Single = 0
            Dim rowIsLine As Boolean = False
            For Each item As PageItem In items
                If rows.Count = 0 Then
                    rows.Add(New StringBuilder)
                    rowY = item.Y
                    rowIsLine = item.IsLine
                ElseIf item.Y - rowY >= item.Height / 2 OrElse item.IsLine <> rowIsLine Then
                    For i As Integer = 1 To Math.Max(1, CInt(Math.Round((item.Y - rowY) / item.Height)))
                        rows.Add(New StringBuilder)
                    Next
                    rowY = item.Y
                    rowIsLine = item.IsLine
                End If
                Dim row As StringBuilder = rows(rows.Count - 1)
                If row.Length > item.Col Then row.Length = item.Col
                row.Append(" "c, item.Col - row.Length)
                row.Append(item.Text)
            Next
            Return String.Join(vbCrLf, rows.Select(Function(r) r.ToString().TrimEnd())) & vbCrLf
        End Function

    End Class

End Namespace
