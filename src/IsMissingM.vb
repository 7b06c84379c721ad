' IsMissing, which the files still call from their VB6 days: VB.NET has none, so the program holds it.
Module IsMissingM
    ''' <summary>
    ''' True when an Optional argument was left at its default of Nothing. A Boolean or Date argument,
    ''' or a String defaulting to "", always arrives with a value and so is never missing.
    ''' </summary>
    Public Function IsMissing(ByVal Argument As Object) As Boolean
        Return Argument Is Nothing
    End Function
End Module
