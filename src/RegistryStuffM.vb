Imports Microsoft.Win32

''' <summary>
''' Reads, tests and deletes registry keys through Microsoft.Win32.Registry (under Mono, Mono's own
''' registry). A root is a hive handle, &amp;H80000001 for HKEY_CURRENT_USER or &amp;H80000002 for
''' HKEY_LOCAL_MACHINE, or a handle that RegOpenKey handed out. An absent key or value reads as "".
''' RegOpenKey and RegDeleteKey answer as the Windows calls of those names do: 0 when done, 2 when
''' the key is not there, 5 when it may not be opened or deleted, 6 for an unknown root.
''' </summary>
Module RegistryStuffM

    Private Const ERROR_SUCCESS As Integer = 0
    Private Const ERROR_FILE_NOT_FOUND As Integer = 2
    Private Const ERROR_ACCESS_DENIED As Integer = 5
    Private Const ERROR_INVALID_HANDLE As Integer = 6
    ''' <summary>
    ''' Keys opened by RegOpenKey; handle N is entry N - 1.
    ''' </summary>
    Private OpenedKeys As New List(Of RegistryKey)

    Private Function RootKey(ByVal pRoot As Integer) As RegistryKey
        Select Case pRoot
            Case &H80000001
                Return Registry.CurrentUser
            Case &H80000002
                Return Registry.LocalMachine
        End Select
        If pRoot > 0 AndAlso pRoot <= OpenedKeys.Count Then Return OpenedKeys(pRoot - 1)
        Return Nothing
    End Function

    ''' <summary>
    ''' Opens pKey under the root, or returns Nothing when the root is unknown or the key absent.
    ''' Trailing backslashes, as in "Software\Microsoft\Windows NT\CurrentVersion\", are dropped.
    ''' </summary>
    Private Function OpenKey(ByVal pRoot As Integer, ByVal pKey As String, Optional ByVal pWritable As Boolean = False) As RegistryKey
        Dim Root As RegistryKey = RootKey(pRoot)
        If Root Is Nothing Then Return Nothing
        Return Root.OpenSubKey(pKey.Trim("\"c), pWritable)
    End Function

    ''' <summary>
    ''' The value pValueName of key pKey as text, or "" when the key or the value is absent or
    ''' unreadable. The callers pass pQuiet True; nothing is shown either way.
    ''' </summary>
    Public Function regQuery_A_Key(ByVal pRoot As Integer, ByVal pKey As String, ByVal pValueName As String, ByVal pQuiet As Boolean) As String
        Try
            Using Key As RegistryKey = OpenKey(pRoot, pKey)
                If Key Is Nothing Then Return ""
                Return CStr(Key.GetValue(pValueName, ""))
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Function regDoes_Key_Exist(ByVal pRoot As Integer, ByVal pKey As String) As Boolean
        Try
            Using Key As RegistryKey = OpenKey(pRoot, pKey)
                Return Key IsNot Nothing
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes the key pSubKey under pKey, for example "LORVETOR\POSEI1" under "Software". A key
    ''' that holds other keys stays, as with RegDeleteKey. False when nothing was deleted.
    ''' </summary>
    Public Function regDelete_A_Key(ByVal pRoot As Integer, ByVal pKey As String, ByVal pSubKey As String) As Boolean
        Try
            Using Key As RegistryKey = OpenKey(pRoot, pKey, True)
                If Key Is Nothing Then Return False
                Key.DeleteSubKey(pSubKey.Trim("\"c))
                Return True
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes the value pValueName of key pKey, the one regQuery_A_Key reads under that name.
    ''' False when the key could not be opened.
    ''' </summary>
    Public Function regDelete_Sub_Key(ByVal pRoot As Integer, ByVal pKey As String, ByVal pValueName As String) As Boolean
        Try
            Using Key As RegistryKey = OpenKey(pRoot, pKey, True)
                If Key Is Nothing Then Return False
                Key.DeleteValue(pValueName, False)
                Return True
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Opens lpSubKey under hKey for writing and hands its handle out in phkResult (0 on failure).
    ''' </summary>
    Public Function RegOpenKey(ByVal hKey As Integer, ByVal lpSubKey As String, ByRef phkResult As Integer) As Integer
        Dim Key As RegistryKey
        phkResult = 0
        If RootKey(hKey) Is Nothing Then Return ERROR_INVALID_HANDLE
        Try
            Key = OpenKey(hKey, lpSubKey, True)
        Catch ex As Exception
            Return ERROR_ACCESS_DENIED
        End Try
        If Key Is Nothing Then Return ERROR_FILE_NOT_FOUND
        OpenedKeys.Add(Key)
        phkResult = OpenedKeys.Count
        Return ERROR_SUCCESS
    End Function

    ''' <summary>
    ''' Deletes the key lpSubKey under hKey; a key that holds other keys is refused.
    ''' </summary>
    Public Function RegDeleteKey(ByVal hKey As Integer, ByVal lpSubKey As String) As Integer
        Dim Root As RegistryKey = RootKey(hKey)
        If Root Is Nothing Then Return ERROR_INVALID_HANDLE
        Try
            Root.DeleteSubKey(lpSubKey.Trim("\"c))
            Return ERROR_SUCCESS
        Catch ex As ArgumentException
            Return ERROR_FILE_NOT_FOUND
        Catch ex As Exception
            Return ERROR_ACCESS_DENIED
        End Try
    End Function
End Module
