' Stand-in for the FileListBox and DirListBox of Microsoft.VisualBasic.Compatibility.VB6, over System.IO.
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Windows.Forms
Namespace Microsoft.VisualBasic.Compatibility.VB6
    ''' <summary>
    ''' A list of the names of the files in Path that match Pattern ("*.txt", or several patterns
    ''' separated by ";"), matched without regard to case and sorted by name as on Windows; hidden
    ''' files are left out. The list is read again on Refresh and whenever Path or Pattern change.
    ''' </summary>
    Public Class FileListBox
        Inherits ListBox

        Private m_Path As String = Directory.GetCurrentDirectory()
        Private m_Pattern As String = "*.*"

        Public Property Path As String
            Get
                Return m_Path
            End Get
            Set(value As String)
                m_Path = value
                ReadFiles()
            End Set
        End Property

        Public Property Pattern As String
            Get
                Return m_Pattern
            End Get
            Set(value As String)
                m_Pattern = value
                ReadFiles()
            End Set
        End Property

        ''' <summary>The name of the selected file, or "" when none is selected.</summary>
        Public ReadOnly Property FileName As String
            Get
                If SelectedIndex < 0 Then Return ""
                Return Items(SelectedIndex).ToString
            End Get
        End Property

        Public Overrides Sub Refresh()
            ReadFiles()
            MyBase.Refresh()
        End Sub

        Private Sub ReadFiles()
            Dim Patterns = m_Pattern.Split(";"c).Select(AddressOf WildcardRegex).ToList
            Dim Names = (From f In New DirectoryInfo(m_Path).GetFiles()
                         Where (f.Attributes And FileAttributes.Hidden) = 0 AndAlso Patterns.Any(Function(r) r.IsMatch(f.Name))
                         Select f.Name Order By Name.ToUpperInvariant).ToArray
            Items.Clear()
            Items.AddRange(Names)
        End Sub

        ''' <summary>"*" and "?" are the wildcards; a trailing ".*" also takes names without an extension.</summary>
        Private Shared Function WildcardRegex(Pattern As String) As Regex
            Dim s As String = Regex.Escape(Pattern.Trim).Replace("\*", ".*").Replace("\?", ".")
            If s.EndsWith("\..*") Then s = s.Substring(0, s.Length - 4) & "(\..*)?"
            Return New Regex("^" & s & "$", RegexOptions.IgnoreCase)
        End Function
    End Class

    ''' <summary>A list of the folders in Path.</summary>
    Public Class DirListBox
        Inherits ListBox

        Private m_Path As String = Directory.GetCurrentDirectory()

        Public Property Path As String
            Get
                Return m_Path
            End Get
            Set(value As String)
                m_Path = value
                Items.Clear()
                Items.AddRange((From d In New DirectoryInfo(m_Path).GetDirectories() Select d.Name Order By Name.ToUpperInvariant).ToArray)
            End Set
        End Property
    End Class
End Namespace
