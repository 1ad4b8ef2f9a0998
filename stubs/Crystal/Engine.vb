' Stand-in for CrystalDecisions.CrystalReports.Engine (Crystal Reports for .NET), a renderer only:
' a report document reads its plain-text layout (.rpt, see RptLayout.vb), keeps the texts and the
' data the program sets, and renders them as text lines (viewer), a PDF (export) or a print file.
' There is no layout engine. Also takes the older late-bound call forms the code makes on report
' objects (SetText, Suppress, OpenSubreport, SetDataSource(rs, 3)).
Imports System.ComponentModel
Imports System.IO
Imports CrystalDecisions.Shared

Namespace Global.CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits Component

        Private mLayout As RptLayout
        Private mDefinition As ReportDefinition
        Private mDatabase As Database
        Private mSubreports As Subreports
        Private mConnections As New DataSourceConnections
        Private mPrintOptions As New PrintOptions
        Private mExportOptions As New ExportOptions
        Private mName As String = ""
        Friend LogonUser As String = ""
        Friend LogonPassword As String = ""

        Public Sub New()
        End Sub

        Friend Sub New(ByVal layout As RptLayout)
            Attach(layout)
        End Sub

        ''' <summary>Reads a layout file (.rpt as described in RptLayout.vb).</summary>
        Public Sub Load(ByVal filename As String)
            Attach(RptLayout.FromFile(filename))
        End Sub

        Friend Overridable Function ReadLayout() As RptLayout
            Return New RptLayout
        End Function

        Private Sub Attach(ByVal layout As RptLayout)
            mLayout = layout
            mDefinition = New ReportDefinition(layout, Me)
            mDatabase = New Database
            mSubreports = New Subreports(layout)
            If mName = "" Then mName = layout.Name
        End Sub

        Friend ReadOnly Property Layout() As RptLayout
            Get
                If mLayout Is Nothing Then Attach(ReadLayout())
                Return mLayout
            End Get
        End Property

        Public ReadOnly Property Name() As String
            Get
                If mName = "" Then mName = Layout.Name
                If mName = "" Then mName = Me.GetType().Name
                Return mName
            End Get
        End Property

        Public ReadOnly Property ReportDefinition() As ReportDefinition
            Get
                If mLayout Is Nothing Then Attach(ReadLayout())
                Return mDefinition
            End Get
        End Property

        Public ReadOnly Property Database() As Database
            Get
                If mLayout Is Nothing Then Attach(ReadLayout())
                Return mDatabase
            End Get
        End Property

        Public ReadOnly Property Subreports() As Subreports
            Get
                If mLayout Is Nothing Then Attach(ReadLayout())
                Return mSubreports
            End Get
        End Property

        Public ReadOnly Property DataSourceConnections() As DataSourceConnections
            Get
                Return mConnections
            End Get
        End Property

        Public ReadOnly Property PrintOptions() As PrintOptions
            Get
                Return mPrintOptions
            End Get
        End Property

        Public ReadOnly Property ExportOptions() As ExportOptions
            Get
                Return mExportOptions
            End Get
        End Property

        ''' <summary>The older call form's flag; the stand-in reads the data it was given, so it changes nothing.</summary>
        Public Property VerifyOnEveryPrint As Boolean

        ''' <summary>The data of the report's first table: an ADODB recordset, a DataTable or a DataSet.</summary>
        Public Sub SetDataSource(ByVal dataSource As Object)
            If TypeOf dataSource Is DataSet Then
                Dim i As Integer
                For i = 0 To CType(dataSource, DataSet).Tables.Count - 1
                    Database.Tables(i).SetDataSource(CType(dataSource, DataSet).Tables(i))
                Next
            Else
                Database.Tables(0).SetDataSource(dataSource)
            End If
        End Sub

        ''' <summary>Kept for a layout that runs its own query (RptLayout Query=).</summary>
        Public Sub SetDatabaseLogon(ByVal user As String, ByVal password As String)
            LogonUser = user
            LogonPassword = password
            For Each s As ReportDocument In Subreports
                s.SetDatabaseLogon(user, password)
            Next
        End Sub

        ''' <summary>The older call form: a subreport document by name.</summary>
        Public Function OpenSubreport(ByVal subreportName As String) As ReportDocument
            Return Subreports.Item(subreportName)
        End Function

        ''' <summary>Runs the layout's own query again on the next render.</summary>
        Public Overridable Sub Refresh()
            Database.ClearQueried()
        End Sub

        ''' <summary>
        ''' Writes the rendered report (as a PDF) into the folder named by the environment variable
        ''' LODGE_PRINT_DIR, else ./printer: there is no printer. Copies below 1 mean one; the page
        ''' range 0..0 means all pages.
        ''' </summary>
        Public Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            Dim folder As String = Environment.GetEnvironmentVariable("LODGE_PRINT_DIR")
            If folder = "" Then folder = Path.Combine(Directory.GetCurrentDirectory(), "printer")
            Directory.CreateDirectory(folder)
            Dim printer As String = RptRender.SafeName(mPrintOptions.PrinterName)
            Dim stamp As String = Now.ToString("yyyyMMdd-HHmmss-fff", Globalization.CultureInfo.InvariantCulture)
            Dim file As String = Path.Combine(folder, RptRender.SafeName(Name) & "_" & IIf(printer = "", "", printer & "_") & stamp & ".pdf")
            Dim all As List(Of String) = RptRender.Lines(Me)
            Dim pages As List(Of List(Of String)) = RptRender.Paginate(all)
            Dim first As Integer = 1
            Dim last As Integer = pages.Count
            If startPageN > 0 Then first = Math.Min(startPageN, pages.Count)
            If endPageN > 0 AndAlso endPageN >= first Then last = Math.Min(endPageN, pages.Count)
            Dim printed As New List(Of List(Of String))
            Dim copies As Integer = Math.Max(nCopies, 1)
            Dim c, p As Integer
            If collated Then
                For c = 1 To copies
                    For p = first To last
                        printed.Add(pages(p - 1))
                    Next
                Next
            Else
                For p = first To last
                    For c = 1 To copies
                        printed.Add(pages(p - 1))
                    Next
                Next
            End If
            RptPdf.Write(file, printed, RptRender.Width(all))
        End Sub

        Public Sub ExportToDisk(ByVal formatType As ExportFormatType, ByVal fileName As String)
            RptRender.Export(Me, formatType, fileName)
        End Sub

        ''' <summary>Exports with ExportOptions (a disk file destination is the only one there is).</summary>
        Public Sub Export(ByVal options As ExportOptions)
            Dim fileName As String = ""
            If TypeOf options.DestinationOptions Is DiskFileDestinationOptions Then
                fileName = CType(options.DestinationOptions, DiskFileDestinationOptions).DiskFileName
            End If
            If fileName = "" Then Throw New ArgumentException("ExportOptions name no disk file")
            RptRender.Export(Me, options.ExportFormatType, fileName)
        End Sub

        Public Sub Export()
            Export(mExportOptions)
        End Sub

        Public Sub Close()
            mLayout = Nothing
            mDefinition = Nothing
            mDatabase = Nothing
            mSubreports = Nothing
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

    End Class

    ''' <summary>
    ''' Base of the typed report classes: the layout is the assembly resource FullResourceName (or one
    ''' ending in ResourceName), else a file of that name beside the program.
    ''' </summary>
    Public Class ReportClass
        Inherits ReportDocument

        Public Sub New()
        End Sub

        Public Overridable Property ResourceName() As String
            Get
                Return ""
            End Get
            Set(ByVal value As String)
            End Set
        End Property

        Public Overridable Property NewGenerator() As Boolean
            Get
                Return True
            End Get
            Set(ByVal value As Boolean)
            End Set
        End Property

        Public Overridable Property FullResourceName() As String
            Get
                Return ""
            End Get
            Set(ByVal value As String)
            End Set
        End Property

        Friend Overrides Function ReadLayout() As RptLayout
            Dim asm As Reflection.Assembly = Me.GetType().Assembly
            Dim resource As String = FullResourceName
            If resource = "" OrElse asm.GetManifestResourceInfo(resource) Is Nothing Then
                resource = Nothing
                If ResourceName <> "" Then
                    For Each n As String In asm.GetManifestResourceNames()
                        If n.EndsWith("." & ResourceName, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(n, ResourceName, StringComparison.OrdinalIgnoreCase) Then resource = n : Exit For
                    Next
                End If
            End If
            If resource IsNot Nothing Then
                Using s As Stream = asm.GetManifestResourceStream(resource)
                    Return RptLayout.FromStream(s, ResourceName)
                End Using
            End If
            Dim beside As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ResourceName)
            If ResourceName <> "" AndAlso File.Exists(beside) Then Return RptLayout.FromFile(beside)
            Dim empty As New RptLayout
            empty.Name = IIf(ResourceName = "", Me.GetType().Name, ResourceName)
            Return empty
        End Function

    End Class

    Public Class ReportDefinition
        Private mSections As Sections

        Friend Sub New(ByVal layout As RptLayout, ByVal doc As ReportDocument)
            mSections = New Sections(layout, doc)
        End Sub

        Public ReadOnly Property Sections() As Sections
            Get
                Return mSections
            End Get
        End Property

        ''' <summary>All report objects of all sections.</summary>
        Public ReadOnly Property ReportObjects() As ReportObjects
            Get
                Dim all As New ReportObjects(Nothing, Nothing)
                For Each s As Section In mSections
                    For Each o As ReportObject In s.ReportObjects
                        all.Add(o)
                    Next
                Next
                Return all
            End Get
        End Property
    End Class

    ''' <summary>The base of the report's collections: a list read in order, by index or by name (ignoring case).</summary>
    Public MustInherit Class NamedList(Of T As Class)
        Implements IEnumerable

        Protected ReadOnly mList As New List(Of T)

        Protected MustOverride Function ItemName(ByVal item As T) As String

        Protected Function Find(ByVal name As String) As T
            For Each o As T In mList
                If String.Equals(ItemName(o), name, StringComparison.OrdinalIgnoreCase) Then Return o
            Next
            Return Nothing
        End Function

        ''' <summary>The item of that name, else the new one make makes, added at the end.</summary>
        Protected Function FindOrAdd(ByVal name As String, ByVal make As Func(Of T)) As T
            Dim o As T = Find(name)
            If o Is Nothing Then
                o = make()
                mList.Add(o)
            End If
            Return o
        End Function

        Public ReadOnly Property Count() As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mList.GetEnumerator()
        End Function
    End Class

    ''' <summary>The sections in layout order; a name or index the layout lacks makes a new empty section.</summary>
    Public Class Sections
        Inherits NamedList(Of Section)

        Private mLayout As RptLayout
        Private mDoc As ReportDocument

        Friend Sub New(ByVal layout As RptLayout, ByVal doc As ReportDocument)
            mLayout = layout
            mDoc = doc
            For Each d As RptLayout.SectionDef In layout.Sections
                mList.Add(New Section(d, doc))
            Next
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Section
            Get
                Do While index >= mList.Count
                    Dim n As Integer = mList.Count + 1
                    Do While Find("Section" & n) IsNot Nothing
                        n += 1
                    Loop
                    mList.Add(New Section(mLayout.AddSection("Section" & n), mDoc))
                Loop
                Return mList(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As Section
            Get
                Return FindOrAdd(name, Function() New Section(mLayout.AddSection(name), mDoc))
            End Get
        End Property

        Protected Overrides Function ItemName(ByVal item As Section) As String
            Return item.Name
        End Function
    End Class

    Public Class Section
        Private mDef As RptLayout.SectionDef
        Private mObjects As ReportObjects
        Private mFormat As SectionFormat

        Friend Sub New(ByVal def As RptLayout.SectionDef, ByVal doc As ReportDocument)
            mDef = def
            mObjects = New ReportObjects(def, doc)
            mFormat = New SectionFormat
            mFormat.EnableSuppress = def.Suppress
        End Sub

        Friend ReadOnly Property Def() As RptLayout.SectionDef
            Get
                Return mDef
            End Get
        End Property

        Public ReadOnly Property Name() As String
            Get
                Return mDef.Name
            End Get
        End Property

        Public ReadOnly Property ReportObjects() As ReportObjects
            Get
                Return mObjects
            End Get
        End Property

        Public ReadOnly Property SectionFormat() As SectionFormat
            Get
                Return mFormat
            End Get
        End Property

        ''' <summary>The older call form of SectionFormat.EnableSuppress.</summary>
        Public Property Suppress() As Boolean
            Get
                Return mFormat.EnableSuppress
            End Get
            Set(ByVal value As Boolean)
                mFormat.EnableSuppress = value
            End Set
        End Property
    End Class

    Public Class SectionFormat
        Public Property EnableSuppress As Boolean
    End Class

    ''' <summary>The objects of a section by name or index; an unknown name makes a new text object.</summary>
    Public Class ReportObjects
        Inherits NamedList(Of ReportObject)

        Private mDef As RptLayout.SectionDef

        Friend Sub New(ByVal def As RptLayout.SectionDef, ByVal doc As ReportDocument)
            mDef = def
            If def IsNot Nothing Then
                For Each t As RptLayout.TextDef In def.Texts
                    mList.Add(New TextObject(t.Name, t.Text))
                Next
                For Each n As String In def.Subreports
                    mList.Add(New SubreportObject(n, doc))
                Next
            End If
        End Sub

        Friend Sub Add(ByVal o As ReportObject)
            mList.Add(o)
        End Sub

        Default Public ReadOnly Property Item(ByVal name As String) As ReportObject
            Get
                Return FindOrAdd(name, Function()
                                           If mDef IsNot Nothing Then mDef.Texts.Add(New RptLayout.TextDef(name, ""))
                                           Return New TextObject(name, "")
                                       End Function)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ReportObject
            Get
                Return mList(index)
            End Get
        End Property

        Protected Overrides Function ItemName(ByVal item As ReportObject) As String
            Return item.Name
        End Function
    End Class

    ''' <summary>
    ''' A report object. The code also reads and sets Text on an uncast ReportObjects item, so the
    ''' text lives here; every object of a layout is a text object.
    ''' </summary>
    Public MustInherit Class ReportObject
        Private mName As String
        Private mText As String = ""

        Protected Sub New(ByVal name As String, ByVal text As String)
            mName = name
            mText = text
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return mName
            End Get
        End Property

        Public Property Text() As String
            Get
                Return mText
            End Get
            Set(ByVal value As String)
                mText = IIf(value Is Nothing, "", value)
            End Set
        End Property
    End Class

    Public Class TextObject
        Inherits ReportObject

        Public Sub New(ByVal name As String, ByVal text As String)
            MyBase.New(name, text)
        End Sub

        ''' <summary>The older call form; the value may be an ADODB field, whose value is taken.</summary>
        Public Sub SetText(ByVal value As Object)
            Text = RptData.AsText(value)
        End Sub
    End Class

    ''' <summary>A subreport placed in a section; its name is the subreport's name.</summary>
    Public Class SubreportObject
        Inherits ReportObject

        Private mOwner As ReportDocument

        Friend Sub New(ByVal name As String, ByVal owner As ReportDocument)
            MyBase.New(name, "")
            mOwner = owner
        End Sub

        Public ReadOnly Property SubreportName() As String
            Get
                Return Name
            End Get
        End Property

        ''' <summary>The older call form: the subreport's document.</summary>
        Public Function OpenSubreport() As ReportDocument
            Return mOwner.Subreports.Item(Name)
        End Function
    End Class

    Public Class Database
        Private mTables As New Tables

        Public ReadOnly Property Tables() As Tables
            Get
                Return mTables
            End Get
        End Property

        Friend Sub ClearQueried()
            For Each t As Table In mTables
                If t.Queried Then t.Data = Nothing : t.Queried = False
            Next
        End Sub
    End Class

    ''' <summary>The report's data tables by index (a new index makes a new table).</summary>
    Public Class Tables
        Inherits NamedList(Of Table)

        Default Public ReadOnly Property Item(ByVal index As Integer) As Table
            Get
                Do While index >= mList.Count
                    mList.Add(New Table("Table" & mList.Count))
                Loop
                Return mList(index)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As Table
            Get
                Return FindOrAdd(name, Function() New Table(name))
            End Get
        End Property

        Protected Overrides Function ItemName(ByVal item As Table) As String
            Return item.Name
        End Function
    End Class

    Public Class Table
        Private mName As String
        Friend Data As DataTable
        Friend Queried As Boolean

        Friend Sub New(ByVal name As String)
            mName = name
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return mName
            End Get
        End Property

        ''' <summary>Takes a copy of the rows of an ADODB recordset, a DataTable, a DataSet's first table or a DataView.</summary>
        Public Sub SetDataSource(ByVal dataSource As Object)
            Data = RptData.ToTable(dataSource)
            Queried = False
        End Sub

        ''' <summary>The older call form (data, 3 = a recordset).</summary>
        Public Sub SetDataSource(ByVal dataSource As Object, ByVal dataTag As Object)
            SetDataSource(dataSource)
        End Sub
    End Class

    ''' <summary>The subreports of a report by name; an unknown name makes a new empty subreport.</summary>
    Public Class Subreports
        Inherits NamedList(Of ReportDocument)

        Private mLayout As RptLayout

        Friend Sub New(ByVal layout As RptLayout)
            mLayout = layout
            For Each s As RptLayout In layout.Subreports
                mList.Add(New ReportDocument(s))
            Next
        End Sub

        Default Public ReadOnly Property Item(ByVal name As String) As ReportDocument
            Get
                Return FindOrAdd(name, Function()
                                           Dim s As New RptLayout
                                           s.Name = name
                                           mLayout.Subreports.Add(s)
                                           Return New ReportDocument(s)
                                       End Function)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ReportDocument
            Get
                Return mList(index)
            End Get
        End Property

        Protected Overrides Function ItemName(ByVal item As ReportDocument) As String
            Return item.Name
        End Function
    End Class

    ''' <summary>The report's stored connections; the stand-in keeps none, so Clear has nothing to drop.</summary>
    Public Class DataSourceConnections
        Public ReadOnly Property Count() As Integer
            Get
                Return 0
            End Get
        End Property

        Public Sub Clear()
        End Sub
    End Class

    Public Class PrintOptions
        Public Property PrinterName As String = ""
    End Class

End Namespace
