' Stand-in for the BigCommerce store API (v2, XML) as BigCommerceStuff.vb calls it: the order status
' table, the order list and each order's products, shipping addresses and coupons, and the stock edit.
Imports System.Text.RegularExpressions

Namespace CartServer
    ''' <summary>
    ''' The store's base URL setting is http://127.0.0.1:&lt;port&gt;/api/v2/ (any path may come
    ''' before /api/v2). orders.json "BigCommerce": orders with id, customer_id, date_created,
    ''' status_id, is_deleted, coupon_discount and the lists products, shipping_addresses and coupons
    ''' beside their other fields. items.json "BigCommerce": products with id, sku, inventory_level
    ''' and their list of variants (id, product_id, sku).
    ''' </summary>
    Module BigCommerceCart
        Private Const Cart As String = "BigCommerce"
        Private Const Api As String = "^(?<base>.*/api/v2)"
        Private ReadOnly Style As New XmlStyle
        Private ReadOnly Lists As String() = {"products", "shipping_addresses", "coupons"}
        ''' <summary>The store's order statuses; the index is the status id.</summary>
        Private ReadOnly Statuses As String() = {"Incomplete", "Pending", "Shipped", "Partially Shipped", "Refunded", "Cancelled", "Declined",
            "Awaiting Payment", "Awaiting Pickup", "Awaiting Shipment", "Completed", "Awaiting Fulfillment", "Manual Verification Required", "Disputed"}

        Sub Register(pServer As Server)
            Dim Store As DataStore = pServer.Store
            ' GetStatuses
            pServer.AddRoute("GET", Api & "/order_statuses/?$", Function(r) OrderStatuses())
            ' BigCommerceGetOrderPages
            pServer.AddRoute("GET", Api & "/orders/?$", Function(r) Orders(Store, r))
            ' GetSubNodes, through the href of each order's list
            pServer.AddRoute("GET", Api & "/orders/(?<id>\d+)/(?<list>products|shipping_addresses|coupons)/?$", Function(r) OrderList(Store, r))
            ' BigCommerceGetAllProducts, which fills the SKU to product id cache of the upload
            pServer.AddRoute("GET", Api & "/+catalog/products/?$", Function(r) Products(Store, r))
            ' BigCommerceDoUpload1Item
            pServer.AddRoute("PUT", Api & "/editor/items/edit/?$", Function(r) EditItemStock(Store, r, Cart, "sku", "inventory_level"))
        End Sub

        Private Function OrderStatuses() As CartResponse
            Dim Root As New XElement("orderstatuses")
            For i As Integer = 0 To Statuses.Length - 1
                Root.Add(New XElement("orderstatus", New XElement("id", i), New XElement("name", Statuses(i))))
            Next
            Return CartResponse.Xml(Root)
        End Function

        ''' <summary>
        ''' is_deleted, min_id, max_id, min_date_created, max_date_created (a date alone takes in
        ''' its whole day), status_id, page and limit (50 unless given, at most 250). A page past the
        ''' last order answers 204 No Content, which ends the program's paging.
        ''' </summary>
        Private Function Orders(pStore As DataStore, pReq As CartRequest) As CartResponse
            Dim MaxDate As String = pReq.Arg("max_date_created")
            If Regex.IsMatch(MaxDate, "^\d{4}-\d\d-\d\d$") Then MaxDate &= "T23:59:59"
            Dim Deleted As Boolean = pReq.Arg("is_deleted").StartsWith("true", StringComparison.OrdinalIgnoreCase)
            Dim Found = pStore.Records("orders", Cart).OfType(Of JObject).Where(Function(o) _
                (Text(o("is_deleted")).ToLower = "true") = Deleted AndAlso
                InRange(Text(o("id")), pReq.Arg("min_id"), pReq.Arg("max_id")) AndAlso
                InRange(Text(o("date_created")), pReq.Arg("min_date_created"), MaxDate) AndAlso
                (pReq.Arg("status_id") = "" OrElse Text(o("status_id")) = pReq.Arg("status_id"))).
                OrderBy(Function(o) CLng(Val(Text(o("id")))))
            Dim Page As List(Of JObject) = PageOf(Found, Num(pReq.Arg("page"), 1), Math.Min(Num(pReq.Arg("limit"), 50), 250))
            If Page.Count = 0 Then Return New CartResponse With {.Status = 204}
            Dim Root As New XElement("orders")
            For Each O As JObject In Page
                Dim E As New XElement("order")
                For Each P As JProperty In O.Properties
                    If Not Lists.Contains(P.Name) Then AddXml(E, P.Name, P.Value, Style)
                Next
                ' Each list is a call of its own; the order carries its address.
                For Each L As String In Lists
                    E.Add(New XElement(L, New XElement("link", New XAttribute("href", pReq.BaseUrl & pReq.Group("base") & "/orders/" & Text(O("id")) & "/" & L))))
                Next
                Root.Add(E)
            Next
            Return CartResponse.Xml(Root)
        End Function

        ''' <summary>A page (page, limit: 50 unless given) of the products; past the last, 204 No Content.</summary>
        Private Function Products(pStore As DataStore, pReq As CartRequest) As CartResponse
            Dim Page As List(Of JObject) = PageOf(pStore.Records("items", Cart).OfType(Of JObject), Num(pReq.Arg("page"), 1), Math.Min(Num(pReq.Arg("limit"), 50), 250))
            If Page.Count = 0 Then Return New CartResponse With {.Status = 204}
            Return CartResponse.Xml(ToXml("products", New JArray(Page), Style))
        End Function

        ''' <summary>An order's products (products/product), shipping addresses (addresses/address) or coupons.</summary>
        Private Function OrderList(pStore As DataStore, pReq As CartRequest) As CartResponse
            Dim O As JObject = Find(pStore.Records("orders", Cart), "id", pReq.Group("id"))
            If O Is Nothing Then Return CartResponse.Text("Order not found", 404)
            Dim List As String = pReq.Group("list").ToLower
            Return CartResponse.Xml(ToXml(If(List = "shipping_addresses", "addresses", List), If(O(List), New JArray), Style))
        End Function
    End Module
End Namespace
