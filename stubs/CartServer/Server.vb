' Stand-in for the carts' web APIs: the listener, the routing of a call to its cart's handler, and
' the log of every call (requests.log in the data folder).
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions

Namespace CartServer
    ''' <summary>One call as a cart's handler reads it.</summary>
    Public Class CartRequest
        Public Method As String
        ''' <summary>The path, percent-escapes undone ("+" stays "+").</summary>
        Public Path As String
        Public RawUrl As String
        ''' <summary>Scheme, host and port as the caller addressed them, e.g. http://127.0.0.1:8123.</summary>
        Public BaseUrl As String
        Public Query As Dictionary(Of String, String)
        Public Headers As Specialized.NameValueCollection
        Public Body As String
        ''' <summary>The route's match on Path; its named groups carry ids and the like.</summary>
        Public Match As Match

        ''' <summary>A query value, "" when absent.</summary>
        Public Function Arg(pName As String) As String
            Dim v As String = Nothing
            Return If(Query.TryGetValue(pName, v), v, "")
        End Function

        ''' <summary>The body read as a form (name=value&amp;...).</summary>
        Public Function Form() As Dictionary(Of String, String)
            Return ParseQuery(Body)
        End Function

        Public Function Group(pName As String) As String
            Return Match.Groups(pName).Value
        End Function

        Public Shared Function ParseQuery(pText As String) As Dictionary(Of String, String)
            Dim Result As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each Pair As String In pText.Split("&"c)
                If Pair = "" Then Continue For
                Dim Eq As Integer = Pair.IndexOf("="c)
                Dim Name As String = If(Eq < 0, Pair, Pair.Substring(0, Eq))
                Dim Value As String = If(Eq < 0, "", Pair.Substring(Eq + 1))
                Result(Uri.UnescapeDataString(Name.Replace("+", " "))) = Uri.UnescapeDataString(Value.Replace("+", " "))
            Next
            Return Result
        End Function
    End Class

    ''' <summary>What a handler answers.</summary>
    Public Class CartResponse
        Public Status As Integer = 200
        Public ContentType As String = "text/plain"
        Public Body As String = ""
        Public Headers As New Specialized.NameValueCollection

        Public Shared Function Text(pBody As String, Optional pStatus As Integer = 200, Optional pType As String = "text/plain") As CartResponse
            Return New CartResponse With {.Body = pBody, .Status = pStatus, .ContentType = pType}
        End Function

        ''' <summary>An XML document: the declaration, then the element on one line.</summary>
        Public Shared Function Xml(pRoot As XElement, Optional pStatus As Integer = 200) As CartResponse
            Return Text("<?xml version=""1.0"" encoding=""UTF-8""?>" & pRoot.ToString(SaveOptions.DisableFormatting), pStatus, "application/xml")
        End Function

        Public Shared Function Json(pBody As JToken, Optional pStatus As Integer = 200) As CartResponse
            Return Text(pBody.ToString(Newtonsoft.Json.Formatting.None), pStatus, "application/json")
        End Function
    End Class

    ''' <summary>
    ''' The HTTP server. Carts add their calls with AddRoute: a method ("*" for any), a pattern
    ''' matched on the path whatever the host, and the handler. The first route that fits answers;
    ''' a call no route fits gets 404. Calls are answered one at a time.
    ''' </summary>
    Public Class Server
        Public ReadOnly Store As DataStore
        Private ReadOnly Routes As New List(Of Tuple(Of String, Regex, Func(Of CartRequest, CartResponse)))

        Public Sub New(pStore As DataStore)
            Store = pStore
        End Sub

        Public Sub AddRoute(pMethod As String, pPattern As String, pHandler As Func(Of CartRequest, CartResponse))
            Routes.Add(Tuple.Create(pMethod, New Regex(pPattern, RegexOptions.IgnoreCase), pHandler))
        End Sub

        ''' <summary>
        ''' Answers http on pPort for each host, and https on pHttpsPort (unless 0) for each named
        ''' host: Mono's HttpListener takes the certificate of that port from
        ''' ~/.config/.mono/httplistener/&lt;port&gt;.cer and .pvk (XDG_CONFIG_HOME when set).
        ''' </summary>
        Public Sub Run(pHosts As List(Of String), pPort As Integer, Optional pHttpsPort As Integer = 0)
            Dim Listener As New HttpListener
            For Each Host As String In pHosts
                Listener.Prefixes.Add("http://" & Host & ":" & pPort & "/")
                If pHttpsPort > 0 AndAlso Host <> "127.0.0.1" Then Listener.Prefixes.Add("https://" & Host & ":" & pHttpsPort & "/")
            Next
            Listener.Start()
            Console.WriteLine("CartServer listening on http://127.0.0.1:" & pPort & "/ data=" & Store.Folder)
            Do
                Dim Context As HttpListenerContext = Listener.GetContext
                Try
                    Answer(Context)
                Catch ex As Exception
                    Console.WriteLine("CartServer: " & ex.Message)
                End Try
            Loop
        End Sub

        Private Sub Answer(pContext As HttpListenerContext)
            Dim Http As HttpListenerRequest = pContext.Request
            Dim Req As New CartRequest With {.Method = Http.HttpMethod.ToUpperInvariant, .RawUrl = Http.RawUrl, .Headers = Http.Headers,
                .BaseUrl = Http.Url.GetLeftPart(UriPartial.Authority)}
            Dim Q As Integer = Req.RawUrl.IndexOf("?"c)
            Req.Path = Uri.UnescapeDataString(If(Q < 0, Req.RawUrl, Req.RawUrl.Substring(0, Q)))
            Req.Query = CartRequest.ParseQuery(If(Q < 0, "", Req.RawUrl.Substring(Q + 1)))
            Using sr As New StreamReader(Http.InputStream, Encoding.UTF8)
                Req.Body = sr.ReadToEnd
            End Using
            Dim Resp As CartResponse
            Try
                Resp = Dispatch(Req)
            Catch ex As Exception
                Resp = CartResponse.Text("CartServer error: " & ex.Message, 500)
            End Try
            Log(Req, Resp)
            Dim Bytes As Byte() = Encoding.UTF8.GetBytes(Resp.Body)
            With pContext.Response
                .StatusCode = Resp.Status
                .Headers.Add(Resp.Headers)
                If Resp.Status <> 204 Then
                    .ContentType = Resp.ContentType & "; charset=utf-8"
                    .ContentLength64 = Bytes.Length
                    .OutputStream.Write(Bytes, 0, Bytes.Length)
                End If
                .Close()
            End With
        End Sub

        Public Function Dispatch(pReq As CartRequest) As CartResponse
            For Each R In Routes
                If R.Item1 <> "*" AndAlso R.Item1 <> pReq.Method Then Continue For
                pReq.Match = R.Item2.Match(pReq.Path)
                If pReq.Match.Success Then Return R.Item3(pReq)
            Next
            Return CartResponse.Text("No such call: " & pReq.Method & " " & pReq.Path, 404)
        End Function

        ''' <summary>One entry a call: time, method, URL, host and headers, the body, the answer's status.</summary>
        Private Sub Log(pReq As CartRequest, pResp As CartResponse)
            Dim sb As New StringBuilder
            sb.Append(Format(Now, "yyyy-MM-dd HH:mm:ss")).Append(" ").Append(pReq.Method).Append(" ").Append(pReq.BaseUrl).Append(pReq.RawUrl)
            sb.Append(" -> ").Append(pResp.Status).AppendLine()
            For Each Name As String In pReq.Headers.AllKeys
                sb.Append("  ").Append(Name).Append(": ").Append(pReq.Headers(Name)).AppendLine()
            Next
            If pReq.Body <> "" Then sb.Append("  body: ").Append(pReq.Body).AppendLine()
            File.AppendAllText(Path.Combine(Store.Folder, "requests.log"), sb.ToString)
        End Sub
    End Class
End Namespace
