Module awsweltaVioSupport
    ''' <summary>
    ''' Order-type codes kept as strings. Of the three, only weltaVioOrderTypeInvalidCon is
    ''' referred to in this module: weltaVioGetContacts compares a value read from each order
    ''' against it and logs the order when they match, but does not skip it.
    ''' </summary>
    Public Const weltaVioOrderTypeInvalidCon As String = "0"
    Public Const weltaVioOrderTypeQuoteCon As String = "1"
    Public Const weltaVioOrderTypeInvoicedCon As String = "2"
    ''' <summary>
    ''' Split on commas this gives nine entries, index 0 to 8: "", S, S, B, "", S, S, "", B, so
    ''' entries 0, 4 and 7 are empty. weltaVioHouseKeeper splits the same constant again into
    ''' AddressTypeIdsAR on every call.
    ''' </summary>
    Private Const AddressIDsCon As String = ",S,S,B,,S,S,,B"
    Public weltaVioAddressIdsBillingAR() As String = Split(AddressIDsCon, ",")

    ''' <summary>
    ''' Filled by weltaVioDoUpload1Item before it builds its requests; weltaVioGenReplaces puts
    ''' them in place of %productcode% and %qtyoh%. They keep their values between calls, so any
    ''' later request holding those placeholders gets the previous item's code and quantity.
    ''' </summary>
    Public TheProductCode As String = ""
    Public TheQtyOHStr As String = ""

    ''' <summary>
    ''' Converter executable name. weltaVioGetOrders checks that it exists under
    ''' LorveTorProdExePath before anything is downloaded, and later starts it with Shell to turn
    ''' the combined order XML into the import file.
    ''' </summary>
    Public Const weltaVioGenXML2tdtModule As String = "XMLConverter.exe"

    ''' <summary>
    ''' XMLToken is set by weltaVioGetOrders and weltaVioDoUpload1Item from the store's
    ''' authorization code; XMLPW and XMLUser mirror the decoded password and user set in
    ''' weltaVioHouseKeeper. weltaVioGenReplaces substitutes these first, so they are the values
    ''' that end up in %token%, %password% and %user%.
    ''' </summary>
    Private XMLToken As String
    Private XMLPW As String

    Private weltaVioGenPasswordMD5 As String
    Private weltaVioGenKey As String

    ''' <summary>
    ''' Page text used in the per-page file name Big_N.XML: weltaVioGetOrders sets it to "None"
    ''' before paging and then to each page number. weltaVioGenStartNoStr gets the number of
    ''' orders collected so far.
    ''' </summary>
    Private weltaVioGenPageNoStr As String
    Private weltaVioGenStartNoStr As String

    ''' <summary>
    ''' Counter of the paging loop. It is kept at module level because doTheSend shows it in its
    ''' status text, and because the code after the loop derives the number of pages from it.
    ''' </summary>
    Private weltaVioGenPageNo As Integer

    ''' <summary>
    ''' Path of the Names.dat list, in which weltaVioGetOrders writes one line for each saved
    ''' page file.
    ''' </summary>
    Private FileNamesNm As String
    Private XMLUser As String

    ''' <summary>
    ''' weltaVioGet1Order keeps here the last request template it was given, so a later call
    ''' with an empty pXML reuses it. OrderRetrieveCon is used only when nothing has been cached
    ''' yet.
    ''' </summary>
    Private XMLGetOrdersRequestBase As String
    Private XMLGet1OrderRequestBase As String

    Private Const CrLfStr As String = vbCrLf

    Public Const weltaVioXML2tdtModule As String = "XMLConverter.exe"
    Public Const weltaVioML2tdtModuleMinVer As String = "0.0.0.2"

    ''' <summary>
    ''' SOAPAction header values. weltaVioAPIGet sends the list action, weltaVioGetOrders
    ''' switches to the single-order action for per-order fetches, weltaVioGetContacts uses the
    ''' contact action and weltaVioDoUpload1Item uses the two product actions.
    ''' </summary>
    Private Const ActionOrderListRetrieve As String = "http://tempuri.org/CatalystDeveloperService/CatalystCRMWebservice/OrderList_Retrieve"
    Private Const ActionOrderRetrieve As String = "http://tempuri.org/CatalystDeveloperService/CatalystCRMWebservice/Order_Retrieve"
    Private Const ActionContactRetrieveByEntityID As String = "http://tempuri.org/CatalystDeveloperService/CatalystCRMWebservice/Contact_RetrieveByEntityID"
    Private Const ActionProductRetrieveCon As String = "http://tempuri.org/CatalystDeveloperService/CatalystEcommerceWebservice/Product_Retrieve"
    Private Const ActionProductUpdateInsertCon As String = "http://tempuri.org/CatalystDeveloperService/CatalystEcommerceWebservice/Product_UpdateInsert"

    ''' <summary>
    ''' Placeholder for the from-date in the list request. weltaVioAPIGet makes it the only
    ''' entry of the find list, at index 0. That is the same index where the last-order-date and
    ''' date-range options in weltaVioGetOrders store the formatted from date in
    ''' possibleParmValAR.
    ''' </summary>
    Private Const LastUpdatedDateCon As String = "%FromDate%"

    ''' <summary>
    ''' %co% stands for the per-store host part. The store's configured base URL, which is what
    ''' weltaVioGetOrders posts to, may carry the same placeholder; there it is replaced with
    ''' pCo.
    ''' </summary>
    Public Const weltaVioCRMEndPoint As String = "https://%co%.worldsecuresystems.com/CatalystWebService/CatalystCRMWebservice.asmx"
    Private Const weltaVioECOMMEndPoint As String = "https://%co%.worldsecuresystems.com/CatalystWebService/CatalystECommerceWebservice.asmx"

    ''' <summary>
    ''' Order list request. TheXMLReplaces fills %user%, %password% and %SiteID%. %start% and
    ''' %FromDate% are left for weltaVioGenReplaces, which doTheSend runs just before posting:
    ''' it fills %start% itself and hands %FromDate% to CommFldsReplaceFun through the find and
    ''' value arrays. The reply's moreRecords and recordStart elements drive the paging loop in
    ''' weltaVioGetOrders.
    ''' </summary>
    Private Const OrderListRetrieveCon As String = "<soapenv:Envelope xmlns:soapenv=""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:cat=""http://tempuri.org/CatalystDeveloperService/CatalystCRMWebservice""><soapenv:Header/>" & CrLfStr &
        "<soapenv:Body>" & CrLfStr &
        "<cat:OrderList_Retrieve>" & CrLfStr &
        "<cat:username>%user%</cat:username>" & CrLfStr &
        "<cat:password>%password%</cat:password>" & CrLfStr &
        "<cat:siteId>%SiteID%</cat:siteId>" & CrLfStr &
        "<cat:lastUpdateDate>%FromDate%</cat:lastUpdateDate>" & CrLfStr &
        "<cat:recordStart>%start%</cat:recordStart>" & CrLfStr &
        "<cat:moreRecords>true</cat:moreRecords>" & CrLfStr &
        "</cat:OrderList_Retrieve>" & CrLfStr &
        "</soapenv:Body></soapenv:Envelope>"

    ''' <summary>
    ''' Single-order request. %OrderID% is filled from aaaBase.OrderIDStr by TheXMLReplaces, or
    ''' from OrderIDStr by weltaVioGenReplaces. weltaVioGetOrders switches to this template for
    ''' the last-order option and for the order and ID range options.
    ''' </summary>
    Private Const OrderRetrieveCon As String = "<soapenv:Envelope xmlns:soapenv=""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:cat=""http://tempuri.org/CatalystDeveloperService/CatalystCRMWebservice""><soapenv:Header/>" & CrLfStr &
        "<soapenv:Body>" & CrLfStr &
        "<cat:Order_Retrieve>" & CrLfStr &
        "<cat:username>%user%</cat:username>" & CrLfStr &
        "<cat:password>%password%</cat:password>" & CrLfStr &
        "<cat:siteId>%SiteID%</cat:siteId>" & CrLfStr &
        "<cat:orderId>%OrderID%</cat:orderId>" & CrLfStr &
        "</cat:Order_Retrieve>" & CrLfStr &
        "</soapenv:Body></soapenv:Envelope>"

    ''' <summary>
    ''' Contact lookup by customer entity. %custid% comes from aaaBase.DBCustID, which
    ''' weltaVioGetContacts sets from each order's entityId just before it calls TheXMLReplaces.
    ''' </summary>
    Private Const ContactByEntityXMLCon As String = "<?xml version=""1.0"" encoding=""utf-8""?><soapenv:Envelope xmlns:soapenv=""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:cat=""http://tempuri.org/CatalystDeveloperService/CatalystCRMWebservice""><soapenv:Header/><soapenv:Body><cat:Contact_RetrieveByEntityID><cat:username>%user%</cat:username><cat:password>%password%</cat:password><cat:siteId>%SiteID%</cat:siteId><cat:entityId>%custid%</cat:entityId></cat:Contact_RetrieveByEntityID></soapenv:Body></soapenv:Envelope>"

    ''' <summary>
    ''' Comma-separated parameter keywords. weltaVioHouseKeeper splits this into
    ''' possibleParmKeyWordsAR and sizes possibleParmValAR to match, so with this single keyword
    ''' both arrays have one slot until weltaVioGetOrders redimensions them to eleven.
    ''' </summary>
    Public Const weltaVioPossibleParmsCon As String = "lastUpdateDate"

    ''' <summary>
    ''' ThePasswordMD5 holds the DecodePSWD result for the password box. TheReordStartStr feeds
    ''' %start% and is updated from each reply's recordStart, so the next page request continues
    ''' where the service said to. Page or start text that is not numeric is reset to "1" by
    ''' TheXMLReplaces and TheURLReplaces.
    ''' </summary>
    Private ThePasswordMD5 As String
    Private TheToken As String
    Private ThePageNoStr As String
    Private TheReordStartStr As String

    Private Const ULRRequestOrdersCon As String = ""
    Private Const URLPageCon As String = "page=%page%"
    ''' <summary>
    ''' Template read by TheURLReplaces, which fills %DevlKey%, %pswd% and %store%, appends the
    ''' function URL, and then fills %page% and %maxno%.
    ''' </summary>
    Private Const URLStartCon As String = "http://%DevlKey%:%pswd%@%store%.myshopify.com"

    Private URLRequestOrders As String
    Private URLStart As String
    Private TheSiteID As String
    Private TheKey As String
    Private TheUser As String
    Private TheAction As String
    ''' <summary>
    ''' Tag names that mark a failed reply. weltaVioAPIGet puts "faultstring" in the bad list.
    ''' doTheSend and weltaVioGet1Order turn the first bad tag they find into pOutReason and
    ''' fail.
    ''' </summary>
    Private TheGoodTagsAR() As String
    Private TheBadTagsAR() As String

    ''' <summary>
    ''' Product lookup by code; weltaVioGenReplaces fills %productcode% from TheProductCode. The
    ''' product body returned is edited and then sent back between the update header and trailer
    ''' below.
    ''' </summary>
    Private Const ProductRetrieveXMLCon As String = "<soapenv:Envelope xmlns:soapenv=""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:cat=""http://tempuri.org/CatalystDeveloperService/CatalystEcommerceWebservice""><soapenv:Header/>" & CrLfStr &
        "<soapenv:Body>" & CrLfStr &
        "<cat:Product_Retrieve>" & CrLfStr &
        "<cat:username>%user%</cat:username>" & CrLfStr &
        "<cat:password>%password%</cat:password>" & CrLfStr &
        "<cat:siteId>%SiteID%</cat:siteId>" & CrLfStr &
        "<cat:productCode>%productcode%</cat:productCode>" & CrLfStr &
        "</cat:Product_Retrieve>" & CrLfStr &
        "</soapenv:Body></soapenv:Envelope>"

    Private Const ItemUpdateQOHXMLCon As String = "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:cat=""http://tempuri.org/CatalystDeveloperService/CatalystCRMWebservice""><soap:Header/><soap:Body>" & CrLfStr &
        "<Product_UpdateInsert xmlns=""http://tempuri.org/CatalystDeveloperService/CatalystEcommerceWebservice""><cat:username>%user%</cat:username><cat:password>%password%</cat:password><cat:siteId>%SiteID%</cat:siteId><cat:productList><cat:Products><cat:productId>%productid%</cat:productId><cat:inStock>%qtyoh%</cat:inStock></cat:Products></cat:productList></cat:Product_UpdateInsert>" & CrLfStr &
        "</soap:Body></soap:Envelope>"

    ''' <summary>
    ''' Header and trailer of the product update. weltaVioDoUpload1Item puts between them the
    ''' product body copied out of the Product_Retrieve reply, with every element renamed to the
    ''' cat: prefix. The header must therefore end just inside the Products element, and the
    ''' trailer must close exactly those elements.
    ''' </summary>
    Private Const ProductUpdateInsertHdrXMLCon As String = "<soapenv:Envelope xmlns:soapenv=""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:cat=""http://tempuri.org/CatalystDeveloperService/CatalystEcommerceWebservice""><soapenv:Header/>" & CrLfStr &
        "<soapenv:Body>" & CrLfStr &
        "<cat:Product_UpdateInsert>" & CrLfStr &
        "<cat:username>%user%</cat:username>" & CrLfStr &
        "<cat:password>%password%</cat:password>" & CrLfStr &
        "<cat:siteId>%SiteID%</cat:siteId>" & CrLfStr &
        "<cat:productList><cat:Products>"

    Private Const ProductUpdateInsertTrlXMLCon As String = "</cat:Products></cat:productList></cat:Product_UpdateInsert></soapenv:Body></soapenv:Envelope>"


    ''' <summary>
    ''' Fills the credential and id placeholders from module state: %password% from
    ''' ThePasswordMD5, %DevlKey% from TheKey, %SiteID% from TheSiteID, %user% from TheUser,
    ''' %custid% from aaaBase.DBCustID and %OrderID% from aaaBase.OrderIDStr. Others such as
    ''' %start%, %FromDate%, %productcode% and %qtyoh% pass through untouched for
    ''' weltaVioGenReplaces. weltaVioHouseKeeper must run first, or the credentials are empty.
    ''' If an error occurs, the result is empty, and weltaVioAPIGet treats an empty result as a
    ''' reason to stop.
    ''' </summary>
    Private Function TheXMLReplaces(ByVal pXML As String,
                                    Optional ByRef pOutReason As String = "") As String
        Dim Ndx As Integer
        Dim retXML As String

        On Error GoTo L1

        ' The page and start numbers are not used in this replacement. The reset only ensures
        ' that later page and %start% substitution never sees text that is not numeric.
        If Not IsNumeric(ThePageNoStr) Then
            ThePageNoStr = "1"
        End If

        If Not IsNumeric(TheReordStartStr) Then
            TheReordStartStr = "1"
        End If

        retXML = Replace(Replace(Replace(Replace(Replace(Replace(pXML,
                   "%password%", ThePasswordMD5),
                   "%DevlKey%", TheKey),
                   "%SiteID%", TheSiteID),
                   "%user%", TheUser),
                   "%custid%", aaaBase.DBCustID),
                   "%OrderID%", aaaBase.OrderIDStr)
        Ndx = Ndx

