' Stand-in for the Microsoft Scripting Runtime (scrrun COM library, not available here): FileSystemObject,
' Folder, Drive and TextStream over System.IO, only the members the program calls. Windows paths are read as
' Mono's System.IO reads them: names in the working folder (the run folder that stands for the machine).
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

Namespace Global.Scripting

    <ProgId("Scripting.FileSystemObject"), Guid("0D43FE01-F093-11CF-8940-00A0C9054228"), ComVisible(True)>
    Public Class FileSystemObject

        ' A Windows path as a path on this machine: as Mono's System.IO reads it, a name in the working folder
        ' ("C:\4LodgeServer\DB.Ini" is one file name there), so that this object and System.IO find the same files.
        Friend Shared Function MapPath(ByVal Path As String) As String
            Return Path
        End Function

        Public Function FileExists(ByVal FileSpec As String) As Boolean
            Return File.Exists(MapPath(FileSpec))
        End Function

        Public Function FolderExists(ByVal FolderSpec As String) As Boolean
            Return Directory.Exists(MapPath(FolderSpec))
        End Function

        Public Function GetFolder(ByVal FolderPath As String) As Folder
            Dim p As String = MapPath(FolderPath)
            If Not Directory.Exists(p) Then Throw New DirectoryNotFoundException("Path not found")
            Return New Folder(p)
        End Function

        Public Sub DeleteFile(ByVal FileSpec As String, Optional ByVal Force As Boolean = False)
            Dim p As String = MapPath(FileSpec)
            If Not File.Exists(p) Then Throw New FileNotFoundException("File not found", p)
            If Force Then File.SetAttributes(p, FileAttributes.Normal)
            File.Delete(p)
        End Sub

        Public Sub CopyFile(ByVal Source As String, ByVal Destination As String, Optional ByVal OverWriteFiles As Boolean = True)
            File.Copy(MapPath(Source), MapPath(Destination), OverWriteFiles)
        End Sub

        Public Function OpenTextFile(ByVal FileName As String, Optional ByVal IOMode As IOMode = IOMode.ForReading, Optional ByVal Create As Boolean = False, Optional ByVal Format As Tristate = Tristate.TristateFalse) As TextStream
            Dim p As String = MapPath(FileName)
            If Not File.Exists(p) AndAlso Not Create Then Throw New FileNotFoundException("File not found", p)
            Dim enc As Encoding = If(Format = Tristate.TristateTrue, Encoding.Unicode, Encoding.Default)
            Select Case IOMode
                Case IOMode.ForReading
                    If Not File.Exists(p) Then File.WriteAllBytes(p, New Byte() {})
                    Return New TextStream(New StreamReader(p, enc))
                Case IOMode.ForAppending
                    Return New TextStream(New StreamWriter(p, True, enc))
                Case Else
                    Return New TextStream(New StreamWriter(p, False, enc))
            End Select
        End Function

    End Class

    Public Class Folder
        Private ReadOnly m_Path As String

        Friend Sub New(ByVal Path As String)
            m_Path = Path
        End Sub

        Public ReadOnly Property DateCreated() As Date
            Get
                Return Directory.GetCreationTime(m_Path)
            End Get
        End Property

        Public ReadOnly Property Drive() As Drive
            Get
                Return New Drive(m_Path)
            End Get
        End Property
    End Class

    ' The volume a folder lives on.
    Public Class Drive
        Private ReadOnly m_Path As String

        Friend Sub New(ByVal FolderPath As String)
            m_Path = FolderPath
        End Sub

        <DllImport("libc", SetLastError:=True)>
        Private Shared Function statvfs(ByVal path As String, ByVal buf As Byte()) As Integer
        End Function

        ' The volume serial number: Linux's file system id of the volume (statvfs f_fsid, 64-bit glibc layout),
        ' its low 32 bits.
        Public ReadOnly Property SerialNumber() As Integer
            Get
                Dim buf(111) As Byte
                If statvfs(m_Path, buf) <> 0 Then Throw New IOException("Device unavailable")
                Return BitConverter.ToInt32(buf, 64)
            End Get
        End Property
    End Class

    Public Class TextStream
        Private ReadOnly reader As StreamReader
        Private ReadOnly writer As StreamWriter

        Friend Sub New(ByVal Reader As StreamReader)
            Me.reader = Reader
        End Sub

        Friend Sub New(ByVal Writer As StreamWriter)
            Me.writer = Writer
        End Sub

        ' As in scrrun, reading all of an empty file is "Input past end of file".
        Public Function ReadAll() As String
            If reader Is Nothing Then Throw New IOException("Bad file mode")
            Dim text As String = reader.ReadToEnd()
            If text = "" Then Throw New EndOfStreamException("Input past end of file")
            Return text
        End Function

        Public Sub Write(ByVal Text As String)
            If writer Is Nothing Then Throw New IOException("Bad file mode")
            writer.Write(Text)
        End Sub

        Public Sub Close()
            If reader IsNot Nothing Then reader.Close()
            If writer IsNot Nothing Then writer.Close()
        End Sub
    End Class

End Namespace
