' Stand-in for the ProStores XTE XML API as awsProStoresStuff.vb calls it with a saved token: the invoice
' query, the product query by SKU and the product quantity update.
Namespace CartServer
    ''' <summary>
    ''' The store's base URL setting is the XmlApi address, http://127.0.0.1:&lt;port&gt;/servlet/xte/...;
    ''' each call posts an XTE document there, with appid, ts, token and sig in the query. The
    ''' answer is XTE/Response type=... with Outcome Success or Failure (Errors) and, for a query,
    ''' QueryStats (Total, Count, Start) before the records. orders.json "ProStores": invoices in the
    ''' API's fields (InvoiceNumber, EnterDate, Status, BillTo..., ...), their lines in the list
    ''' InvoiceDetail; items.json "ProStores": products with ProductNumber, SKU and Quantity.
    ''' </summary>
    Module ProStoresCart
        Private Const Cart As String = "ProStores"
        Private ReadOnly Style As New XmlStyle With {.RepeatLists = True}

        Sub Register(pServer As Server)
            Dim Store As DataStore = pServer.Store
            ' ProStoresSendRequest (step 10), from ProStoresGet and ProStoresDoUpload1Item
            pServer.AddRoute("POST", "/servlet/xte/", Function(r) Xte(Store, r))
        End Sub

        Private Function Answer(pType As String, pOutcome As String, ParamArray pMore As Object()) As CartResponse
            Return CartResponse.Xml(New XElement("XTE", New XAttribute("version", "3.0"), New XElement("Response", New XAttribute("type", pType), New XElement("Outcome", pOutcome), pMore)))
        End Function

        Private Function Failure(pType As String, pError As String) As CartResponse
            Return Answer(pType, "Failure", New XElement("Errors", New XElement("Error", pError)))
        End Function

        Private Function Xte(pStore As DataStore, pReq As CartRequest) As CartResponse
            Dim Doc As XElement = XElement.Parse(pReq.Body)
            Dim Req As XElement = Doc.Element("Request")
            Dim Type As String = If(Req?.Attribute("type")?.Value, "")
            If If(Doc.Element("Logon")?.Element("Token")?.Value, "") = "" AndAlso pReq.Arg("token") = "" Then Return Failure(Type, "Token is missing")
            Dim Records As JArray = pStore.Records(If(Type = "Product", "items", "orders"), Cart)
            Select Case Req.Element("Action")?.Value
                Case "Query"
                    Dim Query As XElement = Req.Element("Query")
                    Dim Found As List(Of JObject) = Records.OfType(Of JObject).Where(Function(r) Passes(r, Query.Element("Where"))).ToList
                    Dim Start As Integer = Math.Max(Num(Query.Attribute("start")?.Value, 1), 1)
                    Dim Count As Integer = Num(Query.Attribute("count")?.Value, 50)
                    If Count <= 0 Then Count = 50
                    Dim Page As New List(Of XElement)
                    For Each R As JObject In Found.Skip(Start - 1).Take(Count)
                        Page.Add(ToXml(Type, R, Style))
                    Next
                    Return Answer(Type, "Success", New XElement("QueryStats", New XElement("Total", Found.Count), New XElement("Count", Count), New XElement("Start", Start)), Page)
                Case "Update"
                    Dim Changed As New List(Of XElement)
                    For Each P As XElement In Req.Elements(Type)
                        Dim Item As JObject = Find(Records, "ProductNumber", P.Element("ProductNumber")?.Value)
                        If Item Is Nothing Then Return Failure(Type, "Product " & P.Element("ProductNumber")?.Value & " not found")
                        For Each F As XElement In P.Elements.Where(Function(e) e.Name.LocalName <> "ProductNumber")
                            Item(F.Name.LocalName) = If(F.Name.LocalName = "Quantity", Quantity(F.Value), New JValue(F.Value))
                        Next
                        Changed.Add(ToXml(Type, Item, Style))
                    Next
                    pStore.Save("items")
                    Return Answer(Type, "Success", Changed)
            End Select
            Return Failure(Type, "Unknown action " & Req?.Element("Action")?.Value)
        End Function

        ''' <summary>
        ''' Whether the record meets every condition of Where: an element named by the field, its
        ''' operator attribute (&gt;, &gt;=, &lt;, &lt;=, = when absent) and the value.
        ''' </summary>
        Private Function Passes(pRecord As JObject, pWhere As XElement) As Boolean
            If pWhere Is Nothing Then Return True
            For Each C As XElement In pWhere.Elements
                Dim Has As String = Text(pRecord.Properties.FirstOrDefault(Function(p) String.Equals(p.Name, C.Name.LocalName, StringComparison.OrdinalIgnoreCase))?.Value)
                Dim Diff As Integer = CompareValues(Has, C.Value.Trim)
                Dim Ok As Boolean
                Select Case If(C.Attribute("operator")?.Value, "=")
                    Case ">" : Ok = Diff > 0
                    Case ">=" : Ok = Diff >= 0
                    Case "<" : Ok = Diff < 0
                    Case "<=" : Ok = Diff <= 0
                    Case "!=", "<>" : Ok = Diff <> 0
                    Case Else : Ok = Diff = 0
                End Select
                If Not Ok Then Return False
            Next
            Return True
        End Function
    End Module
End Namespace
