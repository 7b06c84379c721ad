Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms

Module ChangeControl
    ''' <summary>
    ''' Public string field, set to an empty string at startup.
    ''' </summary>
    Public BETA As String = ""

End Module
