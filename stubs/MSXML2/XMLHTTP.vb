' Stand-in for MSXML 4.0's XMLHTTP request objects (msxml4.dll: XMLHTTP, XMLHTTP40, XMLHTTPClass), over System.Net.
Imports System.Net
Imports System.Text
Imports System.Threading.Tasks
Namespace MSXML2
    Public Class XMLHTTP
        Private Method As String, Url As String, IsAsync As Boolean, Credentials As NetworkCredential
        Private ReadOnly Headers As New List(Of KeyValuePair(Of String, String))
        Private ResponseBytes As Byte(), ResponseCharset As String, ResponseHeaders As String = ""
        Private Failure As Exception
        Private _readyState As Integer, _status As Integer, _statusText As String = ""

        ' 0 before open, 1 once opened, 4 when the whole answer has arrived.
        Public ReadOnly Property readyState As Integer
            Get
                Return Threading.Volatile.Read(_readyState)
            End Get
        End Property

        Public ReadOnly Property status As Integer
            Get
                Return _status
            End Get
        End Property

        Public ReadOnly Property statusText As String
            Get
                Return _statusText
            End Get
        End Property

        Public Sub open(bstrMethod As String, bstrUrl As String, Optional varAsync As Object = True, Optional bstrUser As Object = Nothing, Optional bstrPassword As Object = Nothing)
            Method = bstrMethod.ToUpperInvariant()
            Url = bstrUrl
            IsAsync = CBool(varAsync)
            Credentials = If(bstrUser Is Nothing, Nothing, New NetworkCredential(CStr(bstrUser), CStr(If(bstrPassword, ""))))
            Headers.Clear()
            ResponseBytes = Nothing
            Failure = Nothing
            _readyState = 1
        End Sub

        Public Sub setRequestHeader(bstrHeader As String, bstrValue As String)
            Headers.Add(New KeyValuePair(Of String, String)(bstrHeader, bstrValue))
        End Sub

        ' A synchronous request is done when send returns; an asynchronous one runs on and sets readyState 4.
        Public Sub send(Optional varBody As Object = Nothing)
            If Not IsAsync Then
                Exchange(varBody)
                Return
            End If
            Task.Run(Sub()
                         Try
                             Exchange(varBody)
                         Catch ex As Exception
                             Failure = ex
                             Threading.Volatile.Write(_readyState, 4)
                         End Try
                     End Sub)
        End Sub

        Private Sub Exchange(body As Object)
            Dim req = CType(WebRequest.Create(Url), HttpWebRequest)
            req.Method = Method
            If Credentials IsNot Nothing Then req.Credentials = Credentials
            For Each h In Headers
                Select Case h.Key.ToLowerInvariant()
                    Case "content-type" : req.ContentType = h.Value
                    Case "connection" : If String.Equals(h.Value, "close", StringComparison.OrdinalIgnoreCase) Then req.KeepAlive = False
                    ' Headers other than these two go to Headers.Add, which throws for headers
                    ' .NET reserves, such as Accept, User-Agent or Referer, where MSXML sends
                    ' them.
                    Case Else : req.Headers.Add(h.Key, h.Value)
                End Select
            Next
            ' A string body goes out as UTF-8; GET and HEAD carry none.
            If body IsNot Nothing AndAlso Method <> "GET" AndAlso Method <> "HEAD" Then
                ' Any body other than a byte array goes through CStr, so a DOM document given as
                ' the body throws here, whereas MSXML sends that document's XML.
                Dim data = If(TypeOf body Is Byte(), CType(body, Byte()), Encoding.UTF8.GetBytes(CStr(body)))
                req.ContentLength = data.Length
                Using s = req.GetRequestStream()
                    s.Write(data, 0, data.Length)
                End Using
            End If
            Dim resp As HttpWebResponse
            Try
                resp = CType(req.GetResponse(), HttpWebResponse)
            Catch ex As WebException When ex.Response IsNot Nothing
                resp = CType(ex.Response, HttpWebResponse)
            End Try
            Using resp
                Using ms As New IO.MemoryStream
                    resp.GetResponseStream().CopyTo(ms)
                    ResponseBytes = ms.ToArray()
                End Using
                Dim contentType = If(resp.ContentType, "")
                Dim at = contentType.IndexOf("charset=", StringComparison.OrdinalIgnoreCase)
                ResponseCharset = If(at < 0, "", contentType.Substring(at + 8).Split(";"c)(0).Trim().Trim(""""c))
                Dim sb As New StringBuilder
                For Each k As String In resp.Headers.AllKeys
                    sb.Append(k).Append(": ").Append(resp.Headers(k)).Append(vbCrLf)
                Next
                ResponseHeaders = sb.ToString()
                _status = CInt(resp.StatusCode)
                _statusText = resp.StatusDescription
            End Using
            Threading.Volatile.Write(_readyState, 4)
        End Sub

        ' The body decoded by its byte order mark, else the charset the server names, else UTF-8. A failed
        ' asynchronous request raises here.
        Public ReadOnly Property responseText As String
            Get
                If Failure IsNot Nothing Then Throw Failure
                If ResponseBytes Is Nothing Then Return ""
                Dim enc As Encoding = Encoding.UTF8
                Try
                    If ResponseCharset <> "" Then enc = Encoding.GetEncoding(ResponseCharset)
                Catch ex As ArgumentException
                End Try
                Using r As New IO.StreamReader(New IO.MemoryStream(ResponseBytes), enc, True)
                    Return r.ReadToEnd()
                End Using
            End Get
        End Property

        ' Typed Object, as in the MSXML type library.
        Public ReadOnly Property responseXML As Object
            Get
                ' The body is parsed whatever its content type; MSXML fills responseXML only when
                ' the response has an XML content type and otherwise leaves it empty.
                Dim doc As New DOMDocument40
                doc.loadXML(responseText)
                Return doc
            End Get
        End Property

        Public Function getAllResponseHeaders() As String
            Return ResponseHeaders
        End Function
    End Class

    Public Class XMLHTTP40
        Inherits XMLHTTP
    End Class

    Public Class XMLHTTPClass
        Inherits XMLHTTP40
    End Class
End Namespace
