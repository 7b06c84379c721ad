' Stand-in for the Volusion store API (WebService.aspx, XML) as awsVolusionAPIModule.vb calls it:
' the order export, Generic\Orders.
Namespace CartServer
    ''' <summary>
    ''' The store's base URL and cart path settings together give
    ''' http://127.0.0.1:&lt;port&gt;/net/WebService.aspx?Login=%user%&amp;EncryptedPassword=%pswd%&amp;API_Name=Generic\Orders&amp;SELECT_Columns=*,o.OrderID.
    ''' orders.json "Volusion": orders in Volusion's columns (OrderID, OrderDate, ...), their lines
    ''' in the list OrderDetails; each order is written as an Orders element and each line as an
    ''' OrderDetails element inside it.
    ''' </summary>
    Module VolusionCart
        Private Const Cart As String = "Volusion"
        Private ReadOnly Style As New XmlStyle With {.RepeatLists = True}

        Sub Register(pServer As Server)
            Dim Store As DataStore = pServer.Store
            ' VolusionAPIGet
            pServer.AddRoute("*", "/net/WebService\.aspx$", Function(r) Export(Store, r))
        End Sub

        ''' <summary>
        ''' WHERE_Column/WHERE_Value keep the orders whose column (its o. prefix left off) has that
        ''' value; SELECT_Columns names the columns, * for all. No order gives &lt;xmldata /&gt;. An order
        ''' asked for alone whose EmptyReply is true gets an empty answer, as from a service that drops the call.
        ''' </summary>
        Private Function Export(pStore As DataStore, pReq As CartRequest) As CartResponse
            If pReq.Arg("API_Name").Replace("/", "\").ToLower <> "generic\orders" Then Return CartResponse.Text("Unknown API_Name " & pReq.Arg("API_Name"), 400)
            Dim Column As String = NoAlias(pReq.Arg("WHERE_Column"))
            Dim Columns As String() = pReq.Arg("SELECT_Columns").Split(","c).Select(AddressOf NoAlias).ToArray
            Dim Root As New XElement("xmldata")
            For Each O As JObject In pStore.Records("orders", Cart).OfType(Of JObject)
                If Column <> "" AndAlso Text(O(Column)) <> pReq.Arg("WHERE_Value") Then Continue For
                If Column <> "" AndAlso Text(O("EmptyReply")) = "true" Then Return CartResponse.Text("")
                Dim E As New XElement("x")
                For Each P As JProperty In O.Properties
                    If Columns.Contains("*") OrElse Columns.Contains(P.Name, StringComparer.OrdinalIgnoreCase) Then AddXml(E, P.Name, P.Value, Style)
                Next
                Root.Add(New XElement("Orders", E.Elements))
            Next
            Return CartResponse.Xml(Root)
        End Function

        Private Function NoAlias(pColumn As String) As String
            Return pColumn.Substring(pColumn.IndexOf("."c) + 1).Trim
        End Function
    End Module
End Namespace
