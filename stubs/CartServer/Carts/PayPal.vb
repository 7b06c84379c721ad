' Stand-in for the PayPal SOAP API (version 2.0) as AWSPayPalXMLSoap.vb calls it: TransactionSearch and
' GetTransactionDetails.
Namespace CartServer
    ''' <summary>
    ''' The program posts to https://api-3t.paypal.com/2.0/, a fixed host that the run maps to this
    ''' machine; the SOAP-ENV envelope's RequesterCredentials carry Username, Password and Signature.
    ''' orders.json "PayPal": transactions with the search's fields (TransactionID, Type, Timestamp,
    ''' Status, PayerDisplayName, GrossAmount, FeeAmount, NetAmount) and the details
    ''' GetTransactionDetails gives back in PaymentTransactionDetails (PayerInfo, PaymentInfo with
    ''' PaymentDate, PaymentItemInfo with the list PaymentItem, ...). A search gives the transactions
    ''' whose Timestamp lies from StartDate to EndDate with the Status asked for (Success meaning
    ''' Completed), at most 100, and says so in a "truncated" warning when there were more; each row's
    ''' Timestamp carries its xsi:type, as PayPal's do.
    ''' </summary>
    Module PayPalCart
        Private Const Cart As String = "PayPal"
        Private Const MaxFound As Integer = 100
        Private ReadOnly Env As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
        Private ReadOnly Xsi As XNamespace = "http://www.w3.org/2001/XMLSchema-instance"
        Private ReadOnly Style As New XmlStyle With {.RepeatLists = True}

        Sub Register(pServer As Server)
            Dim Store As DataStore = pServer.Store
            ' PPSendSoapRequest
            pServer.AddRoute("POST", "^/2\.0/?$", Function(r) Call1(Store, r))
        End Sub

        ''' <summary>The answer in a SOAP-ENV envelope, its body element starting with Timestamp and Ack.</summary>
        Private Function Answer(pName As String, pAck As String, ParamArray pMore As Object()) As CartResponse
            Return CartResponse.Xml(New XElement(Env + "Envelope", New XAttribute(XNamespace.Xmlns + "SOAP-ENV", Env), New XElement(Env + "Header"),
                New XElement(Env + "Body", New XElement(pName, New XElement("Timestamp", DateTime.UtcNow.ToString("yyyy-MM-dd'T'HH:mm:ss'Z'")), New XElement("Ack", pAck),
                    New XElement("Version", "2.0"), pMore))))
        End Function

        Private Function Failure(pName As String, pShort As String, pLong As String) As CartResponse
            Return Answer(pName, "Failure", New XElement("Errors", New XElement("ShortMessage", pShort), New XElement("LongMessage", pLong), New XElement("ErrorCode", "10002")))
        End Function

        Private Function Call1(pStore As DataStore, pReq As CartRequest) As CartResponse
            Dim Doc As XElement = XElement.Parse(pReq.Body)
            Dim V As Func(Of XElement, String, String) = Function(e, n) If(e.Descendants.FirstOrDefault(Function(d) d.Name.LocalName = n)?.Value, "").Trim
            Dim Body As XElement = Doc.Elements.First(Function(e) e.Name.LocalName = "Body").Elements.First
            Dim Name As String = Body.Name.LocalName.Replace("Req", "Response")
            If V(Doc, "Username") = "" OrElse V(Doc, "Password") = "" OrElse V(Doc, "Signature") = "" Then
                Return Failure(Name, "Authentication/Authorization Failed", "You do not have permissions to make this API call")
            End If
            Dim Records As List(Of JObject) = pStore.Records("orders", Cart).OfType(Of JObject).ToList
            Select Case Body.Name.LocalName
                Case "TransactionSearchReq"
                    Dim Status As String = V(Body, "Status")
                    Dim Found As List(Of JObject) = Records.Where(Function(t) InRange(Text(t("Timestamp")), V(Body, "StartDate"), V(Body, "EndDate")) AndAlso
                        (Status = "" OrElse String.Equals(Text(t("Status")), If(Status = "Success", "Completed", Status), StringComparison.OrdinalIgnoreCase))).
                        OrderBy(Function(t) Text(t("Timestamp"))).ToList
                    Dim Rows As New List(Of XElement)
                    For Each T As JObject In Found.Take(MaxFound)
                        Rows.Add(New XElement("PaymentTransactions", T.Properties.Where(Function(p) Not p.Value.HasValues).Select(Function(p) New XElement(p.Name,
                            If(p.Name = "Timestamp", New XAttribute(Xsi + "type", "xs:dateTime"), Nothing), Text(p.Value)))))
                    Next
                    If Found.Count > MaxFound Then
                        Return Answer("TransactionSearchResponse", "SuccessWithWarning", New XElement("Errors", New XElement("ShortMessage", "Search warning"),
                            New XElement("LongMessage", "The number of results were truncated. Please change your search parameters if you wish to see all your results."), New XElement("ErrorCode", "11002")), Rows)
                    End If
                    Return Answer("TransactionSearchResponse", "Success", Rows)
                Case "GetTransactionDetailsReq"
                    Dim T As JObject = Find(pStore.Records("orders", Cart), "TransactionID", V(Body, "TransactionID"))
                    If T Is Nothing Then Return Failure("GetTransactionDetailsResponse", "Transaction refused because of an invalid argument", "The transaction id is not valid")
                    Return Answer("GetTransactionDetailsResponse", "Success", ToXml("PaymentTransactionDetails", If(T("PaymentTransactionDetails"), New JObject), Style))
            End Select
            Return Failure(Name, "Unsupported call", "Unknown call " & Body.Name.LocalName)
        End Function
    End Module
End Namespace
