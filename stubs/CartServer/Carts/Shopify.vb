' Stand-in for the Shopify admin API (XML) as awsShopifyAPIModule.vb calls it: the order list, the
' open and close of an order, and the install page that gives the store's access token.
Namespace CartServer
    ''' <summary>
    ''' The program calls https://&lt;store&gt;.myshopify.com/admin/..., the store being the name in
    ''' the base URL setting, so a run maps that name to 127.0.0.1 (see the README). orders.json
    ''' "Shopify": orders in Shopify's fields (id, created_at, updated_at, closed_at, cancelled_at,
    ''' financial_status, fulfillment_status, line_items, ...); they are written as Shopify's XML,
    ''' created_at as created-at and a whole number with type="integer".
    ''' </summary>
    Module ShopifyCart
        Private Const Cart As String = "Shopify"
        Private ReadOnly Style As New XmlStyle With {.Dashes = True, .Types = True}

        Sub Register(pServer As Server)
            Dim Store As DataStore = pServer.Store
            ' ShopifyAPIGet
            pServer.AddRoute("GET", "/admin/orders\.xml$", Function(r) Orders(Store, r))
            ' ShopifyOrderCtlSub
            pServer.AddRoute("POST", "/admin/orders/(?<id>\d+)/(?<fun>open|close)\.xml$", Function(r) OpenClose(Store, r))
            ' ShopifyGetToken (the page the user's browser opens)
            pServer.AddRoute("GET", "/admin/api/auth/?$", Function(r) Install(r))
        End Sub

        ''' <summary>Whether the order fits status (open unless given; closed, cancelled or any).</summary>
        Private Function StatusFits(pOrder As JObject, pStatus As String) As Boolean
            Dim Closed As Boolean = Text(pOrder("closed_at")) <> ""
            Dim Cancelled As Boolean = Text(pOrder("cancelled_at")) <> ""
            Select Case pStatus.ToLower
                Case "any" : Return True
                Case "closed" : Return Closed
                Case "cancelled" : Return Cancelled
                Case Else : Return Not Closed AndAlso Not Cancelled
            End Select
        End Function

        ''' <summary>fulfillment_status shipped, partial, unshipped or any against the order's fulfilled, partial or blank.</summary>
        Private Function ShippingFits(pOrder As JObject, pWanted As String) As Boolean
            Dim Has As String = Text(pOrder("fulfillment_status")).ToLower
            Select Case pWanted.ToLower
                Case "", "any" : Return True
                Case "shipped" : Return Has = "fulfilled"
                Case "partial" : Return Has = "partial"
                Case "unshipped" : Return Has = ""
                Case Else : Return Has = pWanted.ToLower
            End Select
        End Function

        ''' <summary>
        ''' since_id, created_at_min/max, updated_at_min/max, status, financial_status,
        ''' fulfillment_status, page and limit (50 unless given, at most 250). A page past the last
        ''' order holds no order, which ends the program's paging.
        ''' </summary>
        Private Function Orders(pStore As DataStore, pReq As CartRequest) As CartResponse
            Dim Paid As String = pReq.Arg("financial_status").ToLower
            Dim Found = pStore.Records("orders", Cart).OfType(Of JObject).Where(Function(o) _
                InRange(Text(o("id")), pReq.Arg("since_id"), "", True) AndAlso
                InRange(Text(o("created_at")), pReq.Arg("created_at_min"), pReq.Arg("created_at_max")) AndAlso
                InRange(Text(o("updated_at")), pReq.Arg("updated_at_min"), pReq.Arg("updated_at_max")) AndAlso
                StatusFits(o, pReq.Arg("status")) AndAlso ShippingFits(o, pReq.Arg("fulfillment_status")) AndAlso
                (Paid = "" OrElse Paid = "any" OrElse Text(o("financial_status")).ToLower = Paid)).
                OrderBy(Function(o) CLng(Val(Text(o("id")))))
            Dim Page As List(Of JObject) = PageOf(Found, Num(pReq.Arg("page"), 1), Math.Min(Num(pReq.Arg("limit"), 50), 250))
            Return CartResponse.Xml(ToXml("orders", New JArray(Page), Style))
        End Function

        ''' <summary>close sets the order's closed_at to now, open clears it; the answer is the order.</summary>
        Private Function OpenClose(pStore As DataStore, pReq As CartRequest) As CartResponse
            Dim O As JObject = Find(pStore.Records("orders", Cart), "id", pReq.Group("id"))
            If O Is Nothing Then Return CartResponse.Xml(New XElement("errors", New XElement("error", "Not Found")), 404)
            O("closed_at") = If(pReq.Group("fun").ToLower = "close", New JValue(Now8601()), JValue.CreateNull)
            O("updated_at") = Now8601()
            pStore.Save("orders")
            Return CartResponse.Xml(ToXml("order", O, Style))
        End Function

        Private Function Now8601() As String
            Return DateTimeOffset.Now.ToString("yyyy-MM-dd'T'HH:mm:sszzz", Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>The install page: a new access token for the store to paste into its auth code.</summary>
        Private Function Install(pReq As CartRequest) As CartResponse
            Dim Token As String = Guid.NewGuid.ToString("N")
            Return CartResponse.Text("<html><body><p>App " & Net.WebUtility.HtmlEncode(pReq.Arg("api_key")) & " installed in " &
                Net.WebUtility.HtmlEncode(pReq.BaseUrl) & ".</p><p>Access token: <b>" & Token & "</b></p></body></html>", 200, "text/html")
        End Function
    End Module
End Namespace
