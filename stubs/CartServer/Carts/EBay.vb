' Stand-in for the eBay Trading API's sign-in calls as awsEBayAPIMod.vb makes them for the EBay{API}
' authorization token (GetSessionID and FetchToken), and its GetOrders as the order downloader's
' stand-in (stubs/EBayServices) calls it.
Namespace CartServer
    ''' <summary>
    ''' The program posts to https://api.ebay.com/ws/api.dll, a fixed host that the run maps to this
    ''' machine, naming the call in X-EBAY-API-CALL-NAME beside the developer, application and
    ''' certificate names. GetSessionID gives a new session for the RuName; FetchToken gives that
    ''' session a user token (the stand-in of eBay's sign-in takes the user's consent as given) and
    ''' keeps it in tokens.json "EBay" (SessionID, eBayAuthToken, HardExpirationTime). GetOrders, for
    ''' a token kept there, gives the orders of orders.json "EBay" in the API's fields (OrderID,
    ''' OrderStatus, CreatedTime, ShippingAddress, TransactionArray.Transaction, ...) created between
    ''' CreateTimeFrom and CreateTimeTo, of the OrderStatus asked for unless All, a page at a time.
    ''' </summary>
    Module EBayCart
        Private Const Cart As String = "EBay"
        Private ReadOnly Ns As XNamespace = "urn:ebay:apis:eBLBaseComponents"
        Private ReadOnly Sessions As New HashSet(Of String)
        Private ReadOnly Style As New XmlStyle With {.RepeatLists = True}

        Sub Register(pServer As Server)
            Dim Store As DataStore = pServer.Store
            ' eBaySendRequest
            pServer.AddRoute("POST", "^/ws/api\.dll$", Function(r) Call1(Store, r))
        End Sub

        Private Function Answer(pCall As String, pAck As String, ParamArray pMore As Object()) As CartResponse
            Return CartResponse.Xml(New XElement(Ns + (pCall & "Response"), New XElement(Ns + "Timestamp", DateTime.UtcNow.ToString("yyyy-MM-dd'T'HH:mm:ss.fff'Z'")),
                New XElement(Ns + "Ack", pAck), New XElement(Ns + "Version", "673"), pMore))
        End Function

        Private Function Failure(pCall As String, pCode As String, pMessage As String) As CartResponse
            Return Answer(pCall, "Failure", New XElement(Ns + "Errors", New XElement(Ns + "ShortMessage", pMessage), New XElement(Ns + "LongMessage", pMessage),
                New XElement(Ns + "ErrorCode", pCode), New XElement(Ns + "SeverityCode", "Error")))
        End Function

        Private Function Call1(pStore As DataStore, pReq As CartRequest) As CartResponse
            Dim CallName As String = If(pReq.Headers("X-EBAY-API-CALL-NAME"), "")
            For Each H As String In {"X-EBAY-API-DEV-NAME", "X-EBAY-API-APP-NAME", "X-EBAY-API-CERT-NAME"}
                If If(pReq.Headers(H), "") = "" Then Return Failure(CallName, "10007", "Missing header " & H)
            Next
            Dim Req As XElement = XElement.Parse(pReq.Body)
            Dim V As Func(Of String, String) = Function(n) If(Req.Elements.FirstOrDefault(Function(e) e.Name.LocalName = n)?.Value, "").Trim
            Select Case CallName
                Case "GetSessionID"
                    If V("RuName") = "" Then Return Failure(CallName, "17", "RuName is missing")
                    Dim Id As String = Guid.NewGuid.ToString("N")
                    Sessions.Add(Id)
                    Return Answer(CallName, "Success", New XElement(Ns + "SessionID", Id))
                Case "FetchToken"
                    If Not Sessions.Remove(V("SessionID")) Then Return Failure(CallName, "21916017", "The end user has not completed Auth & Auth sign in flow.")
                    Dim Token As New JObject From {{"SessionID", V("SessionID")}, {"eBayAuthToken", "AgAAAA**" & Guid.NewGuid.ToString("N")},
                        {"HardExpirationTime", DateTime.UtcNow.AddMonths(18).ToString("yyyy-MM-dd'T'HH:mm:ss'Z'")}}
                    pStore.Records("tokens", Cart).Add(Token)
                    pStore.Save("tokens")
                    Return Answer(CallName, "Success", New XElement(Ns + "eBayAuthToken", Text(Token("eBayAuthToken"))), New XElement(Ns + "HardExpirationTime", Text(Token("HardExpirationTime"))))
                Case "GetOrders"
                    Dim Token As String = If(Req.Descendants.FirstOrDefault(Function(e) e.Name.LocalName = "eBayAuthToken")?.Value, "")
                    If Find(pStore.Records("tokens", Cart), "eBayAuthToken", Token) Is Nothing Then Return Failure(CallName, "931", "Auth token is invalid.")
                    Dim P As Func(Of String, String) = Function(n) If(Req.Descendants.FirstOrDefault(Function(e) e.Name.LocalName = n)?.Value, "").Trim
                    Dim Found As List(Of JObject) = pStore.Records("orders", Cart).OfType(Of JObject).Where(Function(o) InRange(Text(o("CreatedTime")), V("CreateTimeFrom"), V("CreateTimeTo")) AndAlso
                        (V("OrderStatus") = "" OrElse V("OrderStatus") = "All" OrElse Text(o("OrderStatus")) = V("OrderStatus"))).ToList
                    Dim Size As Integer = Num(P("EntriesPerPage"), 100), PageNo As Integer = Math.Max(Num(P("PageNumber"), 1), 1)
                    Dim Orders As New XElement("OrderArray")
                    For Each O As JObject In PageOf(Found, PageNo, Size)
                        AddXml(Orders, "Order", O, Style)
                    Next
                    For Each E As XElement In Orders.DescendantsAndSelf
                        E.Name = Ns + E.Name.LocalName
                    Next
                    Return Answer(CallName, "Success", New XElement(Ns + "PaginationResult", New XElement(Ns + "TotalNumberOfPages", Math.Ceiling(Found.Count / Size)),
                        New XElement(Ns + "TotalNumberOfEntries", Found.Count)), New XElement(Ns + "HasMoreOrders", If(PageNo * Size < Found.Count, "true", "false")), Orders,
                        New XElement(Ns + "PageNumber", PageNo))
            End Select
            Return Failure(CallName, "2", "Unsupported API call " & CallName)
        End Function
    End Module
End Namespace