L0:
        TheXMLReplaces = retXML
        Exit Function

L1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "The XML Replaces Err=" & Ern & " " & Erd
        ' In testing builds, Stop and then Resume retry the failing line under the debugger.
        ' Otherwise the dialog runs and Resume L0 returns whatever has been built so far.
        If MyTesting Then Stop : Resume
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume L0
    End Function

    ''' <summary>
    ''' Reloads the settings of the current store (index ThisStoreNdx on FormStores) into module
    ''' fields on every call, so each entry point works with the store selected at that moment.
    ''' It also resets possibleParmKeyWordsAR and possibleParmValAR to one empty slot each and
    ''' makes the list action current. Because weltaVioGet1Order calls it for every order,
    ''' values that weltaVioGetOrders stored in possibleParmValAR do not survive the per-order
    ''' phase. Always returns True.
    ''' </summary>
    Public Function weltaVioHouseKeeper(Optional ByVal pFrom As String = "") As Boolean
        Dim Ndx As Integer

        Ndx = Ndx

        ' Rebuilt from the constant each time, so any change another routine made to
        ' AddressTypeIdsAR is discarded. AddressTypeIdsNdx becomes 8, the last index.
        AddressTypeIdsAR = Split(AddressIDsCon, ",")
        AddressTypeIdsNdx = UBound(AddressTypeIdsAR)

        ' The user and decoded password are copied into XMLUser and XMLPW because
        ' weltaVioGenReplaces substitutes those first; otherwise they would keep whatever an
        ' earlier call left in them. The site ID comes from the cart path box, or from
        ' GetAuthCode on the authorization code when that box is empty.
        ThePasswordMD5 = DecodePSWD(FormStores.txtPW(ThisStoreNdx).Text)
        TheUser = FormStores.txtCartID(ThisStoreNdx).Text
        XMLUser = TheUser
        XMLPW = ThePasswordMD5

        TheSiteID = FormStores.txtCartPath(ThisStoreNdx).Text
        If TheSiteID = "" Then
            TheSiteID = GetAuthCode(FormStores.txtAuthCode(ThisStoreNdx).Text, -2, -4, "")
        End If

        possibleParmKeyWordsAR = Split(weltaVioPossibleParmsCon, ",")
        ReDim possibleParmValAR(UBound(possibleParmKeyWordsAR))
        TheAction = ActionOrderListRetrieve

        weltaVioHouseKeeper = True
        Exit Function

    End Function

    ''' <summary>
    ''' Entry point for an order download. It loads the store settings, sets the record start to
    ''' 1 and pre-fills the list request's credentials. It registers "faultstring" as the
    ''' failure tag and %FromDate% as the one value to substitute. Then it hands everything to
    ''' weltaVioGetOrders, together with the list SOAP action, the text/xml and close headers,
    ''' and the moreRecords and recordStart tag names used for paging. The result is
    ''' weltaVioGetOrders' result, or False on an empty request or a user stop.
    ''' </summary>
    Public Function weltaVioAPIGet(Optional ByRef pOutReason As String = "") As Boolean
        Const CartStr As String = "1"
        Dim fnd(0) As String
        Dim y As String
        Dim TestStt As Boolean
        Dim vAddict As String

        On Error GoTo L1

        fnDebug("weltaVio API Get Entered ", 5, False, True, True, False, False, 100000, 10000000)

        vAddict = "GET"

        B = weltaVioHouseKeeper()

        ' Every download starts from the first record; weltaVioGetOrders later advances this
        ' from each reply's recordStart.
        TheReordStartStr = "1"

        y = TheXMLReplaces(OrderListRetrieveCon, pOutReason)
        If y = "" Then GoTo L0

        ReDim TheGoodTagsAR(0)
        ReDim TheBadTagsAR(0)

        TheBadTagsAR(0) = "faultstring"

        ReDim fnd(0)
        Dim fNdx As Integer
        fNdx = 0
        fnd(fNdx) = LastUpdatedDateCon : fNdx = fNdx + 1

        DoEvents()
        ' A pending stop request is consumed here (bStop is cleared) and retB is set to 2, so
        ' callers can tell a user stop from an error; TestStt stays False.
        If bStop Then
            bStop = False
            retB = 2
            GoTo L0
        End If

        TestStt = weltaVioGetOrders(y, False, TheGoodTagsAR, TheBadTagsAR, fnd, possibleParmValAR,
                                    , , , CartStr, weltaVioPossibleParmsCon, , ,
                                      "OrderDetails",
                                    , , , , "<", ">",
                                    "<response>", "</response>", "<OrderDetails>", "</response>",
                                    "</start>", "yyyy-MM-ddTHH:mm:ss",
                                    , TheAction, "text/xml", "close", True, "moreRecords", "recordStart", pOutReason)

L0:
        fnDebug("weltaVio API Get Exit " & TestStt & " " & pOutReason & " Start=" & TheReordStartStr & " pages=" & ThePageNoStr, 5, False, True, True, False, False, 100000, 10000000)
        weltaVioAPIGet = TestStt
        Exit Function

