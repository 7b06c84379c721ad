''' <summary>
''' The cipher of the activation file (CTLPath &amp; ActRegFn). The activation data is the maker's and
''' is kept from a reader, so nothing here decrypts it: Decrypt answers "" with a "Decrypt Err="
''' reason, and ProductUpdateRequestVer then treats the activation file as invalid.
''' </summary>
Public NotInheritable Class StringCipher

    ''' <summary>
    ''' Always fails: pOutReason gets "Decrypt Err=" and the result is "". The caller passes False
    ''' for pShowErrors; nothing is shown either way.
    ''' </summary>
    Public Shared Function Decrypt(ByVal pCipherText As String, ByVal pPassPhrase As String, ByVal pShowErrors As Boolean, ByRef pOutReason As String) As String
        pOutReason = "Decrypt Err=0 the activation data can't be decrypted here"
        Return ""
    End Function
End Class
