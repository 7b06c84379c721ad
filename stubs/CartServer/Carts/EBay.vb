' Stand-in for the eBay Trading API's sign-in calls as awsEBayAPIMod.vb makes them for the EBay{API}
' authorization token: GetSessionID and FetchToken.
Namespace CartServer
    ''' <summary>
    ''' The program posts to https://api.ebay.com/ws/api.dll, a fixed host that the run maps to this
    ''' machine, naming the call in X-EBAY-API-CALL-NAME beside the developer, application and
    ''' certificate names. GetSessionID gives a new session for the RuName; FetchToken gives that
    ''' session a user token (the stand-in of eBay's sign-in takes the user's consent as given) and
    ''' keeps it in tokens.json "EBay" (SessionID, eBayAuthToken, HardExpirationTime).
    ''' </summary>
    Module EBayCart
        Private Const Cart As String = "EBay"
        Private ReadOnly Ns As XNamespace = "urn:ebay:apis:eBLBaseComponents"
        Private ReadOnly Sessions As New HashSet(Of String)

        Sub Register(pServer As Server)
            Dim Store As DataStore = pServer.Store
            ' eBaySendRequest
            pServer.AddRoute("POST", "^/ws/api\.dll$", Function(r) Call1(Store, r))
        End Sub

        Private Function Answer(pCall As String, pAck As String, ParamArray pMore As Object()) As CartResponse
            Return CartResponse.Xml(New XElement(Ns + (pCall & "Response"), New XElement(Ns + "Timestamp", DateTime.UtcNow.ToString("yyyy-MM-dd'T'HH:mm:ss.fff'Z'")),
                New XElement(Ns + "Ack", pAck), New XElement(Ns + "Version", "673"), pMore))
        End Function

        Private Function Failure(pCall As String, pCode As String, pMessage As String) As CartResponse
            Return Answer(pCall, "Failure", New XElement(Ns + "Errors", New XElement(Ns + "ShortMessage", pMessage), New XElement(Ns + "LongMessage", pMessage),
                New XElement(Ns + "ErrorCode", pCode), New XElement(Ns + "SeverityCode", "Error")))
        End Function

        Private Function Call1(pStore As DataStore, pReq As CartRequest) As CartResponse
            Dim CallName As String = If(pReq.Headers("X-EBAY-API-CALL-NAME"), "")
            For Each H As String In {"X-EBAY-API-DEV-NAME", "X-EBAY-API-APP-NAME", "X-EBAY-API-CERT-NAME"}
                If If(pReq.Headers(H), "") = "" Then Return Failure(CallName, "10007", "Missing header " & H)
            Next
            Dim Req As XElement = XElement.Parse(pReq.Body)
            Dim V As Func(Of String, String) = Function(n) If(Req.Elements.FirstOrDefault(Function(e) e.Name.LocalName = n)?.Value, "").Trim
            Select Case CallName
                Case "GetSessionID"
                    If V("RuName") = "" Then Return Failure(CallName, "17", "RuName is missing")
                    Dim Id As String = Guid.NewGuid.ToString("N")
                    Sessions.Add(Id)
                    Return Answer(CallName, "Success", New XElement(Ns + "SessionID", Id))
                Case "FetchToken"
                    If Not Sessions.Remove(V("SessionID")) Then Return Failure(CallName, "21916017", "The end user has not completed Auth & Auth sign in flow.")
                    Dim Token As New JObject From {{"SessionID", V("SessionID")}, {"eBayAuthToken", "AgAAAA**" & Guid.NewGuid.ToString("N")},
                        {"HardExpirationTime", DateTime.UtcNow.AddMonths(18).ToString("yyyy-MM-dd'T'HH:mm:ss'Z'")}}
                    pStore.Records("tokens", Cart).Add(Token)
                    pStore.Save("tokens")
                    Return Answer(CallName, "Success", New XElement(Ns + "eBayAuthToken", Text(Token("eBayAuthToken"))), New XElement(Ns + "HardExpirationTime", Text(Token("HardExpirationTime"))))
            End Select
            Return Failure(CallName, "2", "Unsupported API call " & CallName)
        End Function
    End Module
End Namespace
