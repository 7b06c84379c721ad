Namespace Extensions
Public Module StringExtensions
    <System.Runtime.CompilerServices.Extension>
    Function ToUrlSlug(ByVal value As String) As String

        'First to lower case 
        value = value.ToLowerInvariant()

        'Remove all accents
        Dim bytes = System.Text.Encoding.GetEncoding("Cyrillic").GetBytes(value)
        ' Decoding as ASCII turns every byte above 127 into a question mark, which the
        ' invalid-character step removes, so only characters the code page maps into ASCII
        ' survive.
        value = System.Text.Encoding.ASCII.GetString(bytes)

        'Replace spaces 
        value = System.Text.RegularExpressions.Regex.Replace(value, "\s", "-", System.Text.RegularExpressions.RegexOptions.Compiled)

        'Remove invalid chars 
        value = System.Text.RegularExpressions.Regex.Replace(value, "[^a-z0-9\s_-]", "", System.Text.RegularExpressions.RegexOptions.Compiled)

        'Trim dashes from end 
        value = value.Trim("-"c, "_"c)

        'Replace double occurences of - or _ 
        value = System.Text.RegularExpressions.Regex.Replace(value, "([-_]){2,}", "$1", System.Text.RegularExpressions.RegexOptions.Compiled)

        ' For "Hello  World!" the steps give "hello--world!", then "hello--world", then
        ' "hello-world".
        Return value
    End Function
End Module
End Namespace
