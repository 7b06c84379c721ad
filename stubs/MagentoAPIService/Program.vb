' Stand-in for the maker's Magento order download helper, LorveTorMagentoAPIServiceSOLE.exe (also
' shelled as LorveTorMagentoAPIServiceSole.exe and LorveTorMagentoAPIService.exe), which
' MagentoAPIm.MagentoAPIGetOrders runs and waits for: it reads the store's orders through the Magento
' SOAP API (v2) and writes them as the tab-delimited file the import reads.
Imports System.IO
Imports System.Net

Namespace MagentoAPIService
    ''' <summary>
    ''' LorveTorMagentoAPIService /Run /OutFFn=&lt;tdt&gt; [/FromLastDate=yyyy-MM-dd | /FromDate=yyyy-MM-dd
    ''' /ToDate=yyyy-MM-dd] /Data=&lt;user&gt;|||&lt;API key&gt;|||&lt;store URL, / written !!!&gt;
    ''' /XSLTPTH=... /PTH=... /StatusLog=&lt;log&gt; [/Table=Order]: logs in at the store's
    ''' index.php/api/v2_soap/index/ (https:// in front when the URL has no scheme, as the program's
    ''' own Magento calls do), lists the orders created in the dates (salesOrderList), reads each
    ''' (salesOrderInfo) and ends the session. The file has a heading row, then a row an item of an
    ''' order: the order's fields, then the item's fields the order has not (sku, name, qty_ordered,
    ''' price...), by Magento's names. The status log says "0,&lt;n&gt; orders", "1,No orders" or
    ''' "9,reason"; it is written before the file is put in place, as the program waits for the log
    ''' and then reads the file.
    ''' </summary>
    Module Program
        Private ReadOnly Env As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
        Private ReadOnly Urn As XNamespace = "urn:Magento"

        Function Main() As Integer
            Dim Args As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Dim Key As String = ""
            For Each Word As String In Environment.GetCommandLineArgs.Skip(1)
                Dim Eq As Integer = Word.IndexOf("="c)
                If Word.StartsWith("/") AndAlso Eq > 0 Then
                    Key = Word.Substring(1, Eq - 1)
                    Args(Key) = Word.Substring(Eq + 1)
                ElseIf Key <> "" AndAlso Not Word.StartsWith("/") Then
                    Args(Key) &= " " & Word
                End If
            Next
            Dim Arg As Func(Of String, String) = Function(k) If(Args.ContainsKey(k), Args(k).Trim, "")
            Dim OutFFn As String = Arg("OutFFn")
            Dim Cut As Integer = Math.Max(OutFFn.LastIndexOf("\"c), OutFFn.LastIndexOf("/"c))
            Dim Temp As String = OutFFn.Substring(0, Cut + 1) & "~" & OutFFn.Substring(Cut + 1)
            Try
                Dim Data As String() = Arg("Data").Split({"|||"}, StringSplitOptions.None)
                Dim Url As String = Data(2).Replace("!!!", "/")
                If Not Url.ToLower.StartsWith("https://") AndAlso Not Url.ToLower.StartsWith("http://") Then Url = "https://" & Url
                If Not Url.ToLower.EndsWith("soap/index/") Then Url = Url.TrimEnd("/"c) & "/index.php/api/v2_soap/index/"
                Dim Session As String = CallApi(Url, New XElement(Urn + "login", New XElement("username", Data(0)), New XElement("apiKey", Data(1)))).Value.Trim
                Dim Filters As New XElement("complex_filter")
                Dim Created = Sub(pOp As String, pDate As String) Filters.Add(New XElement("complexObjectArray", New XElement("key", "created_at"), New XElement("value", New XElement("key", pOp), New XElement("value", pDate))))
                If Arg("FromLastDate") <> "" Then Created("from", Arg("FromLastDate"))
                If Arg("FromDate") <> "" Then Created("from", Arg("FromDate"))
                If Arg("ToDate") <> "" Then Created("to", Arg("ToDate") & " 23:59:59")
                Dim List As XElement = CallApi(Url, New XElement(Urn + "salesOrderList", New XElement("sessionId", Session), New XElement("filters", Filters)))
                Dim Rows As New List(Of Dictionary(Of String, String))
                Dim Orders As Integer = 0
                For Each Entry As XElement In List.Descendants("increment_id")
                    Dim Order As XElement = CallApi(Url, New XElement(Urn + "salesOrderInfo", New XElement("sessionId", Session), New XElement("orderIncrementId", Entry.Value.Trim))).Element("result")
                    Dim Head As New Dictionary(Of String, String)
                    Leaves(Order, Head)
                    Dim Items As List(Of XElement) = If(Order.Element("items")?.Elements.ToList, New List(Of XElement))
                    If Items.Count = 0 Then Rows.Add(Head)
                    For Each Item As XElement In Items
                        Dim Row As New Dictionary(Of String, String)(Head)
                        Leaves(Item, Row)
                        Rows.Add(Row)
                    Next
                    Orders += 1
                Next
                CallApi(Url, New XElement(Urn + "endSession", New XElement("sessionId", Session)))
                If Orders = 0 Then
                    File.WriteAllText(Arg("StatusLog"), "1,No orders" & vbCrLf)
                    Return 0
                End If
                Dim Columns As List(Of String) = Rows.SelectMany(Function(r) r.Keys).Distinct.ToList
                Using W As New StreamWriter(Temp, False)
                    W.WriteLine(String.Join(vbTab, Columns))
                    For Each R As Dictionary(Of String, String) In Rows
                        W.WriteLine(String.Join(vbTab, Columns.Select(Function(c) If(R.ContainsKey(c), R(c), ""))))
                    Next
                End Using
                File.WriteAllText(Arg("StatusLog"), "0," & Orders & " orders" & vbCrLf)
                If File.Exists(OutFFn) Then File.Delete(OutFFn)
                File.Move(Temp, OutFFn)
                Return 0
            Catch ex As Exception
                File.WriteAllText(Arg("StatusLog"), "9," & ex.Message.Replace(",", ";").Replace(vbCrLf, " ") & vbCrLf)
                Return 1
            End Try
        End Function

        ''' <summary>The text of each element under pParent that holds no others, by its name, unless pOut has that name.</summary>
        Private Sub Leaves(pParent As XElement, pOut As Dictionary(Of String, String))
            For Each E As XElement In pParent.Elements.Where(Function(x) Not x.HasElements)
                If Not pOut.ContainsKey(E.Name.LocalName) Then pOut(E.Name.LocalName) = E.Value.Replace(vbTab, " ").Replace(vbCr, " ").Replace(vbLf, " ").Trim
            Next
        End Sub

        ''' <summary>Posts the call in a SOAP envelope; gives the call's response element, or throws the fault's text.</summary>
        Private Function CallApi(pUrl As String, pCall As XElement) As XElement
            Dim Reply As String
            Using Client As New WebClient With {.Encoding = Text.Encoding.UTF8}
                Client.Headers(HttpRequestHeader.ContentType) = "text/xml; charset=utf-8"
                Try
                    Reply = Client.UploadString(pUrl, New XElement(Env + "Envelope", New XElement(Env + "Body", pCall)).ToString)
                Catch ex As WebException When ex.Response IsNot Nothing
                    Reply = New StreamReader(ex.Response.GetResponseStream).ReadToEnd
                End Try
            End Using
            Dim Answer As XElement = XElement.Parse(Reply).Element(Env + "Body").Elements.First
            If Answer.Name = Env + "Fault" Then Throw New Exception(Answer.Element("faultstring")?.Value)
            Return Answer
        End Function
    End Module
End Namespace
