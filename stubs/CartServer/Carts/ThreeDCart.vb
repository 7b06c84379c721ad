' Stand-in for the 3dcart SOAP API (cart.asmx) as aWs3DCartSupport.vb calls it: the order list
' (getOrder), the order status change (updateOrderStatus) and the stock change of one product
' (updateProductInventory).
Namespace CartServer
    ''' <summary>
    ''' The program posts every call to http://api.3dcart.com/cart.asmx, a fixed host that a run
    ''' maps to this machine; the store's base URL setting travels inside the call as storeUrl.
    ''' orders.json "3DCart": orders with InvoiceNumber, OrderDate and OrderStatus beside their other
    ''' fields, a list written as its element repeated (e.g. "OrderItems": [...], an element a line).
    ''' items.json "3DCart": products with ProductID and Stock. statuses.json "3DCart": the store's own
    ''' order statuses (name), beside the built-in ones.
    ''' </summary>
    Module ThreeDCartCart
        Private Const Cart As String = "3DCart"
        Private ReadOnly Soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
        Private ReadOnly Api As XNamespace = "http://3dcart.com/"
        Private ReadOnly Style As New XmlStyle With {.RepeatLists = True}
        Private ReadOnly BuiltInStatuses As String() = {"New", "Processing", "Partial", "Shipped", "Cancelled", "Not Completed", "Unpaid", "Backordered", "Pending Review", "Partially Shipped"}

        Sub Register(pServer As Server)
            Dim Store As DataStore = pServer.Store
            ' a3dSendSoapRequest, from a3DCartSOAPProcessing, a3dCartChangeState and a3dCartDoUpload1Item
            pServer.AddRoute("POST", "/cart\.asmx$", Function(r) Operation(Store, r))
        End Sub

        ''' <summary>The operation's answer: its result element holding pContent, a record list or an Error.</summary>
        Private Function Answer(pOperation As String, pContent As XElement) As CartResponse
            Return CartResponse.Xml(New XElement(Soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", Soap.NamespaceName),
                New XElement(Soap + "Body", New XElement(Api + (pOperation & "Response"), New XElement(Api + (pOperation & "Result"), pContent)))))
        End Function

        Private Function NoData(pId As Integer) As XElement
            Return New XElement("Error", New XElement("Id", pId), New XElement("Description", "No Data Found"))
        End Function

        Private Function Operation(pStore As DataStore, pReq As CartRequest) As CartResponse
            Dim Call1 As XElement = XElement.Parse(pReq.Body).Element(Soap + "Body")?.Elements.FirstOrDefault
            If Call1 Is Nothing Then Return CartResponse.Text("No operation in the request", 400)
            Dim V As Func(Of String, String) = Function(n) If(Call1.Element(Api + n)?.Value, "").Trim
            Dim Name As String = Call1.Name.LocalName
            Select Case Name
                Case "getOrder" : Return Answer(Name, GetOrders(pStore, V))
                Case "updateOrderStatus"
                    Dim Known As IEnumerable(Of String) = BuiltInStatuses.Concat(pStore.Records("statuses", Cart).Select(Function(s) Text(s("name"))))
                    If Not Known.Contains(V("newStatus"), StringComparer.OrdinalIgnoreCase) Then Return Answer(Name, NoData(48))
                    Dim O As JObject = Find(pStore.Records("orders", Cart), "InvoiceNumber", V("invoiceNum"))
                    If O Is Nothing Then Return Answer(Name, NoData(49))
                    O("OrderStatus") = V("newStatus")
                    pStore.Save("orders")
                    Return Answer(Name, New XElement("UpdateOrderStatusResponse", New XElement("InvoiceNum", V("invoiceNum")), New XElement("NewStatus", V("newStatus"))))
                Case "updateProductInventory"
                    Dim P As JObject = Find(pStore.Records("items", Cart), "ProductID", V("productId"))
                    If P Is Nothing Then Return Answer(Name, NoData(49))
                    ' replaceStock true sets the stock to quantity; false adds quantity to it.
                    Dim Qty As Decimal = CDec(Val(V("quantity")))
                    If V("replaceStock").ToLower <> "true" Then Qty += CDec(Val(Text(P("Stock"))))
                    P("Stock") = Quantity(Qty.ToString(Globalization.CultureInfo.InvariantCulture))
                    pStore.Save("items")
                    Return Answer(Name, New XElement("UpdateInventoryResponse", New XElement("ProductID", Text(P("ProductID"))), New XElement("Inventory", Text(P("Stock")))))
            End Select
            Return CartResponse.Text("Unknown operation " & Name, 400)
        End Function

        ''' <summary>
        ''' invoiceNum and status (the order's own, case ignored) when given, dateFrom and dateTo
        ''' (MM/dd/yyyy, whole days) around OrderDate; then batchSize orders (100 when blank) from the
        ''' startNum-th (from 1). Nothing found is an Error with Id 49.
        ''' </summary>
        Private Function GetOrders(pStore As DataStore, V As Func(Of String, String)) As XElement
            Dim DateTo As String = V("dateTo")
            If DateTo <> "" Then DateTo &= " 23:59:59"
            Dim Found As List(Of JObject) = pStore.Records("orders", Cart).OfType(Of JObject).Where(Function(o) _
                (V("invoiceNum") = "" OrElse Text(o("InvoiceNumber")) = V("invoiceNum")) AndAlso
                (V("status") = "" OrElse String.Equals(Text(o("OrderStatus")), V("status"), StringComparison.OrdinalIgnoreCase)) AndAlso
                InRange(Text(o("OrderDate")), V("dateFrom"), DateTo)).ToList
            Dim Size As Integer = Num(V("batchSize"), 100)
            Found = Found.Skip(Math.Max(Num(V("startNum"), 1), 1) - 1).Take(If(Size > 0, Size, 100)).ToList
            If Found.Count = 0 Then Return NoData(49)
            Dim Result As New XElement("GetOrdersResponse")
            For Each O As JObject In Found
                Result.Add(ToXml("Order", O, Style))
            Next
            Return Result
        End Function
    End Module
End Namespace
