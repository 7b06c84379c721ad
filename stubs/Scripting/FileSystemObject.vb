' Stand-in for the Microsoft Scripting Runtime (scrrun.dll) FileSystemObject, over System.IO.
Imports System.Runtime.InteropServices
Imports System.Text
Namespace Scripting
    Public Enum IOMode
        ForReading = 1
        ForWriting = 2
        ForAppending = 8
    End Enum

    Public Enum Tristate
        TristateTrue = -1
        TristateFalse = 0
    End Enum

    <ProgId("Scripting.FileSystemObject")>
    Public Class FileSystemObject
        Public Function FileExists(FileSpec As String) As Boolean
            Return IO.File.Exists(FileSpec)
        End Function

        Public Function FolderExists(FolderSpec As String) As Boolean
            Return IO.Directory.Exists(FolderSpec)
        End Function

        ' Errors come as the runtime's own numbers: 53 file not found, 58 file already exists, 62 input past end.
        Friend Shared Function Fault(Number As Integer, Description As String) As Exception
            Return New COMException(Description, &H800A0000 Or Number)
        End Function

        Public Function GetFile(FilePath As String) As File
            If Not IO.File.Exists(FilePath) Then Throw Fault(53, "File not found")
            Return New File(FilePath)
        End Function

        ' The drive part of a path: "C:" for "C:\x", "\\server\share" for a share, "" otherwise.
        Public Function GetDriveName(Path As String) As String
            If Path Is Nothing Then Return ""
            If Path Like "[A-Za-z]:*" Then Return Left(Path, 2)
            If Path.StartsWith("\\") Then
                Dim parts = Path.Substring(2).Split("\"c)
                If parts.Length >= 2 Then Return "\\" & parts(0) & "\" & parts(1)
            End If
            Return ""
        End Function

        Public Function GetFileVersion(FileName As String) As String
            Return If(Diagnostics.FileVersionInfo.GetVersionInfo(FileName).FileVersion, "")
        End Function

        Public Function CreateTextFile(FileName As String, Optional Overwrite As Boolean = True, Optional Unicode As Boolean = False) As TextStream
            If Not Overwrite AndAlso IO.File.Exists(FileName) Then Throw Fault(58, "File already exists")
            Return New TextStream(New IO.StreamWriter(New IO.FileStream(FileName, IO.FileMode.Create, IO.FileAccess.Write), TextStream.FileEncoding(Unicode)))
        End Function

        ' Source may end in a wildcard name; a Destination ending in a path separator is a folder.
        Public Sub MoveFile(Source As String, Destination As String)
            For Each f In Matches(Source)
                If IO.File.Exists(Target(f, Destination)) Then Throw Fault(58, "File already exists")
                IO.File.Move(f, Target(f, Destination))
            Next
        End Sub

        Public Sub CopyFile(Source As String, Destination As String, Optional OverWriteFiles As Boolean = True)
            For Each f In Matches(Source)
                If Not OverWriteFiles AndAlso IO.File.Exists(Target(f, Destination)) Then Throw Fault(58, "File already exists")
                IO.File.Copy(f, Target(f, Destination), True)
            Next
        End Sub

        Private Shared Function Matches(Source As String) As String()
            Dim cut = Source.LastIndexOfAny({"\"c, "/"c})
            Dim name = Source.Substring(cut + 1)
            If name.IndexOfAny({"*"c, "?"c}) < 0 Then
                If Not IO.File.Exists(Source) Then Throw Fault(53, "File not found")
                Return {Source}
            End If
            Dim found = IO.Directory.GetFiles(If(cut < 0, ".", Source.Substring(0, cut + 1)), name)
            If found.Length = 0 Then Throw Fault(53, "File not found")
            Return found
        End Function

        Private Shared Function Target(File As String, Destination As String) As String
            If Not (Destination.EndsWith("\") OrElse Destination.EndsWith("/")) Then Return Destination
            Return Destination & File.Substring(File.LastIndexOfAny({"\"c, "/"c}) + 1)
        End Function
    End Class

    Public Class File
        Private ReadOnly Info As IO.FileInfo

        Friend Sub New(Path As String)
            Info = New IO.FileInfo(Path)
        End Sub

        Public ReadOnly Property Size As Long
            Get
                Info.Refresh()
                Return Info.Length
            End Get
        End Property

        Public ReadOnly Property DateCreated As Date
            Get
                Info.Refresh()
                Return Info.CreationTime
            End Get
        End Property

        Public ReadOnly Property DateLastModified As Date
            Get
                Info.Refresh()
                Return Info.LastWriteTime
            End Get
        End Property

        Public ReadOnly Property DateLastAccessed As Date
            Get
                Info.Refresh()
                Return Info.LastAccessTime
            End Get
        End Property

        Public Function OpenAsTextStream(Optional Mode As IOMode = IOMode.ForReading, Optional Format As Tristate = Tristate.TristateFalse) As TextStream
            Dim enc = TextStream.FileEncoding(Format = Tristate.TristateTrue)
            If Mode = IOMode.ForReading Then Return New TextStream(New IO.StreamReader(Info.FullName, enc, False))
            Dim fileMode = If(Mode = IOMode.ForAppending, IO.FileMode.Append, IO.FileMode.Create)
            Return New TextStream(New IO.StreamWriter(New IO.FileStream(Info.FullName, fileMode, IO.FileAccess.Write), enc))
        End Function
    End Class

    Public Class TextStream
        Private ReadOnly Reader As IO.StreamReader
        Private ReadOnly Writer As IO.StreamWriter

        Friend Sub New(Reader As IO.StreamReader)
            Me.Reader = Reader
        End Sub

        Friend Sub New(Writer As IO.StreamWriter)
            Me.Writer = Writer
        End Sub

        ' ASCII streams use the Windows ANSI code page; Unicode ones UTF-16 (little endian, with a mark).
        Friend Shared Function FileEncoding(Unicode As Boolean) As Encoding
            Return If(Unicode, Encoding.Unicode, Encoding.GetEncoding(1252))
        End Function

        Public ReadOnly Property AtEndOfStream As Boolean
            Get
                ' A stream opened only for writing has no reader here, so AtEndOfStream, ReadAll,
                ' ReadLine and Read fail with a NullReferenceException rather than the Scripting
                ' Runtime's error 54, "Bad file mode".
                Return Reader.Peek() < 0
            End Get
        End Property

        Public Function ReadAll() As String
            If AtEndOfStream Then Throw FileSystemObject.Fault(62, "Input past end of file")
            Return Reader.ReadToEnd()
        End Function

        Public Function ReadLine() As String
            If AtEndOfStream Then Throw FileSystemObject.Fault(62, "Input past end of file")
            Return Reader.ReadLine()
        End Function

        Public Function Read(Characters As Integer) As String
            If AtEndOfStream Then Throw FileSystemObject.Fault(62, "Input past end of file")
            Dim buf(Characters - 1) As Char
            Return New String(buf, 0, Reader.ReadBlock(buf, 0, Characters))
        End Function

        Public Sub Write(Text As String)
            ' Write on a stream opened for reading has no writer here, so it fails with a
            ' NullReferenceException; the Scripting Runtime raises error 54, "Bad file mode", in
            ' that case.
            Writer.Write(Text)
        End Sub

        Public Sub Close()
            If Reader IsNot Nothing Then Reader.Dispose()
            If Writer IsNot Nothing Then Writer.Dispose()
        End Sub
    End Class
End Namespace
