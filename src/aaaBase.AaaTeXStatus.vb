Partial Module aaaBase
    ''' <summary>
    ''' Status text of the current FreshBooks export row, and one per exported row (the first
    ''' column of the status file written by the FreshBooks export).
    ''' </summary>
    Public AaaTeXStatus As String = ""
    Public AaaTeXStatusAR() As String
End Module