L1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "weltaVio API Get Err=" & Ern & " " & Erd
        If MyTesting Then Stop
        ' This one error number gets a hint about the base URL put in front of the message.
        If Ern = -2146697212 Then
            Msg = "It appears that the base URL is incorrect " & vbCrLf & Msg
        End If
        pOutReason = Msg

        DoErrorsNoReturnCancelStop(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

        ' Clearing FileToImport means no converter output is handed on after an unexpected
        ' error.
        FileToImport = ""
        Resume L0
    End Function

    Private Function TheURLReplaces(ByVal pURL As String,
                                    Optional ByVal pStartURL As String = "http://%DevlKey%:%pswd%@%store%.myshopify.com",
                                    Optional ByVal pFunURL As String = "",
                                    Optional ByRef pOutReason As String = "") As String
        Dim mRetURL As String
        Dim Ndx As Integer
        Dim sTore As String

        On Error GoTo L1

        URLRequestOrders = pFunURL
        URLStart = pStartURL

        Ndx = Ndx

        mRetURL = Replace(Replace(URLStart, "%pswd%", ThePasswordMD5), "%DevlKey%", TheKey) & URLRequestOrders
        With FormStores
            sTore = .txtBaseURL(ThisStoreNdx).Text
            sAR = Split(sTore, ".")
            sarCnt = UBound(sAR)
            If sarCnt > 1 Then
                If UCase(sAR(0)) = "WWW" Then
                    sTore = sAR(1)
                Else
                    sTore = sAR(0)
                End If
            End If

            If Not IsNumeric(ThePageNoStr) Then
                ThePageNoStr = "1"
            End If

            If Not IsNumeric(TheReordStartStr) Then
                TheReordStartStr = "1"
            End If

            Ndx = Ndx

            mRetURL = Replace(Replace(Replace(mRetURL,
                                              "%store%", sTore),
                                              "%maxno%", My.Forms.frmWebDownLoad.txtLimitRecords(ThisStoreNdx).Text),
                                              "%page%", ThePageNoStr)
        End With

L0:
        TheURLReplaces = mRetURL
        Exit Function

L1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "The URL Replaces Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume L0
    End Function

    ''' <summary>
    ''' Called by weltaVioGetOrders; it does no work and always returns True.
    ''' </summary>
    Private Function weltaVioGenHouseKeeper() As Boolean
        weltaVioGenHouseKeeper = True
    End Function

    ''' <summary>
    ''' Final placeholder pass, run on every request that doTheSend posts and on the product
    ''' requests. The first round fills %token%, %user%, %password% and %OrderID% from XMLToken,
    ''' XMLUser, XMLPW and OrderIDStr. The second round fills what is left from ThePasswordMD5,
    ''' TheKey, TheSiteID and the aaaBase values, plus %start%, %productcode% and %qtyoh%.
    ''' Because the first round already consumed %user%, %password% and %OrderID%, the
    ''' first-round values are the ones that end up in the request.
    ''' </summary>
    Private Function weltaVioGenReplaces(ByVal pS As String,
                                    ByVal pFndAR() As String,
                                    ByVal pRepAR() As String,
                                    Optional ByVal pType As String = "X") As String

        On Error GoTo L0

        Dim rtn As String
        rtn = Replace(Replace(Replace(Replace(pS,
                   "%token%", XMLToken),
                   "%user%", XMLUser),
                   "%password%", XMLPW),
                   "%OrderID%", OrderIDStr)

        rtn = Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(rtn,
                   "%password%", ThePasswordMD5),
                   "%DevlKey%", TheKey),
                   "%SiteID%", TheSiteID),
                   "%user%", TheUser),
                   "%custid%", aaaBase.DBCustID),
                   "%start%", TheReordStartStr),
                   "%OrderID%", aaaBase.OrderIDStr),
                   "%productcode%", TheProductCode),
                   "%qtyoh%", TheQtyOHStr)

        ' UBound on a Nothing array raises an error. Probing under Resume Next turns that into
        ' a skip, so callers that have no find or value lists get only the fixed placeholder
        ' replacement; weltaVioDoUpload1Item is one, since it passes Nothing.
        ' CommFldsReplaceFun runs only when both arrays exist.
        On Error Resume Next
        Dim fNdx As Integer
        fNdx = UBound(pFndAR)

        Ern = Err.Number
        On Error GoTo L0
        If Ern = 0 Then
            fNdx = UBound(pRepAR)
            Ern = Err.Number
            On Error GoTo L0
            If Ern = 0 Then
                rtn = CommFldsReplaceFun(rtn, pFndAR, pRepAR, 0, -3, True, True, True)
            End If
        End If

        Return rtn

L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "weltaVio Gen Replaces Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        DoErrorsNoReturnStdCancel(Msg, "CRITICAL", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function

    ''' <summary>
    ''' Runs one complete download for the current store. It checks that the store's XSLT file
    ''' and the converter exist, then picks the request and the values to inject from the
    ''' download option chosen on frmWebDownLoad. It posts list pages through doTheSend, adds
    ''' each customer's contact XML with weltaVioGetContacts, saves every page and keeps only
    ''' its OrderDetails. With pDoGet1Order it then fetches each collected order id again
    ''' through weltaVioGet1Order. The combined XML is written to the _All.XML file, and the
    ''' converter is started and waited on. True is returned only when the converter's status
    ''' log reports code 0.
    ''' </summary>
    Public Function weltaVioGetOrders(ByVal pXML As String,
                                    ByVal pDoGet1Order As Boolean,
                                    ByVal pGoodTagsAR() As String,
                                    ByVal pBadTagsAR() As String,
                                    ByRef pFndAR() As String,
                                    ByRef pRepAR() As String,
                                    Optional ByVal pOrderIDKW As String = "",
                                    Optional ByVal pLastIDKW As String = "",
                                    Optional ByVal pNewOrderKW As String = "",
                                    Optional ByVal pNewOrderValue As String = "",
                                    Optional ByVal pDateFromKW As String = "",
                                    Optional ByVal pDateToKW As String = "",
                                    Optional ByVal pOrderStatusKW As String = "",
                                    Optional ByVal pStartIdTagKW As String = "",
                                    Optional ByVal pEndIdTagKW As String = "",
                                    Optional ByVal pNoOfTagKW As String = "",
                                    Optional ByVal pSep1st As String = "",
                                    Optional ByVal pSep2nd As String = "",
                                    Optional ByVal pTagFndStart As String = "<",
                                    Optional ByVal pTagFndEnd As String = ">",
                                    Optional ByVal pHdr As String = "<response>",
                                    Optional ByVal pEnding As String = "</response>",
                                    Optional ByVal pRemoveHdrTo As String = "</version>",
                                    Optional ByVal pRemoveEndFrom As String = "</response>",
                                    Optional ByVal pAddAfterTag As String = "</start>",
                                    Optional ByVal pDateFmt As String = "MM/dd/yyyy",
                                    Optional ByVal pCo As String = "",
                                    Optional ByVal pHdrSoapAction As String = "",
                                    Optional ByVal pHdrContentType As String = "",
                                    Optional ByVal pHdrConnection As String = "",
                                    Optional ByVal pIsSoap As Boolean = False,
                                    Optional ByVal pMoreTag As String = "",
                                    Optional ByVal pRecordStartTag As String = "",
                                    Optional ByRef pOutReason As String = "") As Boolean
        Dim fNdx As Integer
        Dim toTag As String
        Dim s As String, lastOrderDate As String
        Dim tolastOrderTime As String
        Dim FFN As String
        Dim pg As Integer
        Dim k As Integer
        Dim RecCnt As Integer
        Dim GotCnt As Integer
        Dim lMT As Boolean
        Dim amp As String
        Dim j As Integer
        Dim fl As Integer
        Dim ndx As Integer, ndx1 As Integer
        Dim rawJSON As String
        Dim xmlTmp As String
        Dim xmlTmp5 As String
        Dim thYrSt As String
        Dim rawDate As String, tmpHdrDateFmt As String
        Dim lDate As Date
        Dim Big As String
        Dim AllFFN As String
        Dim xmlHdrTmp As String
        Dim thefl As Integer
        Dim WebMsg As frmWebDownLoad
        Dim vAddict As String
        Dim DataGood As Boolean
        Dim sep1st As String
        Dim fnd() As String
        Dim xmlArr() As String
        Dim hdng As String
        Dim i As Integer
        Dim ee3 As String
        Dim toDate As String
        Dim fromDate As String
        Dim ParmNm As String
        Dim kwCnt As Integer
        Dim weltaVio As String
        Dim theFile As Scripting.File
        Dim FileNamesNo As Scripting.TextStream
        Dim xx As Integer
        Dim LastSize As Integer
        Dim Notfirst As Boolean
        Dim DownloaderStatus As String

        On Error GoTo L8

        ' The XSLT is looked up by the cart name chosen for this store: cart "X" needs XMLPath
        ' & "X.XSLT". Both file checks happen before any request is sent, so a missing file
        ' costs no download.
        TheFFN = XMLPath & FormStores.cboCart(ThisStoreNdx).Text & ".XSLT"
        If Not My.Computer.FileSystem.FileExists(TheFFN) Then
            pOutReason = "XSLT file not found " & TheFFN
            My.Forms.frmWebDownLoad.lblMsg.Text = pOutReason
            My.Forms.frmWebDownLoad.lblMsg.Refresh()
            fnDebug(pOutReason, 5, False, True, True, False, False, 100000, 10000000)
            GoTo L7
        Else
            TheFFN = LorveTorProdExePath & weltaVioGenXML2tdtModule
            If Not My.Computer.FileSystem.FileExists(TheFFN) Then
                pOutReason = "XSLT Module not found " & TheFFN
                My.Forms.frmWebDownLoad.lblMsg.Text = pOutReason
                My.Forms.frmWebDownLoad.lblMsg.Refresh()
                fnDebug(pOutReason, 5, False, True, True, False, False, 100000, 10000000)
                GoTo L7
            End If
        End If

        fnDebug("weltaVio Generic Get ORders Get Entered " & ThisStoreNdx, 5, False, True, True, False, False, 100000, 10000000)

        WebMsg = My.Forms.frmWebDownLoad

        vAddict = "POST"

        ' The status log is deleted up front because the wait loop after Shell treats the
        ' appearance of this file as the converter having finished. A log left over from an
        ' earlier run would end that wait at once.
        FFN = ProdPath & CartProfile & My.Forms.frmMain.cboStoreCurrent.Text & "Status.Log"
        TheFFN = FFN
        If My.Computer.FileSystem.FileExists(TheFFN) Then Kill(TheFFN)

        B = weltaVioGenHouseKeeper()

        ' theURL is module state that doTheSend and weltaVioGet1Order post to. It is set here
        ' from the main form's base URL with %co% replaced by pCo; weltaVioGet1Order falls
        ' back to the store form's base URL only when it is empty.
        theURL = Replace(My.Forms.frmMain.txtBaseURL(ThisStoreNdx).Text, "%co%", pCo)

        ' Eleven slots whose indexes have fixed roles: 0 is the from date, 1 the to date, 6 an
        ' order id, and 9 and 10 the range bounds. doTheSend compares slots 0 and 1 with each
        ' reply's createDate when they are set, and the values start out empty, so unset slots
        ' are skipped there.
        ReDim possibleParmKeyWordsAR(10)
        ReDim possibleParmValAR(10)

        possibleParmKeyWordsAR(0) = pDateFromKW
        possibleParmKeyWordsAR(1) = pDateToKW

        possibleParmKeyWordsAR(9) = pLastIDKW
        possibleParmKeyWordsAR(10) = pDateToKW

        XMLToken = GetAuthCode(FormStores.txtAuthCode(ThisStoreNdx).Text, -2, -4, "")
        If XMLToken = "" Then j = j

        ' Date format for the injected date: the pgmFOrderDate option when it has a value,
        ' otherwise pDateFmt from the caller. The first assignment is always overwritten.
        tmpHdrDateFmt = "yyyy-MM-ddTMM:mm:ss"
        tmpHdrDateFmt = GetOptIfThere(pgmFOrderDate)
        If tmpHdrDateFmt = "" Then tmpHdrDateFmt = pDateFmt
        ' Captured before any request is sent. On success it becomes the new last-download
        ' date and time, so the next run by last order date starts from when this run began,
        ' and orders created while it ran fall into the next window.
        lDate = Now

        XMLPW = DecodePSWD(FormStores.txtPW(ThisStoreNdx).Text)

        Dim fmtMin As Object = Nothing
        Dim fmtDay As Object = Nothing
        Dim fmtMth As Object = Nothing
        Dim fmtYer As Object = Nothing

        ' Big is the timestamped base name for this run's files: each page goes to Big_N.XML
        ' and the combined file to Big_All.XML. The FileToImport set here is replaced further
        ' down by the DataPath name the converter is told to write.
        thYrSt = GetDateTimeString(fmtYer, fmtMth, fmtDay, fmtMin)
        Big = ProdPath & "LorveTorDownload" & My.Forms.frmMain.cboStoreCurrent.Text & "_" & thYrSt
        AllFFN = Big & "_All.XML"
        FileToImport = Big & ".tdt"
        WhereAT = "weltaVio GO, file=" & FileToImport

        sep1st = pSep1st
        With WebMsg

            ' Exactly one option is acted on. Each branch may set s (the text injected into
            ' the request), store values in possibleParmValAR, switch pXML to the single-order
            ' template, and set DataGood, which later turns "no page saved" into an error. An
            ' unsupported option aborts the download.
            If .optNoParms(ThisStoreNdx).Checked Then
                j = j
                DataGood = True
            ElseIf .optLastID(ThisStoreNdx).Checked Then
                ' Last-ID option: the id goes into s and into slot 6; the request template
                ' stays unchanged.
                s = sep1st & pLastIDKW & .txtLastOrderID(ThisStoreNdx).Text
                possibleParmValAR(6) = .txtLastOrderID(ThisStoreNdx).Text
                DataGood = True
            ' Last-order option: the single-order template is used, slot 9 gets the starting
            ' value and slot 10 the fixed upper value "999999". pDoGet1Order is not set, so
            ' orders go through the paging loop only.
            ElseIf .optLastOrder(ThisStoreNdx).Checked Then
                lastOrderDate = Trim(.txtLastOrder(ThisStoreNdx).Text)
                s = sep1st & pLastIDKW & lastOrderDate : sep1st = pSep2nd
                possibleParmValAR(9) = lastOrderDate
                possibleParmValAR(10) = "999999"
                DataGood = True
                pXML = OrderRetrieveCon
            ' Order range option: a missing bound copies the other, so one filled box fetches
            ' a single order. With numeric bounds every number from one bound to the other,
            ' inclusive, is put in fnd: 100 to 103 gives 100, 101, 102, 103 and RecCnt 4.
            ' Control then jumps to L0, skipping the list pages and fetching each order
            ' through weltaVioGet1Order. Bounds that are not numeric fall through to the
            ' paging loop with DataGood still False.
            ElseIf .optOrderRange(ThisStoreNdx).Checked Then
                lastOrderDate = Trim(.txtFromOrder(ThisStoreNdx).Text)
                tolastOrderTime = Trim(.txtToOrder(ThisStoreNdx).Text)
                If tolastOrderTime = "" Then tolastOrderTime = lastOrderDate
                If lastOrderDate = "" Then lastOrderDate = tolastOrderTime

                possibleParmValAR(9) = lastOrderDate
                possibleParmValAR(10) = tolastOrderTime
                s = sep1st & pLastIDKW & lastOrderDate : sep1st = pSep2nd
                possibleParmValAR(6) = tolastOrderTime
                pXML = OrderRetrieveCon
                pDoGet1Order = True
                If IsNumeric(lastOrderDate) And IsNumeric(tolastOrderTime) Then
                    L1 = Val(lastOrderDate)
                    L2 = Val(tolastOrderTime)
                    L3 = L2 - L1
                    ReDim fnd(L3)
                    RecCnt = 0
                    For L = L1 To L2
                        fnd(RecCnt) = L
                        RecCnt = RecCnt + 1
                    Next
                    weltaVioGenPageNo = 1

                    GoTo L0
                Else
                    j = j
                End If
            ' ID range option: the same expansion as the order range, taken from the ID boxes,
            ' but s stays empty.
            ElseIf .optIDRange(ThisStoreNdx).Checked Then
                lastOrderDate = Trim(.txtFromOrderID(ThisStoreNdx).Text)
                tolastOrderTime = Trim(.txtToOrderID(ThisStoreNdx).Text)
                If tolastOrderTime = "" Then tolastOrderTime = lastOrderDate
                If lastOrderDate = "" Then lastOrderDate = tolastOrderTime

                possibleParmValAR(9) = lastOrderDate
                possibleParmValAR(10) = tolastOrderTime
                pXML = OrderRetrieveCon
                pDoGet1Order = True
                If IsNumeric(lastOrderDate) And IsNumeric(tolastOrderTime) Then
                    L1 = Val(lastOrderDate)
                    L2 = Val(tolastOrderTime)
                    L3 = L2 - L1
                    ReDim fnd(L3)
                    RecCnt = 0
                    For L = L1 To L2
                        fnd(RecCnt) = L
                        RecCnt = RecCnt + 1
                    Next
                    weltaVioGenPageNo = 1

                    GoTo L0
                End If
            ElseIf .optLastOrderDate(ThisStoreNdx).Checked Then

                ' Only the time part of the time picker's text is used, meaning whatever
                ' follows the first space, such as "14:05:00". Text that still contains "/" (a
                ' date without a time) or is shorter than four characters becomes midnight.
                rawDate = .dtpFromLastTime(ThisStoreNdx).Text
                j = InStr(rawDate, " ")
                If j > 0 Then rawDate = Trim(Mid(rawDate, j + 1))
                If InStr(rawDate, "/") > 0 Then rawDate = "00:00:00"

                WhereAT = "weltaVio GO, Last Order Date=" & .dtpFromLast(ThisStoreNdx).Checked & " " & rawDate
                If Len(rawDate) < 4 Then rawDate = "00:00:00"

                ' The chosen date and time are flagged as GMT when either the download form or
                ' the advanced store settings say so. GetStoreTime gets that flag with the
                ' combined text, and the result is formatted with tmpHdrDateFmt into slot 0,
                ' the value %FromDate% is replaced with.
                lMT = .chkLastDateIsGMT(ThisStoreNdx).Checked Or My.Forms.frmStoresAdvanced.chkStoreTimeIsGMT(ThisStoreNdx).Checked
                DT1 = .dtpFromLast(ThisStoreNdx).Text & " " & rawDate
                WhereAT = "weltaVio GO, Last Order Date Get Store Time "
                DT1 = GetStoreTime(DT1, lMT)
                WhereAT = "weltaVio GO, Last Order Date Back from Get Store Time "

                lastOrderDate = Format(DT1, tmpHdrDateFmt)

                s = sep1st & "created_at_min=" & lastOrderDate
                possibleParmValAR(0) = lastOrderDate
                sep1st = pSep2nd

                DataGood = True
                ReDim fnd(0)
                WhereAT = "weltaVio GO, Last Order Date end "
            ElseIf .optDateRange(ThisStoreNdx).Checked Then

                ' Date range option: both ends are taken at midnight. The from date uses
                ' tmpHdrDateFmt, while the to date is always formatted MM/dd/yyyy. Both are
                ' wrapped in s as XML elements named by pDateFromKW and pDateToKW, and stored
                ' in slots 0 and 1.
                DT1 = .dtpFrom(ThisStoreNdx).Text & " 00:00:00"
                DT1 = GetStoreTime(DT1, lMT)
                lastOrderDate = Format(DT1, tmpHdrDateFmt)

                DT2 = .dtpTo(ThisStoreNdx).Text & " 00:00:00"
                DT2 = GetStoreTime(DT2, lMT)
                tolastOrderTime = Format(DT2, "MM/dd/yyyy")

                s = "<" & pDateFromKW & ">" & lastOrderDate & "</" & pDateFromKW & ">"
                sep1st = pSep2nd
                possibleParmKeyWordsAR(0) = "fromDate"
                possibleParmValAR(0) = lastOrderDate

                s = s & "<" & pDateToKW & ">" & tolastOrderTime & "</" & pDateToKW & ">"
                sep1st = pSep2nd
                possibleParmKeyWordsAR(0) = "toDate"
                possibleParmValAR(1) = tolastOrderTime

                DataGood = True
                ReDim fnd(0)
            Else
                pOutReason = "Function not supported "
                .lblMsg.Text = pOutReason
                MsgBox(pOutReason)
                GoTo L7
            End If
        End With

        hdng = ""
        Dim theDateStr As String = ""
        If My.Forms.frmSettings.chkPutDateTimeInFileName.Checked Then
            Dim myDtMin As Object = Nothing
            Dim myDtDay As Object = Nothing
            Dim myDtMth As Object = Nothing
            Dim myDtYer As Object = Nothing

            theDateStr = "_" & GetDateTimeString(myDtYer,
                                             myDtMth,
                                             myDtDay,
                                             myDtMin)
        End If


        ' FileToImport is the .tdt file the converter is told to write (/OUTFFN). When the
        ' date-in-name setting is checked a timestamp is added; otherwise the name is the same
        ' on every run for a store.
        FileToImport = DataPath &
                       "LorveTorDownload" & FormStores.cboStoreCurrent.Text &
                       theDateStr & ".tdt"

        TheFFN = FileToImport

        WhereAT = "weltaVio GO, file2=" & FileToImport
        If My.Computer.FileSystem.FileExists(TheFFN) Then Kill(TheFFN)

        ' hdng is FileToImport split at "\" into the shared sAR and sarCnt. The last element
        ' gets a "~" prefix and the parts are joined with "\". Any file at that path is deleted
        ' here; the wait loop later watches the path and its size to see whether the file is
        ' still growing.
        sAR = Split(FileToImport, "\") : sarCnt = UBound(sAR)
        If sarCnt > 0 Then '' Remove file name from folder name just in case path has file name in it
            sAR(sarCnt) = "~" & sAR(sarCnt)
            hdng = Join(sAR, "\")
            If My.Computer.FileSystem.FileExists(hdng) Then Kill(hdng)
        End If

        ' Names.dat lists the saved page files, one per line. Channel fl stays open through
        ' the paging loop and is closed after it, or at L7.
        fl = FreeFile()

        TheFFN = DataPath & "LorveTorDownload" & My.Forms.frmMain.cboStoreCurrent.Text & "Names.dat"

        If My.Computer.FileSystem.FileExists(TheFFN) Then Kill(TheFFN)
        FileNamesNm = TheFFN
        FileOpen(fl, TheFFN, OpenMode.Output)

        weltaVioGenPageNoStr = "None"

        WebMsg.lblMsg.Text = CartProfile & " Download Starting "
        WebMsg.lblMsg.Refresh()

        ReDim xmlArr(30)

        DoEvents()
        If bStop Then
            bStopIgnore = False
            retB = 2
            pOutReason = "User Cancelled (SAG000315)"
            GoTo L7
        End If

        ' Loop bound: 9999 pages normally, 999 when an option put text in s. fnd was just
        ' emptied, so fnd(0) = "" always holds here and only s decides. The 999 bound is also
        ' the condition for injecting s into each request below.
        RecCnt = 0
        k = 1
        ndx = 1
        ReDim fnd(0)
        i = 9999
        WhereAT = "weltaVio GO,  Do pages "
        If fnd(0) = "" And s <> "" Then
            i = 999
        End If

        ee3 = ""
        xmlHdrTmp = ""

        ' One pass per list page. Each pass sends the page, reads the counts, adds the
        ' contacts, saves the page, collects the order ids, and then decides from moreRecords
        ' whether another page follows.
        For weltaVioGenPageNo = 1 To i
            ThePageNoStr = weltaVioGenPageNo
            DoEvents()
            If bStop Then
                bStopIgnore = False
                retB = 2
                WebMsg.lblMsg.Text = "Cancelled (XGGO000245)"
                GoTo L7
            End If

            ' XMLRequest is module state: doTheSend reads it, runs weltaVioGenReplaces on it
            ' (which fills %start% from TheReordStartStr) and posts it. That is why it is
            ' reset from the template on every page.
            XMLRequest = pXML

            If fnd(0) = "" And s <> "" And i = 999 Then
                ' s goes in right after pAddAfterTag; a template without that tag is sent
                ' unchanged.
                XMLRequest = Replace(XMLRequest, pAddAfterTag, pAddAfterTag & s)
            End If

            weltaVioGenPageNoStr = ThePageNoStr
            weltaVioGenStartNoStr = RecCnt

            If MyTesting Then
                XMLDeb(XMLRequest, False, "", "z:\temp\eMReqOrd_" & ThePageNoStr & "_" & TheReordStartStr & ".xml", "")
            End If

            Dim theHdr As String
            theHdr = Replace(pHdrSoapAction, "%co%", pCo)

            ' A failed send, a bad tag in the reply or a user stop (retB 2) ends the whole
            ' download at L7, and pages already saved are not converted.
            If Not doTheSend("Orders", thefl, theHdr, XMLResponse,
                             pFndAR, pRepAR, pBadTagsAR, pDoGet1Order, pOutReason) Then
                j = j
                If retB = 2 Then GoTo L7
                GoTo L7
            End If

            If MyTesting Then
                My.Computer.FileSystem.WriteAllText("z:\temp\eMRespOrd_" & ThePageNoStr & "_" & TheReordStartStr & ".txt", Replace(XMLResponse, ">", ">" & vbCrLf), False)
            End If
            j = j
            thefl = FreeFile()
            ndx = -3
            ndx1 = -3
            fNdx = -3

            Dim NoOf As String
            ' Optional count tags. pNoOfTagKW gives an order count directly. Otherwise, when
            ' both range bounds are set and the start and end id tags are numeric, the count
            ' is end minus start, for example 120 - 101 = 19. These values are only logged,
            ' and used to reject a negative explicit count.
            If pNoOfTagKW <> "" Then NoOf = GetTagData(XMLResponse, pTagFndStart & pNoOfTagKW & pTagFndEnd, 1, "<", ">", 0, 0, 0)
            Dim sTID As String
            If pStartIdTagKW <> "" Then sTID = GetTagData(XMLResponse, pTagFndStart & pStartIdTagKW & pTagFndEnd, 1, "<", ">", 0, 0, 0)
            Dim eTID As String
            If pEndIdTagKW <> "" Then eTID = GetTagData(XMLResponse, pTagFndStart & pEndIdTagKW & pTagFndEnd, 1, "<", ">", 0, 0, 0)

            fnDebug("weltaVio Generic Start end counts=" & NoOf & "/" & sTID & "/" & eTID, 5, False, True, True, False, False, 100000, 10000000)

            If NoOf <> "" Then
                ndx = Val(NoOf)
            Else
                If lastOrderDate <> "" And tolastOrderTime <> "" Then
                    If IsNumeric(sTID) And IsNumeric(eTID) Then
                        ndx1 = Val(sTID)
                        fNdx = Val(eTID)
                        ndx = fNdx - ndx1
                    End If
                Else
                    If NoOf = "" And sTID = "" And eTID = "" Then
                        fnDebug("weltaVio Generic Get Orders - no counts of orders ", 5, False, True, True, False, False, 100000, 10000000)
                    End If
                End If
            End If

            If ndx < 0 And NoOf <> "" Then
                pOutReason = "Invalid no of orders " & ndx
                GoTo L7
            End If

            ' fnd is resized to the numeric end id, keeping existing entries up to that index;
            ' Val of an empty eTID is 0.
            ReDim Preserve fnd(Val(eTID))
            ' weltaVioGetContacts returns the page with each order's contact XML inserted
            ' before its closing OrderDetails tag. That version replaces XMLResponse, so
            ' everything saved or collected below includes the contacts.
            If Not weltaVioGetContacts(thefl, XMLResponse, pCo,
                                      pFndAR, pRepAR, pBadTagsAR, xmlTmp5,
                                      pOutReason) Then
                If retB = 2 Then GoTo L7
                GoTo L7
            End If

            XMLResponse = xmlTmp5

            ' Page files are named Big_<page>.XML, so page 2 gives ..._2.XML. xmlArr grows to
            ' 20 slots past the page number when needed and keeps the page's file name at
            ' index page - 1; the same name is appended to Names.dat.
            TheFFN = Big & "_" & weltaVioGenPageNoStr & ".XML"

            If weltaVioGenPageNo > UBound(xmlArr) Then ReDim Preserve xmlArr(weltaVioGenPageNo + 20)
            xmlArr(weltaVioGenPageNo - 1) = TheFFN
            PrintLine(fl, TheFFN)

            If MyTesting Then
                j = InStr(XMLResponse, "Hi.")
                If j > 0 Then
                    j = j
                End If
            End If

            WhereAT = "weltaVio GO,  Do pages 2222"

            If MyTesting Then
                j = InStr(XMLResponse, " & ")
                If j > 0 Then
                    j = j
                End If

                k = InStr(XMLResponse, AmpAmpXMLStr)
                If k > 0 Then
                    j = j
                End If

                j = InStr(XMLResponse, AmpXMLStr)
                If j > 0 Then
                    j = j
                End If
            End If

            ' SpecCharConvert is applied before the page is written, so the saved page and
            ' everything taken from it below carry the converted text. XMLResponse keeps the
            ' unconverted reply, which the order id scan uses.
            rawJSON = SpecCharConvert(XMLResponse, "", True, "", False)


            If MyTesting Then
                j = InStr(rawJSON, " & ")
                If j > 0 Then
                    j = j
                End If

                k = InStr(rawJSON, AmpAmpXMLStr)
                If k > 0 Then
                    j = j
                End If

                j = InStr(rawJSON, AmpXMLStr)
                If j > 0 Then
                    j = j
                End If
            End If


            My.Computer.FileSystem.WriteAllText(TheFFN, rawJSON, False)


            xmlTmp5 = ""
            ' Only the OrderDetails elements are kept and appended to ee3. The XML declaration
            ' found before the first one goes to xmlHdrTmp, so it is the last page's
            ' declaration that ends up at the top of the combined file.
            rawJSON = RemoveAllButOrderDetails(rawJSON, "OrderDetails", xmlHdrTmp, , pOutReason)
            ee3 = ee3 & rawJSON
            L = Len(ee3)
            L2 = Len(rawJSON)

            ' With an order id keyword (weltaVioAPIGet supplies none), a reply that lacks the
            ' keyword ends paging. Otherwise the text from one character after the keyword up
            ' to the next "<" is kept in ParmNm.
            If pOrderIDKW <> "" Then
                j = InStr(XMLResponse, pOrderIDKW)
                toDate = ""
                If j = 0 Then Exit For
                j = j + Len(pOrderIDKW)
                k = InStr(j, XMLResponse, "<")
                If k = 0 Then
                    j = j
                Else
                    j = j + 1
                    toDate = Mid(XMLResponse, j, k - j)
                    ParmNm = toDate
                    If MyTesting Then
                        kwCnt = HowMany(XMLResponse, "<" & pOrderIDKW & ">", Nothing, True)
                    End If
                End If
                If toDate = "" Then Exit For
            End If

            k = 1

            ' Collects every order id tag in the reply into fnd, starting at index pg and
            ' growing the array by ten as needed. RecCnt counts them and later bounds the
            ' per-order loop. The scan stops at the first empty result or when k leaves the
            ' reply.
            If pOrderIDKW <> "" Then
                Do
                    If k <= 0 Or k >= Len(XMLResponse) Then Exit Do

                    rawDate = GetTagData(XMLResponse, pTagFndStart & pOrderIDKW & pTagFndEnd, k, "<", ">", 0, k, L3)

                    If rawDate <> "" Then
                        If pg > UBound(fnd) Then ReDim Preserve fnd(pg + 10)
                        fnd(pg) = rawDate
                        pg = pg + 1
                        RecCnt = RecCnt + 1
                    Else
                        j = j
                        Exit Do
                    End If
                Loop
            End If

            WebMsg.lblMsg.Text = "Downloading Page # " & weltaVioGenPageNo & " orders=" &
                                 Format(RecCnt, "#,###,##0") & " for store " &
                                 FormStores.cboStoreCurrent.Text
            WebMsg.lblMsg.Refresh()
            If MyTesting Then
                If RecCnt > 201 Then Stop
            End If

            ' Paging decision: the more-records flag continues the loop only when its first
            ' letter is T, Y or 1, in either case, so "true" continues and "false" stops; a
            ' missing flag stops too. A numeric recordStart is stored in TheReordStartStr and
            ' becomes %start% for the next page.
            If pMoreTag <> "" Then
                rawDate = GetTagData(XMLResponse, pTagFndStart & pMoreTag & pTagFndEnd, 1, "<", ">", 0, 0, 0)
                toDate = ""
                If pRecordStartTag <> "" Then

                    toDate = GetTagData(XMLResponse, pTagFndStart & pRecordStartTag & pTagFndEnd, 1, "<", ">", 0, 0, 0)

                    If IsNumeric(toDate) Then
                        TheReordStartStr = toDate
                    End If
                End If

                fnDebug("weltaVio, More=" & rawDate & " StartRec=" & toDate & " lbl=" & WebMsg.lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000)

                If rawDate <> "" Then
                    toDate = UCase(Left(rawDate, 1))
                    B = toDate = "T" Or toDate = "Y" Or toDate = "1"
                    If Not B Then Exit For
                Else
                    fnDebug("weltaVio Generic Get Orders More tag passed but More data not found " & pMoreTag, 5, False, True, True, False, False, 100000, 10000000)
                    Exit For
                End If
            End If

            ' Outside testing, any page that reaches this point ends the loop with a message,
            ' so at most one page is downloaded per run and the user is asked to run again for
            ' the rest. In testing the loop goes on to the next page.
            B = True
            If B Then
                If Not MyTesting Then
                    MsgBox("There are more orders.  After this import please download/import the rest")
                    Exit For
                End If
            End If

        Next weltaVioGenPageNo

        WhereAT = "weltaVio GO,  After pages "

        If fl > 0 Then FileClose(fl) : fl = -4
        TheFFN = AllFFN

L0:

        ' Page count after the loop: an Exit For on page 1 leaves the counter at 1, so xmlArr
        ' is trimmed to index 0. The range options arrive here with the counter set to 1 and
        ' xmlArr never filled.
        j = weltaVioGenPageNo - 1
        ReDim Preserve xmlArr(j)

        ' When an option marked the run as valid but no page file name was recorded, there is
        ' nothing to convert and the run fails. The range options leave DataGood False and so
        ' skip this check.
        If DataGood And Not (weltaVioGenPageNo > 0 And xmlArr(0) <> "") Then
            pOutReason = "weltaVioGen no pages downloaded "
            WebMsg.lblMsg.Text = pOutReason
            WebMsg.lblMsg.Refresh()
            fnDebug(pOutReason, 5, False, True, True, False, False, 100000, 10000000)
            GoTo L7
        End If

        toTag = pRemoveHdrTo
        amp = pRemoveEndFrom
        GotCnt = 0
        xmlTmp = ""

        ' Per-order phase: each collected id is fetched on its own. weltaVioGet1Order cuts
        ' each reply down to what lies between the opening Order_RetrieveResponse tag (up to
        ' its closing ">") and </Order_RetrieveResponse>. Bodies that are not empty are
        ' appended to ee3, which replaces the list pages' content, and any failed fetch ends
        ' the run at L7.
        If pDoGet1Order Then
            ee3 = ""
            TheAction = Replace(ActionOrderRetrieve, "%co%", pCo)
            toTag = "<Order_RetrieveResponse"
            toTag = "<Order_RetrieveResponse"
            amp = "</Order_RetrieveResponse>"
            For k = 0 To RecCnt - 1
                OrderIDStr = fnd(k)
                If OrderIDStr <> "" Then
                    fromDate = ""
                    ' Each call reruns weltaVioHouseKeeper and rebuilds FileToImport, with a
                    ' fresh timestamp when that setting is on. The converter is therefore
                    ' pointed at the name built by the last call.
                    If Not weltaVioGet1Order(pXML, OrderIDStr, pGoodTagsAR, pBadTagsAR, "",
                                            fromDate, "", "", "", "", "", "", "", "", "", "", "", "",
                                            "<", ">", toTag, amp, pFndAR, pRepAR, TheAction, "<Order_RetrieveResult>",
                                            pOutReason) Then
                        j = j
                        GoTo L7
                    Else
                        If fromDate <> "" Then
                            GotCnt = GotCnt + 1
                            ee3 = ee3 & fromDate
                        End If
                    End If
                End If
            Next k

            ' The fetched orders are wrapped again as an OrderList_RetrieveResponse/Result,
            ' and every Order_RetrieveResult element is renamed OrderDetails, giving the same
            ' shape as the list pages: <Order_RetrieveResult>..</Order_RetrieveResult> becomes
            ' <OrderDetails>..</OrderDetails>.
            toTag = "<OrderList_RetrieveResponse><OrderList_RetrieveResult>"
            amp = "</OrderList_RetrieveResult></OrderList_RetrieveResponse>"
            If ee3 <> "" Then
                fromDate = toTag & Replace(ee3, "Order_RetrieveResult", "OrderDetails") & amp
            End If
        Else
            fromDate = ee3
            xmlTmp = ""
        End If

        WhereAT = "weltaVio GO,  By New "
        If fromDate = "" Then
            pOutReason = "no data "
            GoTo L7
        End If

        thefl = FreeFile()
        TheFFN = AllFFN

        ' Line breaks and tabs are turned into two-character escapes so the combined XML is a
        ' single line. CR-LF pairs are replaced first, so a CR-LF becomes one \n rather than
        ' \r followed by \l; a lone CR becomes \r, a lone LF \l and a tab \t. The last page's
        ' XML declaration goes in front, and everything sits inside a Framing element.
        fromDate = Replace(Replace(Replace(Replace(fromDate, vbCrLf, "\n"), vbCr, "\r"), vbLf, "\l"), vbTab, "\t")
        fromDate = xmlHdrTmp & "<Framing>" & fromDate & "</Framing>"

        My.Computer.FileSystem.WriteAllText(TheFFN, fromDate, False)

        ee3 = ""
        xmlTmp = "074712"
        TheFFN = LorveTorProdExePath & weltaVioGenXML2tdtModule
        weltaVio = TheFFN & " " & xmlTmp & " " & rawDate
        WebMsg.lblMsg.Text = "Starting " & weltaVioGenXML2tdtModule
        WebMsg.lblMsg.Refresh()
        ' Converter arguments are given as KEY=value tokens: work path, XSLT file, input
        ' _All.XML, output .tdt and status log. Spaces in the paths, except the XSLT path,
        ' become "~" so each value stays one token: "C:\My Data\" is passed as "C:\My~Data\".
        xmlTmp = "PTH=" & Replace(ProdPath, " ", "~") &
                 " /XSLTFile=" & XMLPath & FormStores.cboCart(ThisStoreNdx).Text & ".XSLT" &
                 " /FILE=" & Replace(AllFFN, " ", "~") &
                 " /OUTFFN=" & Replace(FileToImport, " ", "~") &
                 " /StatusFFn=" & Replace(FFN, " ", "~")
        ' The first argument is a number computed from today's day, month and year with fixed
        ' multipliers, so it changes daily. It is placed before all the other arguments.
        D = Today.Day * 129 + Today.Month * 157 + Today.Year * 13 + Today.Year
        lastOrderDate = D
        xmlTmp = lastOrderDate & " " & xmlTmp
        weltaVio = TheFFN & " " & xmlTmp

        If bStop Then
            bStopIgnore = False
            retB = 2
            GoTo L7
        End If
        fnDebug("weltaVioGen AGI Get Shelling " & weltaVio, 5, False, True, True, False, False, 100000, 10000000)
        ' Shell starts the converter minimised and returns at once. A zero result is not
        ' treated as an error, and completion is detected only through the files watched
        ' below.
        retB = Shell(weltaVio, AppWinStyle.MinimizedFocus)
        If retB = 0 Then
            j = j
        End If
        Sleep(2000)

        Dim timeout As Integer
        ' Each inner pass sleeps about a second, so the timeout is roughly in seconds. Any
        ' setting under 120, including a blank or non-numeric box, is raised to 123.
        timeout = Val(My.Forms.frmSettings.txtTimeOut.Text)
        If timeout < 120 Then timeout = 123

        ' Wait loop. The inner loop ends when the status log appears (after a further two
        ' seconds) or when the output .tdt exists. It keeps the watched file's size in xx for
        ' the status line. After each timeout it asks the user whether to keep waiting: retB 2
        ' abandons, anything else restarts the count. It gives up when the watched file still
        ' has not appeared after five passes.
        Do
            j = 0
            Do
                j = j + 1
                DoEvents()
                If bStop Then
                    bStopIgnore = False
                    retB = 2
                    GoTo L7
                End If
                If My.Computer.FileSystem.FileExists(FFN) Then
                    fnDebug("EMGO, Status log found ending do loop waiting 2 secs " & FFN, 5, False, True, True, False, False, 100000, 10000000)
                    Sleep(2000)
                    Exit Do
                ElseIf My.Computer.FileSystem.FileExists(hdng) And theFile Is Nothing Then
                    theFile = SysFileObj.GetFile(hdng)
                End If

                If theFile IsNot Nothing Then
                    On Error Resume Next
                    xx = theFile.Size
                    On Error GoTo L8
                End If

                If j > timeout Then
                    WebMsg.lblMsg.Text = "Time out waiting for " & weltaVio & ", file=" & FileToImport
                    WebMsg.lblMsg.Refresh()
                    Msg = WebMsg.lblMsg.Text
                    DoErrorsNoReturnCancelStop(Msg & "Continue? ", "ERROR", "Hit Yes to continue waiting, No to terminate, Cancel to stop waiting", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    If retB = MsgBoxResult.Cancel Then
                        FileToImport = ""
                        GoTo L7
                    End If

                    j = 0
                End If

                If My.Computer.FileSystem.FileExists(FileToImport) Then
                    Exit Do '' active file
                End If

                If hdng <> "" Then
                    If Not My.Computer.FileSystem.FileExists(hdng) Then
                        If j > 5 Then
                            WebMsg.lblMsg.Text = "Time out waiting for " & weltaVio & " to start, file=" & FileToImport
                            Msg = WebMsg.lblMsg.Text
                            DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                            FileToImport = ""
                            GoTo L7
                        End If
                    End If
                End If

                WebMsg.lblMsg.Text = "Sleeping - waiting for " & weltaVio & ", Secs=" & j & ", Timeout=" & timeout & " Output file size in bytes=" & Format(xx, "#,###,##0")
                WebMsg.lblMsg.Refresh()
                fnDebug(WebMsg.lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000)

                DoEvents()
                If bStop Then
                    bStopIgnore = False
                    GoTo L7
                Else
                    WebMsg.lblMsg.Refresh()
                End If

                Sleep(1000)
                LastSize = xx

            Loop
            ' After the inner loop, a status log is read whole, with line breaks turned into
            ' spaces, and ends the wait. Without a log, a watched file that has grown since
            ' the last look restarts the wait once. A second growth, no growth or no watched
            ' path ends it, leaving the "99,No Status log found" status.
            DownloaderStatus = "99,No Status log found"
            j = -4
            If My.Computer.FileSystem.FileExists(FFN) Then
                k = 0
                fnDebug("eMonho Get Orders - Getting Status file " & FFN, 5, False, True, True, False, False, 100000, 10000000)

                FileNamesNo = SysFileObj.GetFile(FFN).OpenAsTextStream(Scripting.IOMode.ForReading, Scripting.Tristate.TristateFalse)
                DownloaderStatus = Replace(FileNamesNo.ReadAll, vbCrLf, " ")
                FileNamesNo.Close()
                FileNamesNo = Nothing

                fnDebug("eMonho Get Orders - have Status record " & DownloaderStatus, 5, False, True, True, False, False, 100000, 10000000)

                Exit Do
            Else
                fnDebug("EMGO, status log not found " & FFN, 5, False, True, True, False, False, 100000, 10000000)
                If hdng <> "" Then
                    If theFile.Size > LastSize Then
                        If Not Notfirst Then
                            Notfirst = True
                            My.Forms.frmWebDownLoad.lblMsg.Text = "File still growing - restarting timeout "
                            My.Forms.frmWebDownLoad.lblMsg.Refresh()
                            My.Forms.frmMain.lblMsg.Text = My.Forms.frmWebDownLoad.lblMsg.Text
                            My.Forms.frmMain.lblMsg.Refresh()
                            fnDebug("Do weltaVioGen Stuff - REDO REDO --- " & My.Forms.frmWebDownLoad.lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000)
                            Sleep(2000)
                        Else
                            Exit Do
                        End If
                    Else
                        fnDebug("EMGO, File not growing now=" & theFile.Size & " was=" & LastSize & " fn=" & hdng, 5, False, True, True, False, False, 100000, 10000000)
                        Exit Do
                    End If
                Else
                    fnDebug("EMGO, no tempffn ", 5, False, True, True, False, False, 100000, 10000000)
                    Exit Do
                End If
            End If
        Loop

        fnDebug("weltaVio Generic Get Orders - status=" & DownloaderStatus, 5, False, True, True, False, False, 100000, 10000000)
        ' The status is comma-separated. Success needs a first field that is numeric and equal
        ' to 0, plus at least a second field: "0,25 orders" succeeds, while "0" alone does
        ' not. On failure the second field picks the severity: 1 to 4 gives INFO, anything
        ' else gives ERROR ("No Status log found" has Val 0). Text containing "invalid key"
        ' adds advice about the authorization code.
        sAR = Split(DownloaderStatus, ",")
        sarCnt = UBound(sAR)
        If Not IsNumeric(sAR(0)) Or Not Val(sAR(0)) = 0 Or sarCnt < 1 Then
            Msg = "Invalid/error status reported from downloader status=" & vbCrLf & DownloaderStatus & vbCrLf
            If InStr(UCase(DownloaderStatus), "INVALID KEY") > 0 Then
                Msg = "Invalid key - please re-enter your Authorization Code on the store tab" & vbCrLf & "This must be the weltaVioGen API Key" & vbCrLf & vbCrLf & Msg
            End If
            If sarCnt > 0 Then j = Val(sAR(1))
            s = "ERROR"
            If j > 0 And j < 5 Then
                s = "INFO"
            End If

            WebMsg.lblMsg.Text = "Converter with error " & Msg
            WebMsg.lblMsg.Refresh()

            DoErrorsNoReturnCancelStop(Msg, s, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

            If retB = MsgBoxResult.Cancel Then
                My.Forms.frmWebDownLoad.lblMsg.Text = "Canceled (DISS00112) " & Msg
                My.Forms.frmMain.lblMsg.Text = My.Forms.frmWebDownLoad.lblMsg.Text
                GoTo L7
            End If
        Else
            WebMsg.lblMsg.Text = "Converter completed " & DownloaderStatus
            WebMsg.lblMsg.Refresh()
            weltaVioGetOrders = True
        End If

        ' Only a successful conversion moves the last-download pickers to the time captured at
        ' the start, so a failed run is retried from the same point next time.
        If weltaVioGetOrders Then
            WebMsg.dtpFromLast(ThisStoreNdx).Value = Format(lDate, "yyyy-MM-dd")
            WebMsg.dtpFromLastTime(ThisStoreNdx).Value = lDate
        End If
        WebMsg.lblMsg.Text = "Download complete. Beging processing " & FFN & ", file=" & FileToImport

        WebMsg = Nothing

' Shared exit for success and every failure. It closes the Names.dat channel, any other open file
' number and the status stream; the negative values mark the channels as closed.
L7:

        fnDebug("XM Generic Get Orders Exit " & weltaVioGetOrders & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        If fl > 0 Then FileClose(fl) : fl = -331
        If thefl > 0 Then FileClose(thefl) : thefl = -331

        On Error Resume Next
        If FileNamesNo IsNot Nothing Then
            FileNamesNo.Close()
            FileNamesNo = Nothing
        End If

        Exit Function

' WhereAT, updated at each stage, is added to the message so the dialog shows which step failed;
' the function then leaves through L7.
L8:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "weltaVio Get Orders Err=" & Ern & " " & Erd & " " & WhereAT
        pOutReason = Msg
        If MyTesting Then Stop : Resume
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

        Resume L7

    End Function

    ''' <summary>
    ''' Cuts a reply down to the run from the first opening OrderDetails tag to the end of the
    ''' last closing one, dropping the SOAP envelope around them. The part before the first tag
    ''' goes to pOutRemovedHdr, and its XML declaration, up to and including "?&gt;", to
    ''' poutXMLHdr. For example, "&lt;?xml
    ''' version="1.0"?&gt;&lt;Env&gt;&lt;OrderDetails&gt;a&lt;/OrderDetails&gt;&lt;OrderDetails&gt;b&lt;/OrderDetails&gt;&lt;/Env&gt;"
    ''' returns the two OrderDetails elements, with the header "&lt;?xml version="1.0"?&gt;".
    ''' Blank input, or input with no tag, is returned unchanged with pOutReason set.
    ''' </summary>
    Private Function RemoveAllButOrderDetails(ByVal pXML As String, ByVal pOrderDetailsTag As String, Optional ByRef poutXMLHdr As String = "", Optional ByRef pOutRemovedHdr As String = "", Optional ByRef pOutReason As String = "") As Object
        Dim s As String, i As Integer
        Dim RetS As String
        Dim Ss As String
        Dim OStart As String
        Dim OEnd As String

        RetS = pXML
        On Error GoTo L1

        ' retB is shared state; clearing it here resets any stop or cancel flag an earlier
        ' step left.
        retB = 0 : pOutReason = "" : Ss = ""
        OEnd = ""
        poutXMLHdr = "" : pOutRemovedHdr = ""

        i = i

        s = pXML
        If s = "" Then
            pOutReason = "XML blank"
            GoTo L0
        End If

        ' Angle brackets are stripped from the tag name, so "OrderDetails" and
        ' "<OrderDetails>" behave the same.
        pOrderDetailsTag = Replace(Replace(pOrderDetailsTag, "<", ""), ">", "")

        OStart = "<" & pOrderDetailsTag

        OEnd = "</" & pOrderDetailsTag & ">"
        ' IndexOf is zero-based and case-sensitive. A tag at the very start of the text (index
        ' 0) is also reported as missing, and the text is returned as it is.
        i = s.IndexOf(OStart)
        If i < 1 Then
            pOutReason = "No order tag " & OStart
            GoTo L0
        End If

        ' The cut point uses a case-insensitive search, unlike the presence check above.
        i = InStr(UCase(s), UCase(OStart))
        If i > 0 Then
            pOutRemovedHdr = Left(s, i - 1)
            Dim m As Integer
            m = InStr(pOutRemovedHdr, "?>")
            If m > 0 Then
                poutXMLHdr = Left(pOutRemovedHdr, m + 1)
            Else
                poutXMLHdr = ""
            End If

            s = Mid(s, i)
        End If

        i = InStr(UCase(s), UCase(OEnd))
        Dim v As Integer
        v = Len(s)
        i = v
        ' The closing tag is found by scanning backwards, so the text ends after the last
        ' </OrderDetails>, not the first. When there is none, the loop leaves i at 0 and the
        ' text is kept from the opening tag to the end.
        For i = v To 1 Step -1
            If Mid(s, i, Len(OEnd)) = OEnd Then Exit For
        Next
        If i > 0 Then s = Left(s, i + Len(OEnd) - 1)

        RetS = s

L0:

        RemoveAllButOrderDetails = RetS
        Exit Function

L1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Remove All But Order Details Err=" & Ern & " " & Erd & " " & WhereAT
        pOutReason = Msg
        If MyTesting Then Stop : Resume
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume L0

    End Function

    ''' <summary>
    ''' Posts one Order_Retrieve request and returns the reply body in pOutXML. It reruns
    ''' weltaVioHouseKeeper, which resets possibleParmValAR, fills the cached template with
    ''' TheXMLReplaces, and posts it straight to theURL without weltaVioGenReplaces. A non-200
    ''' status, an HTML reply or non-XML text fails, and a bad tag fails with its text. A reply
    ''' without pRequiredTag counts as "no data" and returns True with an empty pOutXML.
    ''' Otherwise the text between pRemoveHdrTo and pRemoveEndFrom, with line breaks and tabs
    ''' removed, is appended to pOutXML.
    ''' </summary>
    Public Function weltaVioGet1Order(ByVal pXML As String,
                                     ByVal pOrderID As String,
                             ByVal pGoodTagsAR() As String,
                             ByVal pBadTagsAR() As String,
                             Optional ByVal pFFN As String = "",
                             Optional ByRef pOutXML As String = "",
                             Optional ByVal pOrderIDKW As String = "",
                             Optional ByVal pLastIDKW As String = "",
                             Optional ByVal pNewOrderKW As String = "",
                             Optional ByVal pNewOrderValue As String = "",
                             Optional ByVal pDateFromKW As String = "",
                             Optional ByVal pDateToKW As String = "",
                             Optional ByVal pOrderStatusKW As String = "",
                             Optional ByVal pStartIdTagKW As String = "",
                             Optional ByVal pEndIdTagKW As String = "",
                             Optional ByVal pNoOfTagKW As String = "",
                             Optional ByVal pSep1st As String = "",
                             Optional ByVal pSep2nd As String = "",
                             Optional ByVal pTagFndStart As String = "<",
                             Optional ByVal pTagFndEnd As String = ">",
                             Optional ByVal pRemoveHdrTo As String = "</version>",
                             Optional ByVal pRemoveEndFrom As String = "</response>",
                             Optional ByVal pFndAR() As String = Nothing,
                             Optional ByVal pRepAR() As String = Nothing,
                             Optional ByVal pHdrSoapAction As String = "",
                             Optional ByVal pRequiredTag As String = "<Order_RetrieveResult>",
                             Optional ByRef pOutReason As String = "") As Boolean
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim toDate As String
        Dim FFN As String
        Dim DebugMsg As String
        Dim ParmNm As String
        Dim s As String
        Dim WebMsg As frmWebDownLoad
        Dim fileno As Integer
        Dim fl As Integer
        Dim vAddict As String
        Dim sep1st As String
        Dim xmlArr() As String
        Dim kwCnt As Integer
        Dim foo1 As Object, foo2 As Object, foo3 As Object, foo4 As Object

        On Error GoTo L2

        Dim doctor As New MSXML2.XMLHTTP
        fnDebug("XMLGeneric Get Order Entered " & pOrderID & " FFN=" & pFFN & " len outxml=" & Len(pOutXML), 5, False, True, True, False, False, 100000, 10000000)

        If pHdrSoapAction = "" Then
            pHdrSoapAction = ActionOrderRetrieve
        End If

        WebMsg = My.Forms.frmWebDownLoad

        vAddict = "POST"

        B = weltaVioHouseKeeper()

        TheAction = pHdrSoapAction

        If pXML = "" Then
            If XMLGet1OrderRequestBase = "" Then XMLGet1OrderRequestBase = OrderRetrieveCon
            ' certain stores that do KVs don't use XML for Get 1 order
        Else
            XMLGet1OrderRequestBase = pXML
        End If

        XMLRequest = XMLGet1OrderRequestBase

        sep1st = pSep1st

        Dim ee3 As String = ""

        ' Deletes the per-cart Status.txt and rebuilds FileToImport on every call, with a new
        ' timestamp when the date-in-name setting is on; the old .tdt at that path is deleted
        ' too.
        FFN = ProdPath & CartProfile & My.Forms.frmMain.cboStoreCurrent.Text & "Status.txt"
        TheFFN = FFN
        If My.Computer.FileSystem.FileExists(TheFFN) Then Kill(TheFFN)

        Dim thYrSt As String = ""
        If My.Forms.frmSettings.chkPutDateTimeInFileName.Checked Then
            foo1 = Nothing
            foo2 = Nothing
            foo3 = Nothing
            foo4 = Nothing

            thYrSt = "_" & GetDateTimeString(foo1, foo2, foo3, foo4)
        End If

        FileToImport = DataPath & "LorveTorDownload" & FormStores.cboStoreCurrent.Text & thYrSt & ".tdt"

        TheFFN = FileToImport
        If My.Computer.FileSystem.FileExists(TheFFN) Then Kill(TheFFN)
        ' The same "~"-prefixed path as in weltaVioGetOrders, built from FileToImport, is
        ' deleted before the request is sent.
        sAR = Split(FileToImport, "\") : sarCnt = UBound(sAR)
        If sarCnt > 0 Then '' Remove file name from folder name just in case path has file name in it
            sAR(sarCnt) = "~" & sAR(sarCnt)
            ee3 = Join(sAR, "\")
            If My.Computer.FileSystem.FileExists(ee3) Then Kill(ee3)
        End If

        fl = FreeFile()

        weltaVioGenPageNoStr = "None"

        WebMsg.lblMsg.Text = CartProfile & " Download Starting "
        WebMsg.lblMsg.Refresh()

        ReDim xmlArr(30)

        DoEvents()
        If bStop Then
            bStopIgnore = False
            retB = 2
            pOutReason = "User Cancelled (XGN000315)"
            GoTo L1
        End If

        If theURL = "" Then
            theURL = FormStores.txtBaseURL(ThisStoreNdx).Text
        End If

        ' TheKey and TheToken are masked in the logged URL and request.
        fnDebug("Weltavio Get 1 Order ULR=" & Replace(Replace(theURL, TheKey, "...."), TheToken, "....."), 5, False, True, True, False, False, 100000, 10000000)
        fnDebug("Weltavio Get 1 Order XML Request=" & Replace(Replace(XMLRequest, TheKey, "...."), TheToken, "....."), 5, False, True, True, False, False, 100000, 10000000)

        WebMsg.lblMsg.Text = "Downloading Order " & pOrderID
        WebMsg.lblMsg.Refresh()

        XMLRequest = TheXMLReplaces(XMLRequest)

        If MyTesting Then
            XMLDeb(theURL, False, "", "z:\temp\weltaVioGet1URL.txt", "")
            XMLDeb(XMLRequest, False, "", "z:\temp\weltaVioGet1.XML", "")
            i = i
        End If

        doctor.open("POST", theURL, False)
        doctor.setRequestHeader("SOAPAction", pHdrSoapAction)
        doctor.setRequestHeader("Content-Type", "text/xml")
        doctor.setRequestHeader("Connection", "close")
        ' As in doTheSend, every "#" is stripped from the request text before it is sent.
        doctor.send(Replace(XMLRequest, "#", ""))

        XMLResponse = XMLFixBad(doctor.responseText)

        i = i

        ' Status and statusText must be exactly 200 and "OK". Any other pair, such as 500
        ' Internal Server Error, fails with the code in pOutReason.
        If doctor.status <> 200 OrElse doctor.statusText <> "OK" Then
            pOutReason = FormStores.cboStoreCurrent.Text & " (" & CartProfile & ") returned fault status " & doctor.status & " " & doctor.statusText
        Else
            fileno = FreeFile()
            ' An HTML page (starting with <!DOCTYPE), or any text that does not start with the
            ' XML declaration, is saved under ProdPath for inspection and fails the call. Only
            ' replies beginning with "<?xml" are parsed.
            If Left(XMLResponse, 9) = "<!DOCTYPE" Then
                FileOpen(fileno, ProdPath & "XMLGenResponse.HTM", OpenMode.Output)
                PrintLine(fileno, XMLResponse)
                FileClose(fileno)
                fileno = -434

                pOutReason = "Failed to get valid xml from XMLGen "
            ElseIf Left(XMLResponse, 5) <> "<?xml" Then
                FileOpen(fileno, ProdPath & "XMLGenResponse.txt", OpenMode.Output)
                PrintLine(fileno, XMLResponse)
                FileClose(fileno)
                fileno = -434

                pOutReason = "Failed to get valid xml from XMLGen see XMLGenResponse.txt " & Left(XMLResponse, 30)
            Else
                If MyTesting Then
                    XMLDeb(XMLResponse, False, "", "z:\temp\Get1REsponse" & OrderIDStr & ".xml", "")
                End If
                ' The first bad tag present in the reply, looked up as "<" plus its name,
                ' supplies pOutReason and ends the call with False.
                For i = 0 To UBound(pBadTagsAR)
                    s = pBadTagsAR(i)
                    If s <> "" Then
                        pOutReason = GetTagData(XMLResponse, pTagFndStart & s, 1, "<", ">", 0, 0, 0)
                        If pOutReason <> "" Then GoTo L1
                    End If
                Next
                s = Replace(Replace(Replace(Replace(XMLResponse, vbCrLf, ""), vbCr, ""), vbLf, ""), vbTab, "")

                ' A reply without the required result tag is not treated as an error. The
                ' order is logged as having no data and True is returned with pOutXML emptied,
                ' so the caller's loop moves on.
                If pRequiredTag <> "" Then
                    i = InStr(XMLResponse, pRequiredTag)
                    If i = 0 Then
                        pOutReason = pOutReason & "weltaVio Get 1 no data order " & OrderIDStr
                        DebugMsg = "weltaVio Get 1 no data? " & XMLResponse
                        fnDebug(DebugMsg, 5, False, True, True, False, False, 100000, 10000000)

                        pOutXML = ""
                        weltaVioGet1Order = True
                        GoTo L1
                    End If
                End If

                ' Header cut. When pRemoveHdrTo is an unfinished opening tag such as
                ' "<Order_RetrieveResponse" (it starts with "<" and has no ">"), the cut moves
                ' past the next ">" so any attributes go too: "<Order_RetrieveResponse
                ' xmlns="u"><x/>" keeps "<x/>". A complete tag is cut right after itself.
                If pRemoveHdrTo <> "" Then
                    i = InStr(s, pRemoveHdrTo)
                    If i > 0 Then
                        i = i + Len(pRemoveHdrTo)
                        If pRemoveHdrTo.StartsWith("<") And Not pRemoveHdrTo.EndsWith(">") Then
                            j = InStr(i, s, ">")
                            If j > 0 Then
                                s = Trim(Mid(s, j + 1))
                            Else
                                s = Trim(Mid(s, i))
                            End If
                        Else
                            s = Trim(Mid(s, i))
                        End If
                    End If
                End If

                ' Tail cut: everything from the first occurrence of pRemoveEndFrom onward is
                ' dropped.
                If pRemoveEndFrom <> "" Then
                    i = InStr(s, pRemoveEndFrom)
                    If i > 0 Then
                        s = Left(s, i - 1)
                    End If
                End If

                ' The text is appended, not assigned, so the caller must pass an empty pOutXML
                ' to get only this order.
                pOutXML = pOutXML & s

                ' With no pFFN, which is how weltaVioGetOrders calls it, the call ends here
                ' with True. The branch below saves the reply to pFFN and logs its order id.
                If pFFN = "" Then
                    weltaVioGet1Order = True
                Else
                    foo4 = Nothing
                    foo3 = Nothing
                    foo2 = Nothing
                    foo1 = Nothing

                    thYrSt = GetDateTimeString(foo4, foo3, foo2, foo1)

                    TheFFN = pFFN
                    xmlArr(k - 1) = TheFFN
                    PrintLine(fl, TheFFN)

                    FileOpen(fileno, TheFFN, OpenMode.Output)
                    PrintLine(fileno, XMLResponse)
                    FileClose(fileno)
                    fileno = -442

                    i = InStr(XMLResponse, pOrderIDKW)
                    toDate = ""
                    If i = 0 Then
                        i = i
                        If MyTesting Then Stop
                    Else
                        If i = 0 Then
                            If MyTesting Then Stop
                            pOutReason = "Order ID KW not found " & pOrderID
                            GoTo L1
                        End If
                        i = i + Len(pOrderIDKW)
                        j = InStr(i, XMLResponse, "<")
                        If j <> 0 Then
                            toDate = Mid(XMLResponse, i, j - i)
                            ParmNm = toDate
                            If MyTesting Then
                                kwCnt = HowMany(XMLResponse, "<" & pOrderIDKW & ">", Nothing, True)
                            End If
                        End If
                        If toDate = "" Then
                            If MyTesting Then Stop
                        End If
                    End If

                    If fl > 0 Then FileClose(fl) : fl = -4

                    ReDim Preserve xmlArr(k - 1)

                    WebMsg.lblMsg.Text = "Download complete for 1 order " & ParmNm
                    WebMsg.lblMsg.Refresh()
                    WebMsg = Nothing
                End If
            End If
        End If

L1:

        fnDebug("weltaVio Get 1 Order Exit " & weltaVioGet1Order & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)

        Exit Function

L2:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "weltaVio Get 1 Order Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        pOutReason = Msg
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

        Resume L1

    End Function

    ''' <summary>
    ''' Adds each order's customer contact record to a page of list XML. For every order it
    ''' reads entityId, orderId and orderType starting at MT, skips orders whose entity id is
    ''' invalid, and fetches Contact_RetrieveByEntityID through doTheSend, keeping the returned
    ''' result element in a slot. The order's closing &lt;/OrderDetails&gt; is overwritten in
    ''' place by a marker naming that slot. After the loop each marker is replaced by the slot's
    ''' contact XML followed by &lt;/OrderDetails&gt;. Returns False when a send fails, the
    ''' result tag is missing or the user stops.
    ''' </summary>
    Private Function weltaVioGetContacts(ByVal iFl As Integer,
                                    ByRef pXML As String,
                                    ByVal pCo As String,
                                    ByVal pFndAR() As String,
                                    ByVal pRepAR() As String,
                                    ByVal pBadTagsAR() As String,
                                    ByRef pOutXML As String,
                                    Optional ByRef pOutReason As String = "") As Boolean
        Dim h As Integer
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim m As Integer
        Dim n As Integer
        Dim Pos As Integer
        Dim s As String, sXML As String
        Dim DBCustIDAr() As String
        Dim DBCustXMLAr() As String
        Dim MT As Integer
        Dim procName As String
        Dim ParmStrLen As Integer
        Dim OrdType As String
        Dim txRq As String
        Dim RespXML As String

        On Error GoTo L3

        Dim doctor As New MSXML2.DOMDocument40

        fnDebug("weltaVio Get Contacts Entered ", 5, False, True, True, False, False, 100000, 10000000)

        ' pOutXML starts as a copy of the page and the markers are written into this copy, so
        ' pXML itself is left untouched.
        pOutXML = pXML
        ReDim DBCustIDAr(ParmStrLen + 20)
        ReDim DBCustXMLAr(ParmStrLen + 20)

        Pos = 1

        If MT = 0 Then MT = 1


        Pos = 1

        s = "Contact_RetrieveByEntityIDResult"
        sXML = pOutXML
        m = -999
        MT = 1
        ' MT is the search start for the current order. At NxtOrder it advances to the
        ' position held in k, and the loop ends when that is 0 or reaches the end of the text.
        Do Until MT = 0 Or MT >= Len(pOutXML)
            m = -9399
            If OrderIDStr = "2518989" Then
                Pos = Pos
            End If

            aaaBase.DBCustID = GetTagData(pOutXML, "<entityId>", MT, "<", ">", i, n, k)

            OrderIDStr = GetTagData(pOutXML, "<orderId>", MT, "<", ">", h, h, h)
            If OrderIDStr = "2518989" Then
                Pos = Pos
            End If

            OrdType = GetTagData(pOutXML, "<orderType>", MT, "<", ">", h, h, h)

            If OrderIDStr = weltaVioOrderTypeInvalidCon Then
                k = InStr(MT, pOutXML, "</OrderDet")
                If k > 0 Then k += 10
                Msg = "Order type not acceptable " & OrdType & " orderId=" & OrderIDStr
                fnDebug("eMonson Get Contacts " & Msg, 5, False, True, True, False, False, 100000, 10000000)
            End If

            ' An entity id shorter than three characters whose value is below 1, including an
            ' empty one, is treated as invalid. The order id near it is logged and the order
            ' is skipped without a contact lookup.
            If Len(aaaBase.DBCustID) < 3 Then
                Pos = Pos
                If Val(aaaBase.DBCustID) < 1 Then
                    If k - 50 > 1 Then
                        OrdType = GetTagData(pOutXML, "<orderId>", k - 50, "<", ">", i, n, k)
                    Else
                        OrdType = "--unknown--"
                    End If
                    k = InStr(MT, pOutXML, "</OrderDet")
                    If k > 0 Then k += 10
                    Msg = "weltaVio Get Contacts entityid is invalid " & aaaBase.DBCustID & " orderid=" & OrdType
                    fnDebug("eMonson Get Contacts " & Msg, 5, False, True, True, False, False, 100000, 10000000)
                    GoTo NxtOrder
                End If
            End If

            If aaaBase.DBCustID = "" Then
                m = -4
                Exit Do  '' something went wrong
            End If

            For h = 0 To ParmStrLen - 1
                If OrdType = DBCustIDAr(h) Then
                    sXML = DBCustXMLAr(h)
                    m = h
                    GoTo Bottom
                End If
            Next h
            ' After the search, m is ParmStrLen, the next free slot; both arrays grow to 30
            ' slots past it when they are full.
            m = h

            If ParmStrLen > UBound(DBCustIDAr) Then
                ReDim Preserve DBCustIDAr(ParmStrLen + 30)
                ReDim Preserve DBCustXMLAr(ParmStrLen + 30)
            End If

            ' The contact request is built from the aaaBase.DBCustID set above, and doTheSend
            ' posts it with the contact SOAP action and the same bad-tag list.
            txRq = TheXMLReplaces(ContactByEntityXMLCon)

            XMLRequest = txRq

            procName = Replace(ActionContactRetrieveByEntityID, "%co%", pCo)

            DoEvents()
            ' A stop request is consumed here (bStop cleared, retB 2). The page is returned
            ' with its markers unresolved and the result is False.
            If bStop Then
                bStop = False
                retB = 2
                GoTo L2
            End If

            If MyTesting Then
                XMLDeb(XMLRequest, False, "", "z:\temp\eMReqContact_" & ThePageNoStr & "_" & TheReordStartStr & ".xml", "")
            End If

            If Not doTheSend("Contact", iFl, procName, RespXML,
                               pFndAR, pRepAR, pBadTagsAR, False, pOutReason) Then
                GoTo L2
            Else
                i = InStr(RespXML, "<" & s & ">")
                If i = 0 Then
                    Pos = Pos
                    pOutReason = "Cannot find " & s
                    GoTo L2
                Else
                    j = InStr(i, RespXML, "</" & s & ">")
                    ' The result element is copied whole, tags included: from its opening "<"
                    ' to the end of the closing tag, whose length is the name's 32 characters
                    ' plus 3 for "</" and ">". The slot then records the entity id and this
                    ' XML, and ParmStrLen becomes m + 1.
                    sXML = Mid(RespXML, i, j - i + Len(s) + 3)

                    DBCustIDAr(m) = aaaBase.DBCustID
                    DBCustXMLAr(m) = sXML

                    ParmStrLen = m + 1
                End If
            End If
Bottom:

            ' The order's closing </OrderDetails>, the first one at or after MT, is
            ' overwritten in place with </OrderDetNNNN>, where NNNN is the slot number in four
            ' digits. Both strings are 15 characters long, so no other position in the text
            ' shifts; slot 3 gives </OrderDet0003>.
            If m > -1 Then
                Pos = InStr(MT, pOutXML, "</OrderDetails>")
                If Pos = 0 Then
                    Pos = Pos
                Else
                    procName = "</OrderDet" & Format(m, "0000") & ">"
                    Mid(pOutXML, Pos, Len("</OrderDetails>")) = procName
                End If
            End If
NxtOrder:
            j = k
            MT = j
        Loop

        weltaVioGetContacts = True

        ' Each marker is replaced by its slot's contact XML plus the original closing tag, so
        ' </OrderDet0003> becomes
        ' <Contact_RetrieveByEntityIDResult>…</Contact_RetrieveByEntityIDResult></OrderDetails>.
        ' Every order that used a slot therefore ends with that contact record.
        For m = 0 To ParmStrLen - 1
            procName = "</OrderDet" & Format(m, "0000") & ">"
            sXML = DBCustXMLAr(m)
            pOutXML = Replace(pOutXML, procName, sXML & "</OrderDetails>")
        Next m

L2:
        fnDebug("weltaVio Get Contacts Exit " & weltaVioGetContacts & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function

L3:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "weltaVio Get Contacts Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function

    ''' <summary>
    ''' Posts the module's XMLRequest to theURL and returns the reply in pOutXML. It first runs
    ''' weltaVioGenReplaces with the find and value lists, so callers only need to set
    ''' XMLRequest from a template and pass the SOAPAction. It returns False on a status other
    ''' than 200/OK (with any faultstring in pOutReason), on an HTML or non-XML reply (saved
    ''' under ProdPath through file number iFl), on a bad tag, or on a user stop.
    ''' </summary>
    Private Function doTheSend(ByVal pID As String, ByVal iFl As Integer,
                              ByVal pHdrSoapAction As String,
                              ByRef pOutXML As String,
                              ByVal pFndAR() As String, ByVal pRepAR() As String,
                              ByVal pBadTagsAR() As String,
                              Optional ByVal pGet1Order As Boolean = False,
                              Optional ByRef pOutReason As String = ""
                               ) As Boolean
        Dim rr As Integer
        Dim h As Integer
        Dim BadTag As String
        Dim lTokDate As String
        Dim WebMsg As frmWebDownLoad

        Dim ss2 As MSXML2.XMLHTTP = New MSXML2.XMLHTTPClass

        On Error GoTo L2

        If MyTesting Then
            If InStr(XMLRequest, "Contact_Ret") = 0 Then
                rr = rr
            Else
                rr = rr
            End If
        End If

        ' XMLRequest is overwritten with the filled text, so the request logged and the
        ' request sent are the same. Passwords and the token are masked only in the log line.
        XMLRequest = weltaVioGenReplaces(XMLRequest, pFndAR, pRepAR, "X")
        fnDebug("weltaVio Generic Get Orders XML Request=" & Replace(Replace(Replace(XMLRequest, weltaVioGenPasswordMD5, "...."), ThePasswordMD5, "...."), XMLToken, "....."), 5, False, True, True, False, False, 100000, 10000000)

        WebMsg = FormWebDownload
        WebMsg.lblMsg.Text = "Downloading order list page " & weltaVioGenPageNo
        WebMsg.lblMsg.Refresh()

        If MyTesting Then
            XMLDeb(theURL, False, "", "z:\temp\weltaVioGenGetOrdersURL" & pID & ".txt", "")
            XMLDeb(XMLRequest, False, "", "z:\temp\weltaVioGenGetOrdersXML" & pID & rr & ".XML", "")
        End If

        If bStop Then
            bStopIgnore = False
            retB = 2
            GoTo L1
        End If

        ss2.open("POST", theURL, False)

        ss2.setRequestHeader("SOAPAction", pHdrSoapAction)
        ss2.setRequestHeader("Content-Type", "text/xml")
        ss2.setRequestHeader("Connection", "close")

        If MyTesting Then
            If InStr(XMLRequest, "Contact_Ret") = 0 Then
                XMLDeb(XMLRequest, False, "", "z:\temp\eMDTS_ReqOrd_" & ThePageNoStr & "_" & TheReordStartStr & ".xml", "")
            Else
                XMLDeb(XMLRequest, False, "", "z:\temp\eMDTS_ReqContact_" & ThePageNoStr & "_" & TheReordStartStr & ".xml", "")
            End If
        End If

        ' Every "#" in the request is removed before sending, whether it belongs to markup or
        ' to data.
        ss2.send(Replace(XMLRequest, "#", ""))

        pOutXML = XMLFixBad(ss2.responseText)

        If MyTesting Then
            If InStr(XMLRequest, "Contact_Ret") = 0 Then
                rr = InStr(pOutXML, " & ")
                If rr > 0 Then
                    rr = rr
                End If

                rr = InStr(pOutXML, AmpXMLStr)
                If rr > 0 Then
                    rr = rr
                End If

                rr = InStr(pOutXML, AmpAmpXMLStr)
                If rr > 0 Then
                    rr = rr
                End If
            End If
        End If

        If ss2.status <> 200 OrElse ss2.statusText <> "OK" Then
            fnDebug(pOutXML, 5, False, True, True, False, False, 100000, 10000000)
            If MyTesting Then
                XMLDeb(pOutXML, False, "", "", "")
            End If
            ' On a bad status, any faultstring text is added after the status so the message
            ' shows both, for example "Status not 200/OK 500 Internal Server Error <fault
            ' text>".
            pOutReason = GetTagData(pOutXML, "<faultstring>", 1, "<", ">", 0, 0, 0)
            pOutReason = "Status not 200/OK " & ss2.status & " " & ss2.statusText & " " & pOutReason
            FormWebDownload.lblMsg.Text = pOutReason
        Else
            If Left(pOutXML, 9) = "<!DOCTYPE" Then
                FileOpen(iFl, ProdPath & "weltaVioGenResponse.HTM", OpenMode.Output)
                PrintLine(iFl, pOutXML)
                FileClose(iFl)
                iFl = -434

                pOutReason = "Failed to get valid xml from weltaVioGen "
            ElseIf Left(pOutXML, 5) <> "<?xml" Then
                FileOpen(iFl, ProdPath & "weltaVioGenResponse.txt", OpenMode.Output)
                PrintLine(iFl, pOutXML)
                FileClose(iFl)
                iFl = -434

                pOutReason = "Failed to get valid xml from weltaVioGen see weltaVioGenResponse.txt " & Left(pOutXML, 30)
            Else
                If MyTesting Then
                    XMLDeb(pOutXML, False, "", "", "")
                    rr = rr
                End If
                For h = 0 To UBound(pBadTagsAR)
                    BadTag = pBadTagsAR(h)
                    If BadTag <> "" Then
                        pOutReason = GetTagData(pOutXML, "<" & BadTag, 1, "<", ">", 0, 0, 0)
                        If pOutReason <> "" Then GoTo L1
                    End If
                Next

                ' Date checks for order pages: the first createDate in the reply is compared
                ' with the requested to date (slot 1) and from date (slot 0). A date outside
                ' that range only sets pOutReason; the call still returns True.
                If pID = "Orders" Then
                    If possibleParmValAR(1) <> "" Then
                        DT = possibleParmValAR(1)
                        lTokDate = GetTagData(pOutXML, "<createDate>", 1, "<", ">", 0, 0, 0)
                        If IsDate(lTokDate) Then
                            DT2 = lTokDate
                            If DT2 > DT Then
                                pOutReason = "weltaVio Do The Send Date to exceeded requested=" & Format(DT2, "yyyy-MM-dd HH:mm:ss") &
                                    " trans=" & Format(DT, "yyyy-MM-dd HH:mm:ss")

                            End If
                        End If
                    End If

                    If possibleParmValAR(0) <> "" Then
                        DT = possibleParmValAR(0)
                        lTokDate = GetTagData(pOutXML, "<createDate>", 1, "<", ">", 0, 0, 0)
                        If IsDate(lTokDate) Then
                            DT2 = lTokDate
                            If DT2 < DT Then
                                fnDebug("weltaVio Do The Send Date from requested=" & Format(DT, "yyyy-MM-dd HH:mm:ss") &
                                    " trans=" & DT1, 5, False, True, True, False, False, 100000, 10000000)
                                pOutReason = "Date Preceed to "
                            End If
                        End If

                    End If

                End If

                WebMsg = Nothing

                doTheSend = True

            End If
        End If

L1:
        fnDebug("Do The Send Exit " & doTheSend & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)

        Exit Function

L2:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do The Send Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume L1 : Resume
        pOutReason = Msg
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        If MyTesting Then Stop : Resume
        Resume L1

    End Function


    Public Function weltaVioCheckAddr(Optional ByRef pOutReason As String = "") As Boolean
        Dim j As Integer = 0
        Dim k As Integer = 0
        Dim n As Integer = 0
        Dim n1 As Integer = 0
        Dim m As Integer = 0
        Dim MT As Integer = 0
        Dim sNam As String = ""
        Dim lNam As String = ""
        Dim sAdd1 As String = ""
        Dim sAdd1a As String = ""
        Dim lAdd1 As String = ""
        Dim lAdd1a As String = ""
        Dim lAdd2 As String = ""
        Dim lAdd2a As String = ""

        Return False

L0:
        fnDebug("e Monsho Check Addr Exit " & weltaVioCheckAddr & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function

        Ern = Err.Number
        Erd = Err.Description
        Msg = "e Monsho Check Addr Err=" & Ern & " " & Erd
        If MyTesting Then Stop
        pOutReason = Msg
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume L0
    End Function

    ''' <summary>
    ''' Sets one item's stock level in the online catalogue. It derives the e-commerce service
    ''' URL from the store's base URL and retrieves the product by pProductCode, or by pItem
    ''' when that is blank. It copies the product body out of the reply and replaces the inStock
    ''' value with pQtyStr; when the product has variations and pVariantCode is given, it does
    ''' this inside the matching variation. The elements are then renamed to the cat: prefix and
    ''' posted back with the update action. A success is logged with the old and new quantities
    ''' and returns True.
    ''' </summary>
    Public Function weltaVioDoUpload1Item(ByVal pItem As String,
                                     ByVal pSize As String,
                                     ByVal pAttr As String,
                                     ByVal pProductCode As String,
                                     ByVal pVariantCode As String,
                             Optional ByRef pQtyStr As String = "",
                             Optional ByRef pCostStr As String = "",
                             Optional ByRef pOutRespoweltaVioe As String = "",
                             Optional ByRef pOutMessage As String = "",
                             Optional ByRef pOutResponse As String = "",
                             Optional ByRef pOutReason As String = "") As Boolean
        Static SStop As Boolean
        Dim k As Integer = 0
        Dim n As Integer = 0
        Dim n1 As Integer = 0
        Dim MT As String = ""
        Dim s As String = ""
        Dim ss As String = ""
        Dim XMLAction As String = ""
        Dim XMLCompany As String = ""
        Dim TotSize As String = ""
        Dim iStkStr As String = ""
        Dim site1 As String
        Dim fndAR() As String = Nothing
        Dim repAR() As String = Nothing
        Dim PrImgLins As String = ""
        Dim PrImgPath As String = ProductUpdateInsertTrlXMLCon

        On Error GoTo L2

        retB = 0 : pOutReason = ""
        pOutResponse = "" : pOutMessage = ""

        fnDebug("weltaVio Commerce DO Upload 1 Item Entered " & pItem & " code=" & pProductCode & " VarId=" & pVariantCode & " q=" & pQtyStr & " c=" & pCostStr, 5, False, True, True, False, False, 100000, 10000000)

        Dim iINv As Interop.qbposfc4.IItemInventoryRet
        If Not weltaVioHouseKeeper("Upload1Item") Then GoTo L1

        If XMLToken = "" Then '' rare that it is ever blank
            XMLToken = GetAuthCode(FormStores.txtAuthCode(ThisStoreNdx).Text, -2, -4, "")
        End If

        Dim sRParts() As String = Split(FormStores.txtBaseURL(ThisStoreNdx).Text, "/")

        If sRParts.Length < 2 Then
            pOutReason = "invalid BASEURL array length " & sRParts.Length & " " & FormStores.txtBaseURL(ThisStoreNdx).Text
            GoTo L1
        End If

        sRParts(sRParts.Length - 1) = ""

        site1 = Join(sRParts, "/") & "catalystecommercewebservice.asmx"

        s = sRParts(2)
        sRParts = Split(s, ".")

        If sRParts.Length > 1 Then
            ss = sRParts(0)
            site1 = Replace(site1, ss, FormStores.txtStoreName(ThisStoreNdx).Text)
        End If

        Item = pItem
        iINv = Nothing
        ' When the item is found in the local item list and its file or display name equals
        ' pItem, its cached catalogue product id becomes TheDBProductID. A successful product
        ' lookup later refreshes that cache entry from the reply.
        ThisItemNdx = GetThisItemNdx(Item, pSize, pAttr, False, True, iINv, "", True, -4, "")
        If ThisItemNdx > -1 Then
            If ItemXFNAR(ThisItemNdx) = pItem Or ItemXNameAR(ThisItemNdx) = pItem Then
                TheDBProductID = ItemXDBProdIDAR(ThisItemNdx)
            End If
        End If

        WhereAT = "weltaVioIU, Get Product from weltaVio"

        TheAction = ActionProductRetrieveCon

        TheProductCode = pItem
        If pProductCode <> "" Then TheProductCode = pProductCode

        XMLRequest = weltaVioGenReplaces(ProductRetrieveXMLCon, fndAR, repAR)

        ss = "</cat:siteId>"
        n = InStr(XMLRequest, ss)

        If n > 0 Then
            n = n + Len(ss)
            PrImgLins = Trim(Left(XMLRequest, n))
            n = n
        End If

        If MyTesting Then
            My.Computer.FileSystem.WriteAllText("Z:\Temp\BCGetProd.xml", XMLRequest, False)
        End If
        XMLAction = ActionProductRetrieveCon
        ss = ""
        ' When the lookup fails, an HTML reply is saved under ProdPath for inspection, and a
        ' reply mentioning "not found" brings up a warning dialog. Cancel there (retB 2) ends
        ' at once; otherwise the function still returns False.
        If Not weltaVioSendRequest(XMLResponse, site1, XMLRequest, Replace(TheAction, "%co%", XMLCompany), "", "", False, "POST", Nothing, Nothing, "",
                                  XMLCompany, TotSize, XMLAction, pOutReason) Then
            fnDebug("Business Catalystl Get - Send Business Catalyst Failed " & Replace(Replace(XMLRequest, XMLPW, "...."), ThePasswordMD5, "...."), 5, False, True, True, False, False, 100000, 10000000)
            pOutReason = "Get weltaVio Product failed " & pOutReason
            pOutResponse = XMLResponse
            If XMLResponse.StartsWith("<!DOCTYPE") Then
                My.Computer.FileSystem.WriteAllText(ProdPath & "BCGetProdResp.HTM", XMLResponse, False)
            ElseIf XMLResponse <> "" Then
                If XMLResponse.Contains("not found") Then
                    pOutReason = "ProductId (" & pItem & ") not found in " & CartProfile

                    DoErrorsNoReturn(pOutReason, "WARNING" & vbTab & vbTab & Item & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    If retB = 2 Then GoTo L1
                End If

            End If
        Else
            pOutResponse = XMLResponse

            WhereAT = "weltaVioIU, after Get Product"
            If MyTesting Then
                My.Computer.FileSystem.WriteAllText("Z:\Temp\BCGetProdResp.xml", XMLResponse, False)
            End If
            TheDBProductID = GetTagData(XMLResponse, "<productId>", 1, "<", ">", 0, 0, 0)
            If ThisItemNdx > -1 Then ItemXDBProdIDAR(ThisItemNdx) = TheDBProductID

            TheAction = ActionProductUpdateInsertCon

            ' ss receives the contents of the Product_RetrieveResult element, without that
            ' element's own tags; this is the body that is edited and sent back.
            ss = ""
            s = XMLResponse
            MT = "<Product_RetrieveResult>"
            n = InStr(s, MT)
            If n > 0 Then
                n = n + Len(MT)
                ss = Trim(Mid(s, n))
                MT = "</Product_RetrieveResult>"
                n = InStr(ss, MT)
                If n > 0 Then
                    ss = Left(ss, n - 1)
                End If
            End If

            n = InStr(XMLResponse, "<variations>")
            n = n
            ' Variant path, taken only when the reply has a variations element and a variant
            ' code was given. The variant's <code> must lie inside the variations block, and
            ' the first <inStock> after it, before the end of that ProductVariation, gets the
            ' new quantity. Any missing piece fails with a message naming the item, size,
            ' attribute, code and variant.
            If n > 0 AndAlso pVariantCode <> "" Then
                fnDebug("eMDU1T doing item with variant " & pItem & "//" & pProductCode & "//" & pVariantCode, 5, False, True, True, False, False, 100000, 10000000)
                XMLResponse = ss

                n = InStr(XMLResponse, "<variations>")
                If n > 0 Then
                    k = InStr(n, XMLResponse, "</variations>")
                    If Not k > 0 Then
                        pOutReason = "Cannot find Variant end tag"
                        GoTo L1
                    End If

                    MT = Mid(XMLResponse, n, k - n + Len("variations") + 3)
                    n = n

                    n = InStr(n, XMLResponse, "<code>" & pVariantCode & "</code>")
                    If n > 0 AndAlso n < k Then
                        n = n + (Len("code") + 2 + Len(pVariantCode))

                        n1 = InStr(n, XMLResponse, "</ProductVariation")

                        If n1 > 0 Then
                            ss = Mid(XMLResponse, n, n1 - n)
                            n = n
                            n = InStr(n, XMLResponse, "<inStock>")
                            If n < n1 Then 'just to be sure already have it
                                n = n + (Len("inStock") + 2)
                                k = InStr(n, XMLResponse, "<")
                                If k > 0 Then
                                    iStkStr = Mid(XMLResponse, n, k - n)
                                    ss = Left(XMLResponse, n - 1) & pQtyStr & Mid(XMLResponse, k)

                                    If MyTesting Then My.Computer.FileSystem.WriteAllText("Z:\Temp\BCUPProdReq.xml", ss, False)

                                    Msg = "Changing QtyOnHand for item/variant " & pItem & vbTab & "Code=" & vbTab & pProductCode & vbTab & "VarentId=" & vbTab & pVariantCode & vbTab & " from " & vbTab & iStkStr & vbTab & " to " & vbTab & pQtyStr
                                Else
                                    pOutReason = "end of inStock not found in response " &
                                                    pItem & " " & pSize & " " & pAttr & " code=" & pProductCode & " varid=" & pVariantCode
                                    GoTo L1
                                End If
                            End If
                        Else
                            pOutReason = "end of variants not found in response " &
                                               pItem & " " & pSize & " " & pAttr & " code=" & pProductCode & " varid=" & pVariantCode
                            GoTo L1
                        End If
                    Else
                        pOutReason = "end of variants not found in response " &
                                               pItem & " " & pSize & " " & pAttr & " code=" & pProductCode & " varid=" & pVariantCode & " " & n & " " & n1
                        GoTo L1
                    End If
                Else
                    n = n
                    pOutReason = "variants not found in response " &
                                           pItem & " " & pSize & " " & pAttr & " code=" & pProductCode & " varid=" & pVariantCode
                    GoTo L1
                End If
            Else
                ' Plain path: the first inStock value in the body is replaced, so
                ' "<inStock>5</inStock>" with pQtyStr "8" becomes "<inStock>8</inStock>", and
                ' Msg records the change from 5 to 8 for the log. A body without inStock
                ' fails.
                fnDebug("eMDU1T doing item no variant " & n & " item=" & pItem & "//" & pProductCode & "//" & pVariantCode, 5, False, True, True, False, False, 100000, 10000000)
                TheQtyOHStr = pQtyStr
                n = InStr(ss, "inStock>")
                If n > 0 Then
                    n = n + 8
                    k = InStr(n, ss, "<")
                    iStkStr = Mid(ss, n, k - n)
                    If k > 0 Then
                        MT = Left(ss, n - 1) & pQtyStr & Mid(ss, k)
                        ss = MT
                        Msg = "Changing QtyOnHand for item " & pItem & vbTab & "Code=" & vbTab & pProductCode & vbTab & "VarentId=" & vbTab & pVariantCode & vbTab & " from " & vbTab & iStkStr & vbTab & " to " & vbTab & pQtyStr
                    End If
                Else
                    pOutReason = "In Stock not found in response " &
                                        pItem & " " & pSize & " " & pAttr & " code=" & pProductCode & " varid=" & pVariantCode
                    GoTo L1
                End If
            End If

            ' The copied body has unprefixed elements, and these replaces put every element
            ' into the cat: namespace. "<inStock>8</inStock>" becomes
            ' "<inStock>8</cat:inStock>", then "<cat:inStock>8<cat:/cat:inStock>", and the
            ' last replace repairs the closing tag to "</cat:inStock>". An element that is
            ' already prefixed, such as "<cat:x>", becomes "<cat:cat:x>" and is collapsed back
            ' by the third replace.
            ss = Replace(ss, "</", "</cat:")
            ss = Replace(ss, "<", "<cat:")
            ss = Replace(ss, "cat:cat:", "cat:")
            ss = Replace(ss, "cat:/cat:", "/cat:")

            ' The header supplies the credentials and opens productList and Products, and the
            ' trailer closes them. weltaVioGenReplaces then fills the header's credential
            ' placeholders.
            XMLRequest = ProductUpdateInsertHdrXMLCon & ss & ProductUpdateInsertTrlXMLCon

            XMLRequest = weltaVioGenReplaces(XMLRequest, fndAR, repAR)

            If MyTesting Then
                My.Computer.FileSystem.WriteAllText("Z:\Temp\BCUpProd.xml", XMLRequest, False)
            End If

            WhereAT = "weltaVioIU, updated weltaVio Product "

            ss = ""
            If MyTesting Then
                If TestingDontUpdate Then
                    If Not SStop Then
                        Stop
                        SStop = True
                    End If
                End If
            End If

            DoEvents()
            ' A stop request is consumed here, just before the update is sent, so a stopped
            ' run never changes the catalogue for this item.
            If bStop Then
                bStop = False
                retB = 2
                GoTo L1
            End If

            If Not weltaVioSendRequest(ss, site1, XMLRequest, Replace(TheAction, "%co%", XMLCompany), "", "", False, "POST", Nothing, Nothing, "",
                                      XMLCompany, TotSize, XMLAction, pOutReason) Then
                fnDebug("Business Catalystl Get - Send Business Catalyst Failed " & Replace(Replace(XMLRequest, XMLPW, "...."), ThePasswordMD5, "...."), 5, False, True, True, False, False, 100000, 10000000)
                pOutReason = "Get weltaVio update Product failed " & pOutReason

                If MyTesting Then
                    My.Computer.FileSystem.WriteAllText("Z:\Temp\BCUpProdResp.xml", ss, False)
                End If
            Else

                If MyTesting Then
                    My.Computer.FileSystem.WriteAllText("Z:\Temp\BCUpProdResp.xml", ss, False)
                End If
                ' Only a successful update is logged, with the item and Msg. The product id
                ' and item index are then cleared so the next item starts without them.
                ErrorLogHandling.WriteLog("INFO" & vbTab & vbTab & pItem & vbTab & Msg, False, "", "", "", "", "", "")

                TheDBProductID = ""
                ThisItemNdx = -933
                weltaVioDoUpload1Item = True
                GoTo L1
            End If
        End If

L1:
        If Not weltaVioDoUpload1Item Then
            fnDebug("weltaVio Do Update 1 Item XML Resp=" & XMLResponse, 5, False, True, True, False, False, 100000, 10000000)
        End If

        fnDebug("weltaVio Do Upload 1 Item Exit " & weltaVioDoUpload1Item & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)

        Exit Function

L2:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "weltaVio Do Upload 1 Item Err=" & Ern & " Hex(" & Hex(Ern) & ") " & Erd
        If MyTesting Then Stop : Resume
        pOutReason = Msg
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

        Resume L1

    End Function

    ''' <summary>
    ''' Posts pXML as a SOAP request to pURL, or to the shared CommonWeb.theURL when pURL is
    ''' empty, with the given SOAPAction, an optional user and password, and the text/xml and
    ''' close headers. It returns the reply after XMLFixBad. It succeeds only with status 200
    ''' "OK" and a reply that is not empty, contains no "&lt;faultstring" and does not start
    ''' with &lt;!DOCTYPE in any case. pOutReason gets the faultstring text, plus the status for
    ''' HTTP errors. The size and more-records outputs are cleared and stay empty.
    ''' </summary>
    Private Function weltaVioSendRequest(ByRef pOutXMLResponse As String,
                                    Optional ByVal pURL As String = "",
                                    Optional ByVal pXML As String = "",
                                    Optional ByVal pSoapAction As String = "",
                                    Optional ByVal pHdrContentType As String = "",
                                    Optional ByVal pHdrConnection As String = "",
                                    Optional ByVal pIsSoap As Boolean = False,
                                    Optional ByVal pGetPost As String = "POST",
                                    Optional ByVal pUser As String = Nothing,
                                    Optional ByVal pPswd As String = Nothing,
                                    Optional ByVal pWhereWeAt As String = "",
                                    Optional ByRef pOutSize As String = "",
                                    Optional ByRef pOutTotSize As String = "",
                                    Optional ByRef pOutHasMoreStr As String = "",
                                    Optional ByRef pOutReason As String = "") As Boolean
        Static SStop As Boolean
        Dim s As String
        Dim GetReq As String = pGetPost
        Dim theURL As String = CommonWeb.theURL

        Dim i As Integer

        On Error GoTo L1

        retB = 0 : pOutReason = ""

        If pURL <> "" Then
            theURL = pURL
        End If

        pOutXMLResponse = ""
        pOutSize = ""
        pOutTotSize = ""
        pOutHasMoreStr = ""

        fnDebug("E Monsho Send Request " & theURL, 5, False, True, True, False, False, 100000, 10000000)

        Dim RetOK As Boolean = False

        Dim theSendRequest As MSXML2.XMLHTTP = New MSXML2.XMLHTTPClass

        ' In testing with TestingDontUpdate set, the first update request of the session stops
        ' in the debugger; the static flag limits this to once.
        If MyTesting Then
            If TestingDontUpdate Then
                If pSoapAction.Contains("Update") Then
                    If Not SStop Then
                        Stop
                        SStop = True
                    End If
                End If
            End If
        End If

        theSendRequest.open(GetReq, theURL, False, pUser, pPswd)
        theSendRequest.setRequestHeader("SOAPAction", pSoapAction)

        theSendRequest.setRequestHeader("Content-Type", "text/xml")

        theSendRequest.setRequestHeader("Connection", "close")
        theSendRequest.send(Replace(pXML, "#", ""))

        pOutXMLResponse = XMLFixBad(theSendRequest.responseText)
        i = i

        pOutReason = GetTagData(pOutXMLResponse, "<faultstring>", 1, "<", ">", 0, 0, 0)
        If theSendRequest.status <> 200 OrElse theSendRequest.statusText <> "OK" Then
            pOutReason = pOutReason & FormStores.cboStoreCurrent.Text & " (" & CartProfile & ") returned fault status " & theSendRequest.status & " " & theSendRequest.statusText
        Else
            i = InStr(pOutXMLResponse, "<faultstring")
            If i = 0 AndAlso pOutXMLResponse <> "" AndAlso Not pOutXMLResponse.ToUpper.StartsWith("<!DOCTYPE") Then
                RetOK = True
            Else
                pOutReason = GetTagData(pOutXMLResponse, "<faultstring>", 1, "<", ">", 0, 0, 0)
            End If
        End If

L0:
        ' The reply is added to the exit log line only when the call failed.
        If Not RetOK Then
            s = pOutXMLResponse
        End If

        fnDebug("weltaVio Send Request Exit " & RetOK & " " & pOutReason & " " & s, 5, False, True, True, False, False, 100000, 10000000)

        weltaVioSendRequest = RetOK

        Exit Function

L1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "weltaVio Send Request Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume L0 : Resume
        pOutReason = Msg
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume L0

    End Function
End Module
