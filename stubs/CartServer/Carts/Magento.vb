' Stand-in for the Magento SOAP API (v2, urn:Magento) as MagentoAPIm.vb calls it: the session
' (login, endSession), the stock list of products and the stock update of one product; and the
' order list and order info that the order download helper (stubs/MagentoAPIService) reads.
Namespace CartServer
    ''' <summary>
    ''' The program posts to https://&lt;base URL setting&gt;/index.php/api/v2_soap/index/ (it puts
    ''' https:// in front and the API path behind). items.json "Magento": products with product_id,
    ''' sku, qty and is_in_stock beside their other fields; a quantity attribute that
    ''' catalogProductUpdate sets is kept under its own name. orders.json "Magento": sales orders in
    ''' Magento's fields (increment_id, order_id, created_at, customer_firstname, ...) with their
    ''' "items" (sku, name, qty_ordered, price, ...).
    ''' </summary>
    Module MagentoCart
        Private Const Cart As String = "Magento"
        Private ReadOnly Urn As XNamespace = "urn:Magento"
        Private ReadOnly Env As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
        Private ReadOnly Xsi As XNamespace = "http://www.w3.org/2001/XMLSchema-instance"
        ''' <summary>The sessions login gave and endSession has not ended.</summary>
        Private ReadOnly Sessions As New HashSet(Of String)
        Private ReadOnly Style As New XmlStyle

        Sub Register(pServer As Server)
            Dim Store As DataStore = pServer.Store
            ' MagentoLogin, MagentoLogoff, MagentoItemQuery, MagentoUpload1Item; the order download helper
            pServer.AddRoute("POST", "/api/v2_soap(/index)?/?$", Function(r) Operation(Store, r))
        End Sub

        ''' <summary>The answer: the operation's response element holding pContent.</summary>
        Private Function Answer(pOperation As String, pContent As Object) As CartResponse
            Return CartResponse.Xml(New XElement(Env + "Envelope", New XAttribute(XNamespace.Xmlns + "SOAP-ENV", Env.NamespaceName),
                New XAttribute(XNamespace.Xmlns + "ns1", Urn.NamespaceName), New XAttribute(XNamespace.Xmlns + "xsi", Xsi.NamespaceName),
                New XElement(Env + "Body", New XElement(Urn + (pOperation & "Response"), pContent))), 200)
        End Function

        Private Function Fault(pCode As String, pText As String) As CartResponse
            Return CartResponse.Xml(New XElement(Env + "Envelope", New XAttribute(XNamespace.Xmlns + "SOAP-ENV", Env.NamespaceName),
                New XElement(Env + "Body", New XElement(Env + "Fault", New XElement("faultcode", pCode), New XElement("faultstring", pText)))), 500)
        End Function

        Private Function Typed(pName As String, pType As String, pValue As String) As XElement
            Return New XElement(pName, New XAttribute(Xsi + "type", pType), pValue)
        End Function

        Private Function Operation(pStore As DataStore, pReq As CartRequest) As CartResponse
            Dim Call1 As XElement = XElement.Parse(pReq.Body).Element(Env + "Body")?.Elements.FirstOrDefault
            If Call1 Is Nothing Then Return Fault("Client", "No operation in the request")
            Dim Name As String = Call1.Name.LocalName
            Dim V As Func(Of String, String) = Function(n) If(Call1.Element(n)?.Value, "").Trim
            If Name = "login" Then
                Dim Id As String = Guid.NewGuid.ToString("N")
                Sessions.Add(Id)
                Return Answer(Name, Typed("loginReturn", "xsd:string", Id))
            End If
            If Not Sessions.Contains(V("sessionId")) Then Return Fault("5", "Session expired. Try to relogin.")
            Dim Items As JArray = pStore.Records("items", Cart)
            Select Case Name
                Case "endSession"
                    Sessions.Remove(V("sessionId"))
                    Return Answer(Name, Typed("endSessionReturn", "xsd:boolean", "true"))
                Case "catalogInventoryStockItemList"
                    ' Each of products names a product by its sku or its product_id.
                    Dim Result As New XElement("result")
                    For Each Wanted As XElement In Call1.Element("products").Elements
                        Dim P As JObject = FindProduct(Items, Wanted.Value)
                        If P Is Nothing Then Continue For
                        Result.Add(New XElement("item", Typed("product_id", "xsd:string", Text(P("product_id"))), Typed("sku", "xsd:string", Text(P("sku"))),
                            Typed("qty", "xsd:string", Text(P("qty"))), Typed("is_in_stock", "xsd:string", Text(P("is_in_stock")))))
                    Next
                    Return Answer(Name, Result)
                Case "catalogInventoryStockItemUpdate", "catalogProductUpdate"
                    Dim P As JObject = FindProduct(Items, V("product"))
                    If P Is Nothing Then Return Fault("101", "Product not exists.")
                    ' catalogInventoryStockItemUpdate sends data; catalogProductUpdate sends productData with stock_data and additional_attributes.
                    Dim Data As XElement = If(Call1.Element("data"), Call1.Element("productData"))
                    Dim Stock As XElement = If(Data?.Element("stock_data"), Data)
                    If Stock?.Element("qty") IsNot Nothing Then P("qty") = Quantity(Stock.Element("qty").Value)
                    If Stock?.Element("is_in_stock") IsNot Nothing Then P("is_in_stock") = Stock.Element("is_in_stock").Value.Trim
                    For Each Line As XElement In If(Data?.Descendants("line"), Enumerable.Empty(Of XElement))
                        P(Line.Element("key").Value.Trim) = Line.Element("value")?.Value.Trim
                    Next
                    pStore.Save("items")
                    Return Answer(Name, If(Name = "catalogProductUpdate", Typed("result", "xsd:boolean", "true"), Typed("result", "xsd:int", "1")))
                Case "salesOrderList"
                    ' The orders that pass the filters, each without its items.
                    Dim Result As New XElement("result")
                    For Each O As JObject In pStore.Records("orders", Cart).OfType(Of JObject).Where(Function(r) Passes(r, Call1.Element("filters")))
                        Dim Entry As XElement = ToXml("item", O, Style)
                        Entry.Element("items")?.Remove()
                        Result.Add(Entry)
                    Next
                    Return Answer(Name, Result)
                Case "salesOrderInfo"
                    Dim O As JObject = Find(pStore.Records("orders", Cart), "increment_id", V("orderIncrementId"))
                    If O Is Nothing Then Return Fault("100", "Requested order not exists.")
                    Return Answer(Name, ToXml("result", O, Style))
            End Select
            Return Fault("3", "Invalid api path.")
        End Function

        ''' <summary>
        ''' Each complex_filter entry: the field (key) compared with its value by from or gteq (at
        ''' least), to or lteq (at most), else equal.
        ''' </summary>
        Private Function Passes(pOrder As JObject, pFilters As XElement) As Boolean
            For Each F As XElement In If(pFilters?.Descendants("complexObjectArray"), Enumerable.Empty(Of XElement))
                Dim Value As String = Text(pOrder(F.Element("key").Value.Trim))
                Dim Wanted As String = F.Element("value").Element("value").Value.Trim
                Select Case F.Element("value").Element("key").Value.Trim
                    Case "from", "gteq" : If Not InRange(Value, Wanted, "") Then Return False
                    Case "to", "lteq" : If Not InRange(Value, "", Wanted) Then Return False
                    Case Else : If Not String.Equals(Value, Wanted, StringComparison.OrdinalIgnoreCase) Then Return False
                End Select
            Next
            Return True
        End Function

        Private Function FindProduct(pItems As JArray, pKey As String) As JObject
            Return If(Find(pItems, "sku", pKey), Find(pItems, "product_id", pKey))
        End Function
    End Module
End Namespace
