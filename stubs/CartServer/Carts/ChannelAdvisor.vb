' Stand-in for the ChannelAdvisor SOAP API (OrderService, InventoryService and AdminService .asmx)
' as awsChannelAdvisorsStuff*.vb and bellatiaChannelAdvisorItemMod.vb call it: Ping, GetOrderList,
' SetOrdersExportStatus, DoesSkuExistList, the item quantity updates, SynchInventoryItemList,
' GetAuthorizationList and RequestAccess.
Namespace CartServer
    ''' <summary>
    ''' The program posts to https://api.channeladvisor.com/ChannelAdvisorAPI/&lt;version&gt;/&lt;service&gt;.asmx,
    ''' a fixed host that a run maps to this machine, naming the operation in the SOAPAction header.
    ''' orders.json "ChannelAdvisor": orders in ChannelAdvisor's fields (OrderID,
    ''' ClientOrderIdentifier, OrderTimeGMT, LastUpdateDate, OrderState, ExportState, OrderStatus with
    ''' PaymentStatus, CheckoutStatus and ShippingStatus, ...), a list written as its element repeated
    ''' (e.g. "LineItemSKUList": {"OrderLineItemItem": [...]}). items.json "ChannelAdvisor": items with
    ''' Sku and Quantity, and what SynchInventoryItemList sent. accounts.json "ChannelAdvisor": the
    ''' accounts the developer key may reach (AccountID, LocalID, AccountName, AccountType,
    ''' ResourceName, Status).
    ''' </summary>
    Module ChannelAdvisorCart
        Private Const Cart As String = "ChannelAdvisor"
        Private ReadOnly Soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
        Private ReadOnly Ws As XNamespace = "http://api.channeladvisor.com/webservices/"
        Private ReadOnly Style As New XmlStyle With {.RepeatLists = True}
        ''' <summary>The operations each service answers.</summary>
        Private ReadOnly Services As New Dictionary(Of String, String())(StringComparer.OrdinalIgnoreCase) From {
            {"OrderService", {"Ping", "GetOrderList", "SetOrdersExportStatus"}},
            {"InventoryService", {"Ping", "DoesSkuExistList", "UpdateInventoryItemQuantityAndPrice", "UpdateInventoryItemQuantityAndPriceList", "SynchInventoryItemList"}},
            {"AdminService", {"Ping", "GetAuthorizationList", "RequestAccess"}}}

        Sub Register(pServer As Server)
            Dim Store As DataStore = pServer.Store
            ' XMLSoapDoRequest, from ChannelAdvisorsSOAPProcessing, CASetExportState, the pings,
            ' ChannelAdvisorGetAuthList(ByProfileID), ChannelAdvisorRequestAccess, ChannelAdvisorDoUpload1Item and ChannelAdvisorSyncInventorySub
            pServer.AddRoute("POST", "/ChannelAdvisorAPI/[^/]*/(?<service>\w+)\.asmx$", Function(r) Operation(Store, r))
        End Sub

        ''' <summary>
        ''' The operation's answer: Status, MessageCode, the Message of a failure, then ResultData,
        ''' in its Result element.
        ''' </summary>
        Private Function Answer(pOperation As String, pResultData As Object, Optional pFailure As String = "") As CartResponse
            Dim Result As New XElement(pOperation & "Result", New XElement("Status", If(pFailure = "", "Success", "Failure")),
                New XElement("MessageCode", If(pFailure = "", 0, 1)), If(pFailure = "", Nothing, New XElement("Message", pFailure)), New XElement("ResultData", pResultData))
            Dim Body As New XElement(pOperation & "Response", Result)
            For Each E As XElement In Body.DescendantsAndSelf
                E.Name = Ws + E.Name.LocalName
            Next
            Return CartResponse.Xml(New XElement(Soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", Soap.NamespaceName), New XElement(Soap + "Body", Body)))
        End Function

        Private Function Fault(pText As String) As CartResponse
            Return CartResponse.Xml(New XElement(Soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", Soap.NamespaceName),
                New XElement(Soap + "Body", New XElement(Soap + "Fault", New XElement("faultcode", "soap:Client"), New XElement("faultstring", pText)))), 500)
        End Function

        Private Function Operation(pStore As DataStore, pReq As CartRequest) As CartResponse
            Dim Action As String = If(pReq.Headers("SOAPAction"), "").Trim(""""c)
            Action = Action.Substring(Action.LastIndexOf("/"c) + 1)
            Dim Call1 As XElement = XElement.Parse(pReq.Body).Element(Soap + "Body")?.Elements.FirstOrDefault
            If Not Services(pReq.Group("service")).Contains(Action) OrElse Call1 Is Nothing OrElse Call1.Name.LocalName <> Action Then
                Return Fault("Server did not recognize the value of HTTP Header SOAPAction: " & pReq.Headers("SOAPAction") & ".")
            End If
            Dim V As Func(Of String, String) = Function(n) If(Call1.Descendants.FirstOrDefault(Function(e) e.Name.LocalName = n)?.Value, "").Trim
            Select Case Action
                Case "Ping" : Return Answer(Action, "OK")
                Case "GetOrderList" : Return Answer(Action, GetOrders(pStore, Call1, V))
                Case "SetOrdersExportStatus"
                    ' Orders named by ClientOrderIdentifier (string entries) or by OrderID (int entries); a boolean each.
                    Dim Orders As JArray = pStore.Records("orders", Cart)
                    Dim Results As New List(Of XElement)
                    For Each Id As XElement In Call1.Descendants.Where(Function(e) Not e.HasElements AndAlso e.Value.Trim <> "" AndAlso
                                                                        (e.Name.LocalName = "int" OrElse e.Name.LocalName.EndsWith("string")))
                        Dim O As JObject = Find(Orders, If(Id.Name.LocalName = "int", "OrderID", "ClientOrderIdentifier"), Id.Value.Trim)
                        If O IsNot Nothing Then O("ExportState") = If(V("markAsExported").ToLower = "true", "Exported", "NotExported")
                        Results.Add(New XElement("boolean", If(O Is Nothing, "false", "true")))
                    Next
                    pStore.Save("orders")
                    Return Answer(Action, Results)
                Case "DoesSkuExistList"
                    Dim Items As JArray = pStore.Records("items", Cart)
                    Return Answer(Action, Call1.Descendants.Where(Function(e) e.Name.LocalName = "string" AndAlso e.Parent.Name.LocalName = "skuList").Select(
                        Function(e) New XElement("DoesSkuExistResponse", New XElement("Sku", e.Value.Trim), New XElement("Result", If(Find(Items, "Sku", e.Value.Trim) Is Nothing, "false", "true")))))
                Case "UpdateInventoryItemQuantityAndPrice"
                    Dim Missing As String = UpdateQuantity(pStore, Call1.Descendants.First(Function(e) e.Name.LocalName = "itemQuantityAndPrice"))
                    If Missing <> "" Then Return Answer(Action, "false", Missing)
                    pStore.Save("items")
                    Return Answer(Action, "true")
                Case "UpdateInventoryItemQuantityAndPriceList"
                    Dim Results As New List(Of XElement)
                    For Each Entry As XElement In Call1.Descendants.Where(Function(e) e.Name.LocalName = "InventoryItemQuantityAndPrice")
                        Dim Missing As String = UpdateQuantity(pStore, Entry)
                        Results.Add(New XElement("UpdateInventoryItemResponse", New XElement("Sku", Field(Entry, "Sku")),
                            New XElement("Result", If(Missing = "", "true", "false")), New XElement("ErrorMessage", Missing)))
                    Next
                    pStore.Save("items")
                    Return Answer(Action, Results)
                Case "SynchInventoryItemList"
                    Dim Results As New List(Of XElement)
                    For Each Entry As XElement In Call1.Descendants.Where(Function(e) e.Name.LocalName = "InventoryItemSubmit")
                        Results.Add(New XElement("SynchInventoryItemResponse", New XElement("Sku", Field(Entry, "Sku")),
                            New XElement("Result", If(SynchItem(pStore, Entry), "true", "false"))))
                    Next
                    pStore.Save("items")
                    Return Answer(Action, Results)
                Case "RequestAccess" ' granted for an account of the local ID
                    Dim Account As JObject = Find(pStore.Records("accounts", Cart), "LocalID", V("localID"))
                    Return Answer(Action, If(Account Is Nothing, "false", "true"), If(Account Is Nothing, "No account has the local ID " & V("localID"), ""))
                Case Else ' GetAuthorizationList: the accounts of the local ID, all when it is blank or 0
                    Dim Results As New List(Of XElement)
                    For Each A As JObject In pStore.Records("accounts", Cart).OfType(Of JObject)
                        If V("localID") = "" OrElse V("localID") = "0" OrElse Text(A("LocalID")) = V("localID") Then Results.Add(ToXml("AuthorizationResponse", A, Style))
                    Next
                    Return Answer(Action, Results)
            End Select
        End Function

        ''' <summary>The text of the first element named pName below pParent, whatever its prefix.</summary>
        Private Function Field(pParent As XElement, pName As String) As String
            Return If(pParent.Descendants.FirstOrDefault(Function(e) e.Name.LocalName = pName)?.Value, "").Trim
        End Function

        ''' <summary>
        ''' One itemQuantityAndPrice (Sku, Quantity, or QuantityInfo's Total, with UpdateType): Relative
        ''' adds to the item's Quantity, any other type sets it. Gives the message when the Sku is unknown.
        ''' </summary>
        Private Function UpdateQuantity(pStore As DataStore, pEntry As XElement) As String
            Dim Item As JObject = Find(pStore.Records("items", Cart), "Sku", Field(pEntry, "Sku"))
            If Item Is Nothing Then Return "The specified Sku does not exist!"
            Dim Qty As String = Field(pEntry, "Quantity")
            If Qty = "" Then Qty = Field(pEntry, "Total")
            If Field(pEntry, "UpdateType").ToLower = "relative" Then Qty = (Val(Qty) + Val(Text(Item("Quantity")))).ToString(Globalization.CultureInfo.InvariantCulture)
            Item("Quantity") = Quantity(Qty)
            Return ""
        End Function

        ''' <summary>An InventoryItemSubmit: adds the item or sets the fields sent, its Quantity from QuantityInfo.</summary>
        Private Function SynchItem(pStore As DataStore, pEntry As XElement) As Boolean
            Dim Sku As String = Field(pEntry, "Sku")
            If Sku = "" Then Return False
            Dim Items As JArray = pStore.Records("items", Cart)
            Dim Item As JObject = Find(Items, "Sku", Sku)
            If Item Is Nothing Then
                Item = New JObject From {{"Sku", Sku}, {"Quantity", 0}}
                Items.Add(Item)
            End If
            For Each E As XElement In pEntry.Elements
                If E.Name.LocalName <> "Sku" AndAlso E.Name.LocalName <> "QuantityInfo" Then Item(E.Name.LocalName) = ToJson(E)
            Next
            If Field(pEntry, "Total") <> "" Then UpdateQuantity(pStore, pEntry)
            Return True
        End Function

        ''' <summary>An element as JSON: its text, or an object of its children (a name met twice becomes a list).</summary>
        Private Function ToJson(pE As XElement) As JToken
            If Not pE.HasElements Then Return New JValue(pE.Value)
            Dim O As New JObject
            For Each G In pE.Elements.GroupBy(Function(c) c.Name.LocalName)
                O(G.Key) = If(G.Count = 1, ToJson(G.First), New JArray(G.Select(AddressOf ToJson)))
            Next
            Return O
        End Function

        ''' <summary>
        ''' The orderCriteria: OrderIDList, ExportState, OrderCreationFilterBegin/EndTimeGMT
        ''' (OrderTimeGMT), StatusUpdateFilterBegin/EndTimeGMT (LastUpdateDate), OrderStateFilter,
        ''' Payment/Checkout/ShippingStatusFilter (NoChange for any), PageNumberFilter and PageSize.
        ''' </summary>
        Private Function GetOrders(pStore As DataStore, pCall As XElement, V As Func(Of String, String)) As List(Of XElement)
            Dim Ids As String() = pCall.Descendants.Where(Function(e) e.Name.LocalName = "int" AndAlso e.Parent.Name.LocalName = "OrderIDList").Select(Function(e) e.Value.Trim).ToArray
            Dim Status As Func(Of JObject, String, Boolean) = Function(o, n) V(n & "Filter") = "" OrElse V(n & "Filter").ToLower = "nochange" OrElse
                String.Equals(Text(o.SelectToken("OrderStatus." & n)), V(n & "Filter"), StringComparison.OrdinalIgnoreCase)
            Dim Found As List(Of JObject) = pStore.Records("orders", Cart).OfType(Of JObject).Where(Function(o) _
                (Ids.Length = 0 OrElse Ids.Contains(Text(o("OrderID")))) AndAlso
                (V("ExportState") = "" OrElse String.Equals(Text(o("ExportState")), V("ExportState"), StringComparison.OrdinalIgnoreCase) OrElse
                    (V("ExportState").ToLower = "notexported" AndAlso Text(o("ExportState")) = "")) AndAlso
                InRange(Text(o("OrderTimeGMT")), V("OrderCreationFilterBeginTimeGMT"), V("OrderCreationFilterEndTimeGMT")) AndAlso
                InRange(Text(o("LastUpdateDate")), V("StatusUpdateFilterBeginTimeGMT"), V("StatusUpdateFilterEndTimeGMT")) AndAlso
                (V("OrderStateFilter") = "" OrElse String.Equals(If(Text(o("OrderState")) = "", "Active", Text(o("OrderState"))), V("OrderStateFilter"), StringComparison.OrdinalIgnoreCase)) AndAlso
                Status(o, "PaymentStatus") AndAlso Status(o, "CheckoutStatus") AndAlso Status(o, "ShippingStatus")).
                OrderBy(Function(o) CLng(Val(Text(o("OrderID"))))).ToList
            Dim Size As Integer = Num(V("PageSize"), 20)
            Dim Page As List(Of JObject) = PageOf(Found, Num(V("PageNumberFilter"), 1), If(Size > 0, Size, 20))
            Return Page.Select(Function(o)
                                   Dim E As XElement = ToXml("OrderResponseItem", o, Style)
                                   E.AddFirst(New XElement("NumberOfMatches", Found.Count))
                                   Return E
                               End Function).ToList
        End Function
    End Module
End Namespace
