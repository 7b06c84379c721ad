' Stand-in for the WooCommerceNET library's RestAPI: the client that sends one call to a store's
' WooCommerce REST API (v3 URL given to the constructor) over HTTP, with JSON through Newtonsoft.Json.
Imports System.IO
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json

Namespace WooCommerceNET
    Public Class RestAPI
        Private ReadOnly wcUrl As String
        Private ReadOnly wcKey As String
        Private ReadOnly wcSecret As String
        Private ReadOnly wcAuthorizedHeader As Boolean
        Private ReadOnly wcJsonSerializeFilter As Func(Of String, String)
        Private ReadOnly wcJsonDeserializeFilter As Func(Of String, String)
        Private ReadOnly wcRequestFilter As Action(Of HttpWebRequest)
        Private ReadOnly wcResponseFilter As Action(Of HttpWebResponse)

        ''' <summary>
        ''' url is the store's REST root, e.g. https://shop/wp-json/wc/v3/. With authorizedHeader the
        ''' consumer key and secret go in an HTTP Basic header, otherwise in the query string. The
        ''' filters, when given, see the outgoing JSON, the incoming JSON, the request and the response.
        ''' </summary>
        Public Sub New(url As String, key As String, secret As String, Optional authorizedHeader As Boolean = True,
                       Optional jsonSerializeFilter As Func(Of String, String) = Nothing,
                       Optional jsonDeserializeFilter As Func(Of String, String) = Nothing,
                       Optional requestFilter As Action(Of HttpWebRequest) = Nothing,
                       Optional responseFilter As Action(Of HttpWebResponse) = Nothing)
            wcUrl = If(url.EndsWith("/"), url, url & "/")
            wcKey = key
            wcSecret = secret
            wcAuthorizedHeader = authorizedHeader
            wcJsonSerializeFilter = jsonSerializeFilter
            wcJsonDeserializeFilter = jsonDeserializeFilter
            wcRequestFilter = requestFilter
            wcResponseFilter = responseFilter
        End Sub

        Public Overridable Function DeserializeJSon(Of T)(jsonString As String) As T
            Return JsonConvert.DeserializeObject(Of T)(jsonString)
        End Function

        Public Overridable Function SerializeJSon(Of T)(a As T) As String
            Return JsonConvert.SerializeObject(a)
        End Function

        ''' <summary>
        ''' Sends one call to endpoint (relative to the REST root) and reads the reply as TResult. A
        ''' reply with an error status throws, with the store's reply text as the message.
        ''' </summary>
        Friend Function SendRequest(Of TResult)(endpoint As String, method As String, bodyJson As String,
                                                 parms As Dictionary(Of String, String)) As TResult
            Dim query As New List(Of String)
            If parms IsNot Nothing Then
                For Each p In parms
                    query.Add(Uri.EscapeDataString(p.Key) & "=" & Uri.EscapeDataString(p.Value))
                Next
            End If
            If Not wcAuthorizedHeader Then
                query.Add("consumer_key=" & Uri.EscapeDataString(wcKey))
                query.Add("consumer_secret=" & Uri.EscapeDataString(wcSecret))
            End If
            Dim requestUrl As String = wcUrl & endpoint
            If query.Count > 0 Then requestUrl &= "?" & String.Join("&", query)

            Dim request As HttpWebRequest = CType(WebRequest.Create(requestUrl), HttpWebRequest)
            request.Method = method
            request.Accept = "application/json"
            If wcAuthorizedHeader Then
                request.Headers(HttpRequestHeader.Authorization) = "Basic " & Convert.ToBase64String(Encoding.UTF8.GetBytes(wcKey & ":" & wcSecret))
            End If
            wcRequestFilter?.Invoke(request)
            If bodyJson IsNot Nothing Then
                If wcJsonSerializeFilter IsNot Nothing Then bodyJson = wcJsonSerializeFilter(bodyJson)
                Dim bytes As Byte() = Encoding.UTF8.GetBytes(bodyJson)
                request.ContentType = "application/json"
                request.ContentLength = bytes.Length
                Using rs As Stream = request.GetRequestStream()
                    rs.Write(bytes, 0, bytes.Length)
                End Using
            End If

            Dim replyText As String
            Try
                Using response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)
                    wcResponseFilter?.Invoke(response)
                    Using sr As New StreamReader(response.GetResponseStream())
                        replyText = sr.ReadToEnd()
                    End Using
                End Using
            Catch ex As WebException When ex.Response IsNot Nothing
                Using sr As New StreamReader(ex.Response.GetResponseStream())
                    replyText = sr.ReadToEnd()
                End Using
                Throw New Exception(replyText, ex)
            End Try
            If wcJsonDeserializeFilter IsNot Nothing Then replyText = wcJsonDeserializeFilter(replyText)
            Return DeserializeJSon(Of TResult)(replyText)
        End Function
    End Class
End Namespace
