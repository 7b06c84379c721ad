' Stand-in for the Microsoft Scripting Runtime (scrrun.dll) FileSystemObject, over System.IO.
Imports System.Runtime.InteropServices
Namespace Scripting
    <ProgId("Scripting.FileSystemObject")>
    Public Class FileSystemObject
        Public Function FileExists(path As String) As Boolean
            Return IO.File.Exists(path)
        End Function
    End Class
End Namespace
