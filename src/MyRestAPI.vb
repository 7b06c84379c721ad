Imports System.Net
Imports Newtonsoft.Json

''' <summary>
''' Routes the WooCommerce.NET client's JSON reading and writing through Newtonsoft.Json, first
''' cutting away any HTML text that comes before a reply's JSON.
''' </summary>
Public Class MyRestAPI
    Inherits WooCommerceNET.RestAPI

    Public Sub New(ByVal url As String, ByVal key As String, ByVal secret As String, Optional ByVal authorizedHeader As Boolean = True, Optional ByVal jsonSerializeFilter As Func(Of String, String) = Nothing, Optional ByVal jsonDeserializeFilter As Func(Of String, String) = Nothing, Optional ByVal requestFilter As Action(Of HttpWebRequest) = Nothing)
        ' Forwards every option to the base client, always giving Nothing as its last argument.
        MyBase.New(url, key, secret, authorizedHeader, jsonSerializeFilter, jsonDeserializeFilter, requestFilter, Nothing)
    End Sub

    Public Overrides Function DeserializeJSon(Of T)(jsonString As String) As T
        ' Runs only when the first non-blank character is '<'. Everything before the first '{' is
        ' dropped, so '<b>x</b>{"a":1}' becomes '{"a":1}'. With no '{', the server's text is
        ' raised as an exception message.
        If jsonString.Trim.StartsWith("<") Then
            'occur especially when server setting is not correct
            'old json string (e.g. {"data":[{"title":"ABCD", ....}]})
            'new json string (e.g. <b>Error Message: 'Storage_Exception'</b><p>Please contact to system administrator for resolving this problem.)
            Dim braceIndex As Integer = jsonString.IndexOf("{")
            If braceIndex < 0 Then Throw New Exception(jsonString)
            jsonString = jsonString.Substring(braceIndex, jsonString.Length - braceIndex)
        End If
        Return JsonConvert.DeserializeObject(Of T)(jsonString)
    End Function

    Public Overrides Function SerializeJSon(Of T)(a As T) As String
        Return JsonConvert.SerializeObject(a)
    End Function
End Class
