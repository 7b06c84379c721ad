' Stand-in for the weltaVio (Business Catalyst) CRM and eCommerce SOAP web services as
' awsweltaVioSupport.vb calls them: the order list and single order, the contact of an order's
' customer, and the product read and update of the item upload.
Namespace CartServer
    ''' <summary>
    ''' The store's base URL setting is http://&lt;host&gt;:&lt;port&gt;/CatalystWebService/CatalystCRMWebservice.asmx
    ''' (the item upload posts to catalystecommercewebservice.asmx beside it, on the host whose first
    ''' label it replaces by the store's name); each call posts a SOAP envelope whose body names
    ''' the call and carries username, password and siteId. The answers' elements carry no
    ''' namespace. orders.json "weltaVio": orders with orderId, entityId (the customer), orderType,
    ''' createDate, lastUpdateDate, ... and their lines in the list products; contacts.json
    ''' "weltaVio": contacts with entityId, firstName, lastName, username, ...; items.json
    ''' "weltaVio": products with productId, productCode, inStock, ...
    ''' </summary>
    Module WeltaVioCart
        Private Const Cart As String = "weltaVio"
        Private Const PageSize As Integer = 100
        Private ReadOnly Style As New XmlStyle
        Private ReadOnly Env As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"

        Sub Register(pServer As Server)
            Dim Store As DataStore = pServer.Store
            ' doTheSend (weltaVioGetOrders, weltaVioGetContacts), weltaVioGet1Order and weltaVioSendRequest
            pServer.AddRoute("POST", "/Catalyst(CRM|ECommerce)Webservice\.asmx$", Function(r) Call1(Store, r))
        End Sub

        Private Function Soap(pBody As XElement, Optional pStatus As Integer = 200) As CartResponse
            Return CartResponse.Xml(New XElement(Env + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", Env), New XElement(Env + "Body", pBody)), pStatus)
        End Function

        Private Function Fault(pMessage As String) As CartResponse
            Return Soap(New XElement(Env + "Fault", New XElement("faultcode", "soap:Client"), New XElement("faultstring", pMessage)), 500)
        End Function

        ''' <summary>A record as the element pName, its lists written as a list element holding one element per entry.</summary>
        Private Function Record(pName As String, pRecord As JObject) As XElement
            Return ToXml(pName, pRecord, Style)
        End Function

        Private Function Call1(pStore As DataStore, pReq As CartRequest) As CartResponse
            Dim Req As XElement = XElement.Parse(pReq.Body).Descendants.First(Function(e) e.Name.LocalName = "Body").Elements.First
            Dim V As Func(Of String, String) = Function(n) If(Req.Descendants.FirstOrDefault(Function(e) e.Name.LocalName = n)?.Value, "").Trim
            If V("username") = "" OrElse V("password") = "" Then Return Fault("Invalid username or password")
            Select Case Req.Name.LocalName
                Case "OrderList_Retrieve"
                    Dim Start As Integer = Math.Max(Num(V("recordStart"), 1), 1)
                    Dim Found As List(Of JObject) = pStore.Records("orders", Cart).OfType(Of JObject).Where(Function(o) InRange(Text(o("lastUpdateDate")), V("lastUpdateDate"), "")).
                        OrderBy(Function(o) CLng(Val(Text(o("orderId"))))).ToList
                    Dim Result As New XElement("OrderList_RetrieveResult", New XElement("recordStart", Start + PageSize),
                        New XElement("moreRecords", If(Start - 1 + PageSize < Found.Count, "true", "false")), New XElement("orderList", Found.Skip(Start - 1).Take(PageSize).Select(Function(o) Record("OrderDetails", o))))
                    Return Soap(New XElement("OrderList_RetrieveResponse", Result))
                Case "Order_Retrieve"
                    Dim O As JObject = Find(pStore.Records("orders", Cart), "orderId", V("orderId"))
                    If O Is Nothing Then Return Fault("Order " & V("orderId") & " not found")
                    Return Soap(New XElement("Order_RetrieveResponse", Record("Order_RetrieveResult", O)))
                Case "Contact_RetrieveByEntityID"
                    Dim C As JObject = Find(pStore.Records("contacts", Cart), "entityId", V("entityId"))
                    If C Is Nothing Then Return Fault("Contact " & V("entityId") & " not found")
                    Return Soap(New XElement("Contact_RetrieveByEntityIDResponse", Record("Contact_RetrieveByEntityIDResult", C)))
                Case "Product_Retrieve"
                    Dim P As JObject = Find(pStore.Records("items", Cart), "productCode", V("productCode"))
                    If P Is Nothing Then Return Fault("Product " & V("productCode") & " not found")
                    Return Soap(New XElement("Product_RetrieveResponse", Record("Product_RetrieveResult", P)))
                Case "Product_UpdateInsert"
                    Dim Items As JArray = pStore.Records("items", Cart)
                    For Each Sent As XElement In Req.Descendants.Where(Function(e) e.Name.LocalName = "Products")
                        Dim Field As Func(Of String, String) = Function(n) If(Sent.Elements.FirstOrDefault(Function(e) e.Name.LocalName = n)?.Value, "")
                        Dim Item As JObject = If(Find(Items, "productId", Field("productId")), Find(Items, "productCode", Field("productCode")))
                        If Item Is Nothing Then
                            Item = New JObject From {{"productId", DataStore.NextId(Items, "productId")}}
                            Items.Add(Item)
                        End If
                        For Each E As XElement In Sent.Elements.Where(Function(x) Not x.HasElements AndAlso x.Name.LocalName <> "productId")
                            Item(E.Name.LocalName) = If(E.Name.LocalName = "inStock", Quantity(E.Value), New JValue(E.Value))
                        Next
                    Next
                    pStore.Save("items")
                    Return Soap(New XElement("Product_UpdateInsertResponse", New XElement("Product_UpdateInsertResult", "true")))
            End Select
            Return Fault("Unknown call " & Req.Name.LocalName)
        End Function
    End Module
End Namespace
