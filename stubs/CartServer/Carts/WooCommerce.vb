' Stand-in for the WooCommerce REST API v3 (JSON) as the program's WooCommerce code calls it: orders
' (list, flag-back), products, variations, attributes and their terms, and categories.
Imports Newtonsoft.Json

Namespace CartServer
    ''' <summary>
    ''' The calls go to &lt;base&gt;/wp-json/wc/v3/...: the store's base URL setting for the orders
    ''' and stock calls, https://dev.store.example for the new-item upload (a run maps that name).
    ''' Records are in WooCommerce's own fields: orders.json "WooCommerce" holds orders (id, status,
    ''' date_created, date_modified, billing, shipping, line_items, ...); items.json "WooCommerce"
    ''' holds products, and their variations with parent_id set to the product's id;
    ''' categories.json, attributes.json and terms.json (terms with attribute_id) hold the rest.
    ''' </summary>
    Module WooCommerceCart
        Private Const Cart As String = "WooCommerce"
        Private Const Api As String = "^.*/wp-json/wc/v3"

        Sub Register(pServer As Server)
            Dim S As DataStore = pServer.Store
            Dim NoParent As Func(Of JObject, Boolean) = Function(o) Val(Text(o("parent_id"))) = 0
            ' WooCommerceAPIGetOrders, WooCommerceAPIFlagOrder
            pServer.AddRoute("GET", Api & "/orders/?$", Function(r) List(S, r, "orders", Nothing, "date", "desc"))
            pServer.AddRoute("GET", Api & "/orders/(?<id>\d+)/?$", Function(r) GetOne(S, r, "orders"))
            pServer.AddRoute("PUT", Api & "/orders/(?<id>\d+)/?$", Function(r) Write(S, r, "orders", r.Group("id"), ParseJson(r.Body)))
            ' Products (WCObject.Product, WCGetPutProducts, WooCommerceUpdate1Product)
            pServer.AddRoute("GET", Api & "/products/?$", Function(r) List(S, r, "items", NoParent, "date", "desc"))
            pServer.AddRoute("POST", Api & "/products/?$", Function(r) Write(S, r, "items", "", ParseJson(r.Body)))
            pServer.AddRoute("GET", Api & "/products/(?<id>\d+)/?$", Function(r) GetOne(S, r, "items"))
            pServer.AddRoute("PUT", Api & "/products/(?<id>\d+)/?$", Function(r) Write(S, r, "items", r.Group("id"), ParseJson(r.Body)))
            ' Variations (Product.Variations, WCGetProductVariations, WCCreateProductVariationBatch)
            pServer.AddRoute("GET", Api & "/products/(?<pid>\d+)/variations/?$",
                             Function(r) List(S, r, "items", Function(o) Text(o("parent_id")) = r.Group("pid"), "id", "asc"))
            pServer.AddRoute("POST", Api & "/products/(?<pid>\d+)/variations/batch/?$", Function(r) Batch(S, r))
            pServer.AddRoute("POST", Api & "/products/(?<pid>\d+)/variations/?$", Function(r) Write(S, r, "items", "", ParseJson(r.Body), r.Group("pid")))
            pServer.AddRoute("PUT", Api & "/products/(?<pid>\d+)/variations/(?<id>\d+)/?$", Function(r) Write(S, r, "items", r.Group("id"), ParseJson(r.Body), r.Group("pid")))
            ' Attributes and terms (Attribute.GetAll, Attribute.Terms.Add, WCGetAttributes)
            pServer.AddRoute("GET", Api & "/products/attributes/?$", Function(r) List(S, r, "attributes", Nothing, "id", "asc", 100))
            pServer.AddRoute("POST", Api & "/products/attributes/?$", Function(r) Write(S, r, "attributes", "", ParseJson(r.Body)))
            pServer.AddRoute("GET", Api & "/products/attributes/(?<aid>\d+)/terms/?$",
                             Function(r) List(S, r, "terms", Function(o) Text(o("attribute_id")) = r.Group("aid"), "name", "asc"))
            pServer.AddRoute("POST", Api & "/products/attributes/(?<aid>\d+)/terms/?$", Function(r) AddTerm(S, r, "terms", r.Group("aid")))
            ' Categories (Category.GetAll/Add, WCGetCategories)
            pServer.AddRoute("GET", Api & "/products/categories/?$", Function(r) List(S, r, "categories", Nothing, "name", "asc"))
            pServer.AddRoute("POST", Api & "/products/categories/?$", Function(r) AddTerm(S, r, "categories", ""))
        End Sub

        Private Function Failure(pCode As String, pMessage As String, pStatus As Integer, Optional pResourceID As JToken = Nothing) As CartResponse
            Dim Data As New JObject From {{"status", pStatus}}
            If pResourceID IsNot Nothing Then Data("resource_id") = pResourceID
            Return CartResponse.Json(New JObject From {{"code", pCode}, {"message", pMessage}, {"data", Data}}, pStatus)
        End Function

        Private Function NowText() As String
            Return Date.Now.ToString("yyyy-MM-dd'T'HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' A list call: search (name, sku or description holding the text, quotes left off), sku,
        ''' include (ids), status ("any" for all), after/before (date_created) and
        ''' modified_after/modified_before (date_modified), each bound left out; orderby (id, date,
        ''' modified, name, title, slug) and order; per_page (at most 100) with page or offset. The
        ''' totals go in X-WP-Total and X-WP-TotalPages.
        ''' </summary>
        Private Function List(pStore As DataStore, pReq As CartRequest, pCollection As String, pWhere As Func(Of JObject, Boolean),
                              pOrderBy As String, pOrder As String, Optional pPerPage As Integer = 10) As CartResponse
            Dim Search As String = pReq.Arg("search").Trim(""""c).ToLower
            Dim Skus As String() = pReq.Arg("sku").ToLower.Split(","c)
            Dim Ids As String() = pReq.Arg("include").Split(","c)
            Dim Statuses As String() = pReq.Arg("status").ToLower.Split(","c)
            Dim Found = pStore.Records(pCollection, Cart).OfType(Of JObject).Where(Function(o) _
                (pWhere Is Nothing OrElse pWhere(o)) AndAlso
                (Search = "" OrElse {"name", "sku", "description"}.Any(Function(f) Text(o(f)).ToLower.Contains(Search))) AndAlso
                (pReq.Arg("sku") = "" OrElse Skus.Contains(Text(o("sku")).ToLower)) AndAlso
                (pReq.Arg("include") = "" OrElse Ids.Contains(Text(o("id")))) AndAlso
                (pReq.Arg("status") = "" OrElse Statuses.Contains("any") OrElse Statuses.Contains(Text(o("status")).ToLower)) AndAlso
                InRange(Text(o("date_created")), pReq.Arg("after"), pReq.Arg("before"), True) AndAlso
                InRange(Text(o("date_modified")), pReq.Arg("modified_after"), pReq.Arg("modified_before"), True))
            Dim OrderBy As String = If(pReq.Arg("orderby") = "", pOrderBy, pReq.Arg("orderby").ToLower)
            Dim Field As String = If(OrderBy = "date", "date_created", If(OrderBy = "modified", "date_modified", If(OrderBy = "title", "name", OrderBy)))
            Dim ByField As IComparer(Of String) = Comparer(Of String).Create(AddressOf CompareValues)
            Dim Sorted As List(Of JObject) = If(If(pReq.Arg("order") = "", pOrder, pReq.Arg("order").ToLower) = "desc",
                Found.OrderByDescending(Function(o) Text(o(Field)), ByField), Found.OrderBy(Function(o) Text(o(Field)), ByField)).ToList
            Dim PerPage As Integer = Math.Min(Num(pReq.Arg("per_page"), pPerPage), 100)
            Dim Page As List(Of JObject)
            If pReq.Arg("offset") <> "" Then
                Page = Sorted.Skip(Num(pReq.Arg("offset"), 0)).Take(PerPage).ToList
            Else
                Page = PageOf(Sorted, Num(pReq.Arg("page"), 1), PerPage)
            End If
            Dim Resp As CartResponse = CartResponse.Json(New JArray(Page))
            Resp.Headers("X-WP-Total") = Sorted.Count.ToString
            Resp.Headers("X-WP-TotalPages") = CInt(Math.Ceiling(Sorted.Count / Math.Max(PerPage, 1))).ToString
            Return Resp
        End Function

        Private Function GetOne(pStore As DataStore, pReq As CartRequest, pCollection As String) As CartResponse
            Dim R As JObject = Find(pStore.Records(pCollection, Cart), "id", pReq.Group("id"))
            If R Is Nothing Then Return Failure("woocommerce_rest_invalid_id", "Invalid ID.", 404)
            Return CartResponse.Json(R)
        End Function

        ''' <summary>
        ''' Adds a record (pID "") or changes one: the body's fields replace the record's, the
        ''' modified date is set and the collection written back; the answer is the record. A
        ''' variation (pParent set) gets parent_id and joins its product's variations list. A SKU
        ''' that another item carries is refused, as the store does.
        ''' </summary>
        Private Function Write(pStore As DataStore, pReq As CartRequest, pCollection As String, pID As String, pBody As JToken, Optional pParent As String = "") As CartResponse
            Dim Records As JArray = pStore.Records(pCollection, Cart)
            Dim Body As JObject = CType(pBody, JObject)
            Body.Remove("id")
            Dim Dated As Boolean = pCollection = "orders" OrElse pCollection = "items"
            Dim Parent As JObject = Nothing
            If pParent <> "" Then
                Parent = Find(Records, "id", pParent)
                If Parent Is Nothing Then Return Failure("woocommerce_rest_product_invalid_id", "Invalid ID.", 404)
            End If
            Dim R As JObject
            If pID = "" Then
                R = New JObject From {{"id", DataStore.NextId(Records)}}
                If Dated Then R("date_created") = NowText()
                If pCollection = "items" AndAlso Parent Is Nothing Then
                    R("type") = "simple" : R("status") = "publish"
                    For Each L As String In {"categories", "images", "attributes", "variations"}
                        R(L) = New JArray
                    Next
                End If
            Else
                R = Find(Records, "id", pID)
                If R Is Nothing Then Return Failure("woocommerce_rest_invalid_id", "Invalid ID.", 404)
            End If
            Dim Sku As String = Text(Body("sku"))
            If pCollection = "items" AndAlso Sku <> "" AndAlso Records.OfType(Of JObject).Any(Function(o) o IsNot R AndAlso String.Equals(Text(o("sku")), Sku, StringComparison.OrdinalIgnoreCase)) Then
                Return Failure("product_invalid_sku", "Invalid or duplicated SKU.", 400)
            End If
            R.Merge(Body, New JsonMergeSettings With {.MergeArrayHandling = MergeArrayHandling.Replace})
            If Dated Then R("date_modified") = NowText()
            If pID = "" Then Records.Add(R)
            If Parent IsNot Nothing Then
                R("parent_id") = Parent("id")
                If Parent("variations") Is Nothing Then Parent("variations") = New JArray
                If Not CType(Parent("variations"), JArray).Any(Function(v) Text(v) = Text(R("id"))) Then CType(Parent("variations"), JArray).Add(R("id"))
            End If
            pStore.Save(pCollection)
            Return CartResponse.Json(R, If(pID = "", 201, 200))
        End Function

        ''' <summary>variations/batch: {"create":[...],"update":[...]}, each answered as its own call would be.</summary>
        Private Function Batch(pStore As DataStore, pReq As CartRequest) As CartResponse
            Dim Body As JObject = CType(ParseJson(pReq.Body), JObject)
            Dim Result As New JObject
            For Each Action As String In {"create", "update"}
                If Body(Action) Is Nothing Then Continue For
                Dim Done As New JArray
                For Each V As JObject In Body(Action)
                    Dim One As CartResponse = Write(pStore, pReq, "items", If(Action = "create", "", Text(V("id"))), V, pReq.Group("pid"))
                    Dim Answer As JObject = CType(ParseJson(One.Body), JObject)
                    Done.Add(If(One.Status < 300, Answer, New JObject From {{"id", If(V("id"), 0)}, {"error", Answer}}))
                Next
                Result(Action) = Done
            Next
            Return CartResponse.Json(Result)
        End Function

        ''' <summary>A new term or category; a name the list already holds is refused with term_exists.</summary>
        Private Function AddTerm(pStore As DataStore, pReq As CartRequest, pCollection As String, pAttributeID As String) As CartResponse
            Dim Body As JObject = CType(ParseJson(pReq.Body), JObject)
            If pAttributeID <> "" Then
                If Find(pStore.Records("attributes", Cart), "id", pAttributeID) Is Nothing Then Return Failure("woocommerce_rest_taxonomy_invalid", "Resource does not exist.", 404)
                Body("attribute_id") = CLng(pAttributeID)
            End If
            Dim Same As JObject = pStore.Records(pCollection, Cart).OfType(Of JObject).FirstOrDefault(Function(o) _
                Text(o("attribute_id")) = Text(Body("attribute_id")) AndAlso String.Equals(Text(o("name")), Text(Body("name")), StringComparison.OrdinalIgnoreCase))
            If Same IsNot Nothing Then Return Failure("term_exists", "A term with the name provided already exists with this parent.", 400, Same("id"))
            If Text(Body("slug")) = "" Then Body("slug") = Text(Body("name")).ToLower.Replace(" ", "-")
            Return Write(pStore, pReq, pCollection, "", Body)
        End Function
    End Module
End Namespace
