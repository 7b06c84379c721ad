Imports Newtonsoft.Json.Serialization

''' <summary>
''' Newtonsoft.Json resolver that renames every serialized property to snake case through
''' ToSnakeCase.
''' </summary>
Public Class SnakeCaseContractResolver
Inherits DefaultContractResolver

  Protected Overrides Function ResolvePropertyName(ByVal propertyName As String) As String
    Return ToSnakeCase(propertyName)
  End Function

  ''' <summary>
  ''' Lowercases each character and adds an underscore at word, acronym and digit boundaries; null
  ''' or empty input comes back unchanged. Example: "HTTPServer" becomes "http_server" and
  ''' "Line2Text" becomes "line_2_text".
  ''' </summary>
  Public Shared Function ToSnakeCase(ByVal input As String) As String
    If String.IsNullOrEmpty(input) Then
      Return input
    End If

    Dim result = ""

    For i = 0 To input.Length - 1
      Dim isLast = (i = input.Length - 1)
      Dim isSecondToLast = (i = input.Length - 2)

      Dim current = input(i)
      ' Past the end, next and after hold the zero character, which is neither upper nor digit, so
      ' no underscore follows there.
      Dim [next] = If(isLast, Nothing, input(i + 1))
      Dim after = If((isSecondToLast OrElse isLast), Nothing, input(i + 2))

      ' The current character should always be lowercase.
      result &= Char.ToLowerInvariant(current)

      If Not Char.IsDigit(current) AndAlso Char.IsUpper([next]) Then
        If Char.IsUpper(current) Then
          ' `current` is part of an acronym.
          If Not isLast AndAlso Not isSecondToLast AndAlso Not Char.IsUpper(after) Then
            ' The acronym is complete. Add an underscore.
            result &= "_"
          End If
        Else
          ' The current character is lowercase. Add an underscore.
          result &= "_"
        End If
      End If

      If Not Char.IsDigit(current) AndAlso Char.IsDigit([next]) Then
        result &= "_"
      End If

      ' The isLast test keeps a trailing digit from getting an underscore.
      If Char.IsDigit(current) AndAlso Not Char.IsDigit([next]) AndAlso Not isLast Then
        result &= "_"
      End If
    Next

    Return result
  End Function

End Class
