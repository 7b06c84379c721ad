' Stand-in for the ProductCart QuickBooks gateway (gateway.asp, XML commands) as
' ProductCartSupport.vb calls it: GetOrders, MarkOrderExported and UpdateInventory.
Imports System.Globalization

Namespace CartServer
    ''' <summary>
    ''' The store's base URL setting is http://127.0.0.1:&lt;port&gt;/&lt;any path&gt;/gateway.asp;
    ''' each call posts one XML command. orders.json "ProductCart": orders with OrderID, RefNumber,
    ''' OrderDate, PayStatus, ShipStatus, CustomerId, CustomerEmail and Exported beside their other
    ''' fields, their lines in the list Items (written Items/Item). items.json "ProductCart": items
    ''' with ItemCode, ItemId and QtyOH.
    ''' </summary>
    Module ProductCartCart
        Private Const Cart As String = "ProductCart"
        Private ReadOnly Style As New XmlStyle

        Sub Register(pServer As Server)
            Dim Store As DataStore = pServer.Store
            ' GetURLSingle, from ProductCartGetOrders, ProductCartFlagOrder and ProductCartUpdate1Item
            pServer.AddRoute("POST", "/gateway\.asp$", Function(r) Command(Store, r))
        End Sub

        ''' <summary>The gateway's answer: a status, then the command's own elements.</summary>
        Private Function Answer(pCode As Integer, pMessage As String, ParamArray pMore As Object()) As CartResponse
            Return CartResponse.Xml(New XElement("RESPONSE", New XElement("StatusCode", pCode), New XElement("StatusMessage", pMessage),
                New XElement("ErrorCode", pCode), New XElement("ErrorDesc", If(pCode = 0, "", pMessage)), pMore))
        End Function

        Private Function Command(pStore As DataStore, pReq As CartRequest) As CartResponse
            Dim Req As XElement = XElement.Parse(pReq.Body)
            Select Case Req.Element("Command")?.Value
                Case "GetOrders" : Return GetOrders(pStore, Req)
                Case "MarkOrderExported"
                    Dim O As JObject = Find(pStore.Records("orders", Cart), "OrderID", Req.Element("OrderID")?.Value)
                    If O Is Nothing Then Return Answer(1, "Order not found " & Req.Element("OrderID")?.Value)
                    O("Exported") = True
                    pStore.Save("orders")
                    Return Answer(0, "Order marked exported")
                Case "UpdateInventory"
                    Dim Items As JArray = pStore.Records("items", Cart)
                    For Each I As XElement In Req.Descendants("Item")
                        Dim Key As XElement = If(I.Element("ItemCode"), I.Element("ItemId"))
                        If Key Is Nothing Then Return Answer(1, "Item without ItemCode or ItemId")
                        Dim Item As JObject = Find(Items, Key.Name.LocalName, Key.Value)
                        If Item Is Nothing Then Return Answer(1, "Item not found " & Key.Value)
                        Item("QtyOH") = Quantity(I.Element("QtyOH")?.Value)
                    Next
                    pStore.Save("items")
                    Return Answer(0, "Inventory updated")
            End Select
            Return Answer(1, "Unknown command")
        End Function

        ''' <summary>
        ''' OrderStartNumber/OrderEndNumber (OrderID), RefStartNumber/RefEndNumber (RefNumber),
        ''' DownloadStartDate/DownloadEndDate or NumberOfDays (OrderDate), PayStatus and ShipStatus
        ''' (lists of codes), CustomerId, CustomerEmail, IncludeExportedOrders; PageNumber and
        ''' PageSize (1000 when 0). The orders close the answer as &lt;/Orders&gt;&lt;/RESPONSE&gt;.
        ''' </summary>
        Private Function GetOrders(pStore As DataStore, pReq As XElement) As CartResponse
            Dim V As Func(Of String, String) = Function(n) If(pReq.Element(n)?.Value, "").Trim
            Dim DateTo As String = V("DownloadEndDate")
            Dim DateFrom As DateTimeOffset
            If DateTo = "" AndAlso V("NumberOfDays") <> "" AndAlso ParseDate(V("DownloadStartDate"), DateFrom) Then
                DateTo = DateFrom.AddDays(Val(V("NumberOfDays"))).ToString("o", CultureInfo.InvariantCulture)
            End If
            Dim Pay As String() = V("PayStatus").ToUpper.Split(","c)
            Dim Ship As String() = V("ShipStatus").ToUpper.Split(","c)
            Dim Found As List(Of JObject) = pStore.Records("orders", Cart).OfType(Of JObject).Where(Function(o) _
                InRange(Text(o("OrderID")), V("OrderStartNumber"), V("OrderEndNumber")) AndAlso
                InRange(Text(o("RefNumber")), V("RefStartNumber"), V("RefEndNumber")) AndAlso
                InRange(Text(o("OrderDate")), V("DownloadStartDate"), DateTo) AndAlso
                (V("PayStatus") = "" OrElse Pay.Contains(Text(o("PayStatus")).ToUpper)) AndAlso
                (V("ShipStatus") = "" OrElse Ship.Contains(Text(o("ShipStatus")).ToUpper)) AndAlso
                (V("CustomerId") = "" OrElse Text(o("CustomerId")) = V("CustomerId")) AndAlso
                (V("CustomerEmail") = "" OrElse String.Equals(Text(o("CustomerEmail")), V("CustomerEmail"), StringComparison.OrdinalIgnoreCase)) AndAlso
                (V("IncludeExportedOrders").ToLower = "true" OrElse Text(o("Exported")).ToLower <> "true")).
                OrderBy(Function(o) CLng(Val(Text(o("OrderID"))))).ToList
            If Found.Count = 0 Then Return Answer(0, "No orders returned", New XElement("TotalPages", 1), New XElement("TotalRecords", 0))
            Dim Size As Integer = Num(V("PageSize"), 0)
            If Size <= 0 Then Size = 1000
            Dim Orders As New XElement("Orders")
            For Each O As JObject In PageOf(Found, Num(V("PageNumber"), 1), Size)
                Orders.Add(ToXml("Order", O, Style))
            Next
            Return Answer(0, "Orders returned", New XElement("TotalPages", CInt(Math.Ceiling(Found.Count / Size))), New XElement("TotalRecords", Found.Count), Orders)
        End Function
    End Module
End Namespace
