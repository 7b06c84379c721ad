' Stand-in for the Network Solutions e-commerce SOAP API as awsnsCommerceModule.vb calls it: the user
' key and token of the authorization, the order read, the product and manufacturer reads and the
' inventory update.
Namespace CartServer
    ''' <summary>
    ''' The store's base URL setting is http://127.0.0.1:&lt;port&gt;/&lt;any path&gt;/SoapService.asmx; every
    ''' call posts one SOAP envelope there (urn:networksolutions:apis) and the answer's elements carry
    ''' no prefix. orders.json "nsCommerce": orders in the API's fields (OrderId, OrderNumber,
    ''' CreateDate, Status.OrderStatusId, ...), their lines in the list LineItemList; each order is
    ''' written as an OrderList element. items.json "nsCommerce": products with ProductId, PartNumber, Name,
    ''' QtyInStock and Manufacturer (ManufacturerId, Name).
    ''' </summary>
    Module NsCommerceCart
        Private Const Cart As String = "nsCommerce"
        Private ReadOnly Style As New XmlStyle With {.RepeatLists = True}
        ''' <summary>User keys handed out by GetUserKey, waiting for their GetUserToken.</summary>
        Private ReadOnly UserKeys As New HashSet(Of String)

        Sub Register(pServer As Server)
            Dim Store As DataStore = pServer.Store
            ' NetSolSendRequest, from NetSolDoAuth, NetSolGet and nsCommerceDoUpload1Item
            pServer.AddRoute("POST", "/SoapService\.asmx$", Function(r) Call1(Store, r))
            ' The LoginUrl that NetSolDoAuth opens in the user's browser
            pServer.AddRoute("GET", "/SoapService\.asmx/Login$", Function(r) CartResponse.Text("<html><body>Application authorized for key " & r.Arg("key") & "</body></html>", 200, "text/html"))
        End Sub

        ''' <summary>The answer's envelope around pBody, with Status Success unless pBody has its own.</summary>
        Private Function Soap(pBody As XElement) As CartResponse
            If pBody.Element("Status") Is Nothing Then pBody.AddFirst(New XElement("Status", "Success"))
            Dim Env As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
            Return CartResponse.Xml(New XElement(Env + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", Env), New XElement(Env + "Body", pBody)))
        End Function

        Private Function Failure(pName As String, pMessage As String) As CartResponse
            Return Soap(New XElement(pName, New XElement("Status", "Failure"), New XElement("ErrorList", New XElement("Message", pMessage))))
        End Function

        Private Function Call1(pStore As DataStore, pReq As CartRequest) As CartResponse
            Dim Env As XElement = XElement.Parse(pReq.Body)
            Dim Req As XElement = Env.Descendants.First(Function(e) e.Name.LocalName = "Body").Elements.First
            Dim Name As String = Req.Name.LocalName.Replace("Request", "")
            Dim V As Func(Of XElement, String, String) = Function(e, n) If(e.Descendants.FirstOrDefault(Function(d) d.Name.LocalName = n)?.Value, "").Trim
            If Name = "GetUserKey" Then
                Dim Key As String = Guid.NewGuid.ToString("N").ToUpper
                UserKeys.Add(Key)
                Return Soap(New XElement("GetUserKeyResponse", New XElement("UserKey",
                    New XElement("LoginUrl", pReq.BaseUrl & pReq.Path & "/Login?key=" & Key), New XElement("UserKey", Key))))
            End If
            If Name = "GetUserToken" Then
                If Not UserKeys.Remove(V(Req, "UserKey")) Then Return Failure("GetUserTokenResponse", "Unknown user key " & V(Req, "UserKey"))
                Return Soap(New XElement("GetUserTokenResponse", New XElement("UserToken",
                    New XElement("UserToken", Guid.NewGuid.ToString("N").ToUpper), New XElement("Expiration", Now.AddYears(1).ToString("s")))))
            End If
            If V(Env, "UserToken") = "" Then Return Failure(Name & "Response", "User token is missing")
            Select Case Name
                Case "ReadOrder" : Return ReadOrder(pStore, Req)
                Case "ReadProduct"
                    Dim Root As New XElement("ReadProductResponse")
                    For Each P As JObject In Filtered(pStore.Records("items", Cart), Req)
                        Root.Add(Product(P))
                    Next
                    Return Soap(Root)
                Case "ReadManufacturer"
                    Dim Root As New XElement("ReadManufacturerResponse")
                    Dim Makers = pStore.Records("items", Cart).OfType(Of JObject).Select(Function(p) TryCast(p("Manufacturer"), JObject)).Where(Function(m) m IsNot Nothing)
                    For Each Maker As JObject In Filtered(New JArray(Makers.GroupBy(Function(m) Text(m("ManufacturerId"))).Select(Function(g) g.First)), Req)
                        Root.Add(New XElement("ManufacturerList", New XAttribute("ManufacturerId", Text(Maker("ManufacturerId"))), New XElement("Name", Text(Maker("Name")))))
                    Next
                    Return Soap(Root)
                Case "UpdateInventory"
                    Dim Root As New XElement("UpdateInventoryResponse")
                    For Each I As XElement In Req.Elements.Where(Function(e) e.Name.LocalName = "Inventory")
                        Dim Item As JObject = Find(pStore.Records("items", Cart), "ProductId", I.Attribute("ProductId")?.Value)
                        If Item Is Nothing Then Return Failure("UpdateInventoryResponse", "Product " & I.Attribute("ProductId")?.Value & " not found")
                        Dim Qty As XElement = I.Elements.First(Function(e) e.Name.LocalName = "QtyInStock")
                        Item("QtyInStock") = If(Qty.Attribute("Adjustment")?.Value = "true", Quantity(CStr(Val(Text(Item("QtyInStock"))) + Val(Qty.Value))), Quantity(Qty.Value))
                        Root.Add(New XElement("Inventory", New XAttribute("ProductId", Text(Item("ProductId"))), New XElement("QtyInStock", Text(Item("QtyInStock")))))
                    Next
                    pStore.Save("items")
                    Return Soap(Root)
            End Select
            Return Failure(Name & "Response", "Unknown call " & Req.Name.LocalName)
        End Function

        ''' <summary>A product as its ProductList element: ProductId and the manufacturer's id as attributes.</summary>
        Private Function Product(pItem As JObject) As XElement
            Dim E As New XElement("ProductList", New XAttribute("ProductId", Text(pItem("ProductId"))))
            For Each P As JProperty In pItem.Properties.Where(Function(x) x.Name <> "ProductId")
                If P.Name = "Manufacturer" AndAlso TypeOf P.Value Is JObject Then
                    E.Add(New XElement("Manufacturer", New XAttribute("ManufacturerId", Text(P.Value("ManufacturerId"))), New XElement("Name", Text(P.Value("Name")))))
                Else
                    AddXml(E, P.Name, P.Value, Style)
                End If
            Next
            Return E
        End Function

        ''' <summary>A field named as the API names it: a path such as Status.OrderStatusId, case ignored.</summary>
        Private Function FieldOf(pRecord As JObject, pPath As String) As String
            Dim T As JToken = pRecord
            For Each Part As String In pPath.Split("."c)
                T = TryCast(T, JObject)?.Properties.FirstOrDefault(Function(p) String.Equals(p.Name, Part, StringComparison.OrdinalIgnoreCase))?.Value
            Next
            Return Text(T)
        End Function

        ''' <summary>
        ''' The records that pass every FilterList (Field, Operator Equal, NotEqual, Greater,
        ''' GreaterEqual, Less, LessEqual or Like, ValueList); a filter with OrClause="true" passes
        ''' when any of the filters so marked does.
        ''' </summary>
        Private Function Filtered(pRecords As JArray, pReq As XElement) As List(Of JObject)
            Dim Filters = pReq.Elements.Where(Function(e) e.Name.LocalName = "FilterList").ToList
            Dim Passes As Func(Of JObject, XElement, Boolean) =
                Function(r, f)
                    Dim Part As Func(Of String, String) = Function(n) If(f.Elements.FirstOrDefault(Function(e) e.Name.LocalName = n)?.Value, "").Trim
                    Dim Values As List(Of String) = f.Elements.Where(Function(e) e.Name.LocalName = "ValueList").Select(Function(e) e.Value.Trim).ToList
                    Dim Has As String = FieldOf(r, Part("Field"))
                    Select Case Part("Operator")
                        Case "NotEqual" : Return Not Values.Any(Function(v) CompareValues(Has, v) = 0)
                        Case "Greater" : Return Values.All(Function(v) CompareValues(Has, v) > 0)
                        Case "GreaterEqual" : Return Values.All(Function(v) CompareValues(Has, v) >= 0)
                        Case "Less" : Return Values.All(Function(v) CompareValues(Has, v) < 0)
                        Case "LessEqual" : Return Values.All(Function(v) CompareValues(Has, v) <= 0)
                        Case "Like" : Return Values.Any(Function(v) Has.IndexOf(v, StringComparison.OrdinalIgnoreCase) >= 0)
                        Case Else : Return Values.Any(Function(v) CompareValues(Has, v) = 0)
                    End Select
                End Function
            Dim Ors = Filters.Where(Function(f) f.Attribute("OrClause")?.Value = "true").ToList
            Dim Ands = Filters.Except(Ors).ToList
            Return pRecords.OfType(Of JObject).Where(Function(r) Ands.All(Function(f) Passes(r, f)) AndAlso (Ors.Count = 0 OrElse Ors.Any(Function(f) Passes(r, f)))).ToList
        End Function

        ''' <summary>
        ''' The orders that pass the filters, by OrderId, page Page (from 1) of Size; the answer gives
        ''' the page, its size, the total and HasMore, which ends the program's paging when false.
        ''' </summary>
        Private Function ReadOrder(pStore As DataStore, pReq As XElement) As CartResponse
            Dim PageReq As XElement = pReq.Elements.FirstOrDefault(Function(e) e.Name.LocalName = "PageRequest")
            Dim PageNo As Integer = Math.Max(Num(If(PageReq?.Elements.FirstOrDefault(Function(e) e.Name.LocalName = "Page")?.Value, ""), 1), 1)
            Dim Size As Integer = Num(If(PageReq?.Elements.FirstOrDefault(Function(e) e.Name.LocalName = "Size")?.Value, ""), 100)
            If Size <= 0 Then Size = 100
            Dim Found As List(Of JObject) = Filtered(pStore.Records("orders", Cart), pReq).OrderBy(Function(o) CLng(Val(Text(o("OrderId"))))).ToList
            Dim Root As New XElement("ReadOrderResponse", New XElement("Status", "Success"),
                New XElement("PageResponse", New XElement("Page", PageNo), New XElement("Size", Size), New XElement("TotalSize", Found.Count),
                    New XElement("HasMore", If(PageNo * Size < Found.Count, "true", "false"))))
            For Each O As JObject In PageOf(Found, PageNo, Size)
                AddXml(Root, "OrderList", O, Style)
            Next
            Return Soap(Root)
        End Function
    End Module
End Namespace
