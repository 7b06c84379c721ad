' Stand-in for the maker's eBay order downloader AaaTeXEBayServices.exe, which awsEBayAPIMod.EBayAPIGet
' shells for the EBay{API} download: it reads the seller's orders through the eBay Trading API and
' writes them as the tab-delimited file the import reads, then its status log.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions

Namespace EBayServices
    ''' <summary>
    ''' AaaTeXEBayServices /FromDate=yyyy-MM-dd HH:mm:ss /ToDate=... /Data=&lt;user token&gt;
    ''' /OutFFn=&lt;file&gt; /PTH=&lt;folder&gt; /LogFFn=&lt;status log&gt; /Store=&lt;interface&gt;
    ''' [/Filter=PaidShipped, PaidNotShipped or an order status]: a value runs up to the next
    ''' " /Name=". Posts GetOrders, page by page, for the seller's orders created between the dates
    ''' (UTC) to the Trading API at api.ebay.com; writes ~&lt;file&gt;, a heading row and a row for each
    ''' transaction (line) of an order, the order's fields then the transaction's, each named by its
    ''' element path (ShippingAddress:CityName, Item:SKU), and renames it &lt;file&gt;; then the status
    ''' log's line "0,Count=&lt;orders&gt; ,&lt;message&gt;", or "1,Count=0 ,&lt;reason&gt;".
    ''' </summary>
    Module Program
        Private Const Url As String = "https://api.ebay.com/ws/api.dll"
        Private ReadOnly Ns As XNamespace = "urn:ebay:apis:eBLBaseComponents"

        Function Main() As Integer
            Dim Args As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each M As Match In Regex.Matches(String.Join(" ", Environment.GetCommandLineArgs.Skip(1)), "(?:^|\s)/(\w+)=(.*?)(?=\s+/\w+=|\s*$)")
                Args(M.Groups(1).Value) = M.Groups(2).Value.Trim
            Next
            Dim Arg As Func(Of String, String) = Function(k) If(Args.ContainsKey(k), Args(k), "")
            Try
                Dim Filter As String = Arg("Filter")
                Dim Rows As New List(Of Dictionary(Of String, String))
                Dim Count As Integer = 0, Page As Integer = 0, More As Boolean = True
                While More
                    Page += 1
                    Dim Reply As XElement = GetOrders(Arg("Data"), IsoDate(Arg("FromDate")), IsoDate(Arg("ToDate")),
                        If(Filter = "", "All", If(Filter.StartsWith("Paid", StringComparison.OrdinalIgnoreCase), "Completed", Filter)), Page)
                    For Each Order As XElement In Reply.Descendants(Ns + "Order")
                        Dim Shipped As Boolean = Order.Element(Ns + "ShippedTime") IsNot Nothing
                        If (String.Equals(Filter, "PaidShipped", StringComparison.OrdinalIgnoreCase) AndAlso Not Shipped) OrElse
                           (String.Equals(Filter, "PaidNotShipped", StringComparison.OrdinalIgnoreCase) AndAlso Shipped) Then Continue For
                        Count += 1
                        Dim Head As New Dictionary(Of String, String)
                        Leaves(Order, "", Head)
                        For Each Line As XElement In Order.Descendants(Ns + "Transaction")
                            Dim Row As New Dictionary(Of String, String)(Head)
                            Leaves(Line, "", Row)
                            Rows.Add(Row)
                        Next
                    Next
                    More = Reply.Element(Ns + "HasMoreOrders")?.Value = "true"
                End While
                Dim Columns As List(Of String) = Rows.SelectMany(Function(r) r.Keys).Distinct.ToList
                Dim OutFFn As String = Arg("OutFFn")
                Dim Cut As Integer = Math.Max(OutFFn.LastIndexOf("\"c), OutFFn.LastIndexOf("/"c))
                Dim Temp As String = OutFFn.Substring(0, Cut + 1) & "~" & OutFFn.Substring(Cut + 1)
                Using W As New StreamWriter(Temp, False)
                    W.WriteLine(String.Join(vbTab, Columns))
                    For Each R As Dictionary(Of String, String) In Rows
                        W.WriteLine(String.Join(vbTab, Columns.Select(Function(c) If(R.ContainsKey(c), R(c), ""))))
                    Next
                End Using
                If File.Exists(OutFFn) Then File.Delete(OutFFn)
                File.Move(Temp, OutFFn)
                File.WriteAllText(Arg("LogFFn"), "0,Count=" & Count & " ," & Count & " orders of " & Arg("Store") & " from " & Arg("FromDate") & " to " & Arg("ToDate") & vbCrLf)
                Return 0
            Catch ex As Exception
                File.WriteAllText(Arg("LogFFn"), "1,Count=0 ," & ex.Message.Replace(",", ";").Replace(vbCrLf, " ") & vbCrLf)
                Return 1
            End Try
        End Function

        ''' <summary>"yyyy-MM-dd HH:mm:ss" (UTC, as the program passes it) as the API writes times.</summary>
        Private Function IsoDate(pText As String) As String
            If pText = "" Then Return ""
            Return DateTime.Parse(pText, Globalization.CultureInfo.InvariantCulture).ToString("yyyy-MM-dd'T'HH:mm:ss.fff'Z'")
        End Function

        ''' <summary>One page of GetOrders; raises the API's message when its Ack is Failure.</summary>
        Private Function GetOrders(pToken As String, pFrom As String, pTo As String, pStatus As String, pPage As Integer) As XElement
            Dim Req As New XElement(Ns + "GetOrdersRequest",
                New XElement(Ns + "RequesterCredentials", New XElement(Ns + "eBayAuthToken", pToken)),
                If(pFrom = "", Nothing, New XElement(Ns + "CreateTimeFrom", pFrom)), If(pTo = "", Nothing, New XElement(Ns + "CreateTimeTo", pTo)),
                New XElement(Ns + "OrderRole", "Seller"), New XElement(Ns + "OrderStatus", pStatus), New XElement(Ns + "DetailLevel", "ReturnAll"),
                New XElement(Ns + "Pagination", New XElement(Ns + "EntriesPerPage", 100), New XElement(Ns + "PageNumber", pPage)))
            Using Web As New WebClient
                Web.Encoding = Encoding.UTF8
                Web.Headers("Content-Type") = "text/xml"
                Web.Headers("X-EBAY-API-CALL-NAME") = "GetOrders"
                Web.Headers("X-EBAY-API-COMPATIBILITY-LEVEL") = "967"
                Web.Headers("X-EBAY-API-SITEID") = "0"
                Web.Headers("X-EBAY-API-DEV-NAME") = "YOUR_EBAY_DEV_ID"
                Web.Headers("X-EBAY-API-APP-NAME") = "YOUR_EBAY_APP_ID"
                Web.Headers("X-EBAY-API-CERT-NAME") = "YOUR_EBAY_CERT_ID"
                Dim Reply As XElement = XElement.Parse(Web.UploadString(Url, "<?xml version=""1.0"" encoding=""utf-8""?>" & Req.ToString(SaveOptions.DisableFormatting)))
                If Reply.Element(Ns + "Ack")?.Value = "Failure" Then Throw New Exception("GetOrders " & Reply.Descendants(Ns + "LongMessage").FirstOrDefault?.Value)
                Return Reply
            End Using
        End Function

        ''' <summary>
        ''' The text of each leaf element under pElement, named by its path from it after pPrefix (a
        ''' line's field over the order's of the same name); the order's TransactionArray is left out.
        ''' </summary>
        Private Sub Leaves(pElement As XElement, pPrefix As String, pOut As Dictionary(Of String, String))
            For Each E As XElement In pElement.Elements
                If E.Name.LocalName = "TransactionArray" Then Continue For
                Dim Name As String = pPrefix & E.Name.LocalName
                If E.HasElements Then
                    Leaves(E, Name & ":", pOut)
                Else
                    pOut(Name) = E.Value.Replace(vbTab, " ").Replace(vbCr, " ").Replace(vbLf, " ")
                End If
            Next
        End Sub
    End Module
End Namespace
