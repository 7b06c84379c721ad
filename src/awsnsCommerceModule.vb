' Builds SOAP requests for the Network Solutions commerce API, posts them with MSXML2.XMLHTTP and
' reads each reply by plain string searches. NetSolDoAuth drives NetSolSendRequest through steps 0
' to 2 (user-key request, browser login, token request), and DoNetSolResponse picks the login URL,
' user key and token out of the replies. NetSolGet adds order filters to a ReadOrder template,
' saves each page to a numbered XML file, converts them to a tdt file, and can add a ManufName
' column from product and manufacturer lookups. nsCommerceDoUpload1Item finds one item's product
' ID and sends its stock quantity. Module fields carry the token, keys, filter values and step
' number between these calls.
Option Explicit On

Module awsnsCommerceModule
    Private Const x As String = ""
    ''' <summary>
    ''' Column name for the product ID, taken from the map by GetOthMapNm in
    ''' nsCommerceDoUpload1Item; when it is empty the upload stops with a reason.
    ''' </summary>
    Private NSProductIDOthName As String
    ''' <summary>
    ''' Column name for the inventory item; the text after its last colon becomes the field name in
    ''' the product lookup of nsCommerceDoUpload1Item.
    ''' </summary>
    Private NSInvItemOthName As String
    ''' <summary>
    ''' Product IDs seen during NetSolGet's ManufName pass; index i here pairs with index i in
    ''' NSManufNMAR, so a product already looked up is not requested again within that run.
    ''' </summary>
    Private NSProductIDAR() As String
    ''' <summary>
    ''' Manufacturer names parallel to NSProductIDAR; an empty entry means the lookup has not yet
    ''' produced a name.
    ''' </summary>
    Private NSManufNMAR() As String
    ''' <summary>
    ''' Number of filled slots in the two cache arrays; new products go into slot NSProdNdx, which
    ''' then grows by one.
    ''' </summary>
    Private NSProdNdx As Integer
    ''' <summary>
    ''' Cache slot of the row being processed, or -3 when the product is not cached yet.
    ''' </summary>
    Private ThisNSProdNdx As Integer

    Public Const nsCommerceXMLModule As String = "XMLSoap2tdtNP.exe"
    Public Const nsCommerceTemplate As String = "nsCommerceTemplate.xml"
    ''' <summary>
    ''' User token placed in the UserToken header element by DoNSRep; filled on demand from
    ''' GetAuthCode on the store's auth code, or replaced by the uppercased token read from a reply
    ''' in DoNetSolResponse.
    ''' </summary>
    Public NSToken As String
    ''' <summary>
    ''' Product ID that DoNSRep puts into %productid%; set per row in NetSolGet and per item in
    ''' nsCommerceDoUpload1Item.
    ''' </summary>
    Private nsProductID As String
    ''' <summary>
    ''' Upper limit of NetSolGet's page loop; it is set to 9999, so the loop really stops when
    ''' HasMore is false, a send fails or this limit is reached.
    ''' </summary>
    Private NSNoOfPages As Integer
    ''' <summary>
    ''' Running record start, moved forward by NSRespMaxOrdersPer after each saved page.
    ''' </summary>
    Private NSRespStartRec As Integer
    Private NSRespMaxOrdersPer As Integer
    Private RespTotalCnt As Integer
    ''' <summary>
    ''' Text of the reply's Message element, kept in MessageData and added to the failure messages
    ''' DoNetSolResponse shows.
    ''' </summary>
    Const MessageTag As String = "<Message>"
    Dim MessageData As String
    Private Const NSTokenKW As String = "%token%"
    Private Const ISsigKW As String = "%sig%"
    Private Const IStsKW As String = "%timestamp%"
    Private Const ISAppIDKW As String = "%appid%"
    Private Const ISNameKW As String = "%name%"
    Private Const NSFilterFldKW As String = "%filterfld%"
    Private Const NSFilterOpKW As String = "%filterop%"
    Private Const NSFilterValKW As String = "%filterval%"
    ''' <summary>
    ''' Value for the OrClause attribute of each FilterList, either "true" or "false";
    ''' NetSolHouseKeeper and each filter choice in NetSolGet reset it before use.
    ''' </summary>
    Private NSOrClause As String
    Private Const NSOrclauseKW As String = "%orclause%"
    ''' <summary>
    ''' One FilterList element; NSWhereRep fills its four keywords from NSOrClause, NSFilterFld,
    ''' NSFilterOP and NSFilterVal, and NetSolGet concatenates one copy per condition.
    ''' </summary>
    Private Const NSFilterCon As String = "<urn:FilterList OrClause=""%orclause%""><urn:Field>%filterfld%</urn:Field><urn:Operator>%filterop%</urn:Operator><urn:ValueList>%filterval%</urn:ValueList></urn:FilterList>"
    ''' <summary>
    ''' Current filter field, operator and value; these must be set before each NSWhereRep call,
    ''' because that call reads them directly.
    ''' </summary>
    Private NSFilterVal, NSFilterOP, NSFilterFld As String


    ''' <summary>
    ''' Certificate and application name that DoNSRep places in the Certificate and Application
    ''' header elements of every request.
    ''' </summary>
    Public Const NetSolCertificate As String = "YOUR_NETSOL_CERTIFICATE"
    Public Const NetSolAppName As String = "LorveTorShoppingCartIntegrator"
    Const ApplNameKW As String = "%applname%"


    Const CreateDateTimeBeginKW As String = "%createDateTimeBeging%"
    Const StatusUpdateDateTimeBeginKW As String = "%statusUpdateDateTimeBeging%"
    Const CreateDateTimeEndKW As String = "%createDateTimeEndg%"
    Const StatusUpdateDateTimeEndKW As String = "%statusUpdateDateTimeEndg%"
    Const DetailLevelKW As String = "%detailLevel%"
    Const NSUserKeyWK As String = "%userkey%"
    ''' <summary>
    ''' User key read from the step 1 reply in DoNetSolResponse; DoNSRep puts it into %userkey% of
    ''' the token request.
    ''' </summary>
    Public NSUserKey As String
    ''' <summary>
    ''' Login address read from the LoginUrl element of the step 1 reply; step 1 checks it with
    ''' NSIsWebURL and opens it in a browser.
    ''' </summary>
    Public NSLoginURL As String
    ''' <summary>
    ''' Counter appended to debug file names when MyTesting is on.
    ''' </summary>
    Dim XMLDebCnt As Integer


    ''' <summary>
    ''' Closing Body and Envelope tags, appended after NSUpdateInventoryCon because that body piece
    ''' leaves them open.
    ''' </summary>
    Private Const NSEndingCon As String = "</soapenv:Body></soapenv:Envelope>"
    ''' <summary>
    ''' Envelope and credential header alone; the product, manufacturer and inventory body pieces
    ''' below are appended to it before DoNSRep runs.
    ''' </summary>
    Private Const NSHeaderCon As String = "<?xml version=""1.0"" encoding=""utf-8""?><soapenv:Envelope xmlns:soapenv=""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:urn=""urn:networksolutions:apis""><soapenv:Header><urn:SecurityCredential><urn:Application>%applname%</urn:Application><urn:Certificate>%DevlKeyKW%</urn:Certificate><urn:UserToken>%token%</urn:UserToken></urn:SecurityCredential></soapenv:Header>"


    ''' <summary>
    ''' Step 0 request: a GetUserKeyRequest with an empty UserKey, whose reply carries the login URL
    ''' and the user key.
    ''' </summary>
    Private Const NSAuth1Con As String = "<?xml version=""1.0"" encoding=""utf-8""?><soapenv:Envelope xmlns:soapenv=""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:urn=""urn:networksolutions:apis""><soapenv:Header><urn:SecurityCredential><urn:Application>%applname%</urn:Application><urn:Certificate>%DevlKeyKW%</urn:Certificate><urn:UserToken>%token%</urn:UserToken></urn:SecurityCredential></soapenv:Header><soapenv:Body><urn:GetUserKeyRequest><urn:UserKey /></urn:GetUserKeyRequest></soapenv:Body></soapenv:Envelope>"
    ''' <summary>
    ''' Step 2 request: sends the user key in %userkey% to obtain the user token.
    ''' </summary>
    Private Const NSGetToken As String = "<?xml version=""1.0"" encoding=""utf-8""?><soapenv:Envelope xmlns:soapenv=""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:urn=""urn:networksolutions:apis""><soapenv:Header><urn:SecurityCredential><urn:Application>%applname%</urn:Application><urn:Certificate>%DevlKeyKW%</urn:Certificate><urn:UserToken>%token%</urn:UserToken></urn:SecurityCredential></soapenv:Header><soapenv:Body><urn:GetUserTokenRequest><urn:UserToken><urn:UserKey>%userkey%</urn:UserKey></urn:UserToken></urn:GetUserTokenRequest></soapenv:Body></soapenv:Envelope>"

    Dim DT1970 As Date
    Dim DT1970GMT As Date
    Dim GMTDateNow As Date
    ''' <summary>
    ''' Step number shared by NetSolSendRequest and DoNetSolResponse: 1 means the reply holds the
    ''' login URL and user key, 3 means it holds the token, 10 and others mean an ordinary data
    ''' reply.
    ''' </summary>
    Dim WhereWeAt As Integer
    ''' <summary>
    ''' Credentials and address passed to XMLHTTP.Open: MyUser is the trimmed token, MyPW is fixed
    ''' at "-x", and MyURL is the post address.
    ''' </summary>
    Private MyPW As String
    Private MyURL As String
    Dim MyUser As String
    ''' <summary>
    ''' Page number, page size, page count and total read from each reply by DoNetSolResponse.
    ''' </summary>
    Dim PageNoLng As Integer
    Dim PagesLng As Integer
    Dim PerPageLng As Integer
    Dim TotalCntLng As Integer
    ''' <summary>
    ''' Pages joined by DoNetSolResponse; MyPageCntLng counts pages and fills %pageNo%, MyPageMaxLng
    ''' (200) caps how many are joined, and EndPagePtrLng marks where the next page is joined in.
    ''' </summary>
    Dim XMLAll As String
    Dim MyPageCntLng As Integer
    Dim MyPageMaxLng As Integer
    Dim EndPagePtrLng As Integer
    Const PageCon As String = "<Page>"
    Const PagesCon As String = "pages="
    Const PerPageCon As String = "<Size>"
    Const TotalCon As String = "<TotalSize>"
    Const EndPageTag As String = "</invoices>"
    Const StartTag As String = "<invoice>"
    ''' <summary>
    ''' ReadOrder template for NetSolGet, either read from a file by NetSolHouseKeeper or taken from
    ''' NSReadOrderCon.
    ''' </summary>
    Private NSReadOrderUse As String
    Private Const WhereDataKW As String = "%wheredata%"
    ''' <summary>
    ''' Full ReadOrder request; %wheredata% gets the FilterList elements from NetSolGet, and
    ''' %pageNo% is replaced with MyPageCntLng in NetSolSendRequest, while NetSolGet also hands that
    ''' count to DoNSRep as the page number.
    ''' </summary>
    Private Const NSReadOrderCon As String = "<?xml version=""1.0"" encoding=""utf-8""?><soapenv:Envelope xmlns:soapenv=""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:urn=""urn:networksolutions:apis""><soapenv:Header><urn:SecurityCredential><urn:Application>%applname%</urn:Application><urn:Certificate>%DevlKeyKW%</urn:Certificate><urn:UserToken>%token%</urn:UserToken></urn:SecurityCredential></soapenv:Header><soapenv:Body><urn:ReadOrderRequest><urn:DetailSize>Large</urn:DetailSize><urn:PageRequest><urn:Page>%pageNo%</urn:Page><urn:Size>%pageSize%</urn:Size></urn:PageRequest>%wheredata%</urn:ReadOrderRequest></soapenv:Body></soapenv:Envelope>"

    ''' <summary>
    ''' Product read body, filtered by ProductID equal to %productid%; nsCommerceDoUpload1Item swaps
    ''' the "&gt;ProductID&lt;" field name to search by the item field instead.
    ''' </summary>
    Private Const nsReadProductCon As String = "<soapenv:Body><urn:ReadProductRequest><urn:DetailSize>Medium</urn:DetailSize><urn:FilterList><urn:Field>ProductID</urn:Field><urn:ValueList>%productid%</urn:ValueList><urn:Operator>Equal</urn:Operator></urn:FilterList></urn:ReadProductRequest></soapenv:Body></soapenv:Envelope>"
    ''' <summary>
    ''' Manufacturer read body; %manufid% is filled from CommonFields.ManufID by DoNSRep.
    ''' </summary>
    Private Const nsReadManufCon As String = "<soapenv:Body><urn:ReadManufacturerRequest><urn:DetailSize>Small</urn:DetailSize><urn:FilterList><urn:Field>ManufacturerID</urn:Field><urn:Operator>Equal</urn:Operator><urn:ValueList>%manufid%</urn:ValueList></urn:FilterList></urn:ReadManufacturerRequest></soapenv:Body></soapenv:Envelope>"

    ''' <summary>
    ''' Inventory update body carrying %productid% and %qtyoh%; callers put NSHeaderCon in front and
    ''' NSEndingCon after it.
    ''' </summary>
    Private Const NSUpdateInventoryCon As String = "<soapenv:Body><UpdateInventoryRequest xmlns=""urn:networksolutions:apis""><Inventory ProductId=""%productid%""><QtyInStock Adjustment=""false"">%qtyoh%</QtyInStock></Inventory></UpdateInventoryRequest>"

    ''' <summary>
    ''' Fills the module keywords in pXML and returns the result. The innermost Replace runs first,
    ''' so the certificate, application name, token, user key, manufacturer ID, product ID and
    ''' OrClause are placed in that order, and any literal "%%" left over is removed last. For
    ''' example, with nsProductID "345", "&lt;urn:ValueList&gt;%productid%&lt;/urn:ValueList&gt;"
    ''' becomes "&lt;urn:ValueList&gt;345&lt;/urn:ValueList&gt;". On an error the handler logs it
    ''' and the function returns Nothing.
    ''' </summary>
    Public Function DoNSRep(ByVal pXML As String, Optional ByVal pPageNo As String = "") As String
        On Error GoTo L0
        Dim aHold As String = pXML

        ' Gets the token on first use so the header never goes out with an empty UserToken when an
        ' auth code is stored.
        If NSToken = "" Then
            NSToken = _
                GetAuthCode(frmMain.txtAuthCode(ThisStoreNdx).Text, -2, -4, "")
        End If
        aHold = Replace( _
            Replace( _
            Replace( _
            Replace( _
            Replace( _
            Replace( _
            Replace( _
            Replace( _
            aHold, "%DevlKeyKW%", awsnsCommerceModule.NetSolCertificate), _
            awsnsCommerceModule.ApplNameKW, awsnsCommerceModule.NetSolAppName), _
            awsnsCommerceModule.NSTokenKW, NSToken), _
            NSUserKeyWK, NSUserKey), _
            "%manufid%", CommonFields.ManufID), _
            "%productid%", nsProductID), _
            NSOrclauseKW, NSOrClause), _
            "%%", "")

        ' The text is then passed with pPageNo to XMLGeneral.XMLGenReplaceKW, and its output is
        ' what is returned.
        aHold = XMLGeneral.XMLGenReplaceKW(aHold, False, pPageNo)

        DoNSRep = aHold
        Exit Function
L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Net Sol XML Replace Err=" & Ern _
        & " Hex(" & Hex(Ern) & ") " & Erd
        ' In testing mode Stop breaks into the debugger and Resume retries the failing statement;
        ' otherwise the error goes to the log handler.
        If MyTesting Then Stop : Resume
        ErrorLogHandling.DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg,
                                "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No,
                                False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function
    Private Function NSIsWebURL(ByVal pURL As String) As Boolean
        Dim LoginUri As System.Uri = Nothing
        If System.Uri.TryCreate(Trim(pURL), System.UriKind.Absolute, LoginUri) Then
            Return LoginUri.Scheme = System.Uri.UriSchemeHttps OrElse LoginUri.Scheme = System.Uri.UriSchemeHttp
        End If
        Return False
    End Function
    ''' <summary>
    ''' Returns the trimmed text starting at the first ":BODY" (found case-insensitively), or ""
    ''' when there is none, so logged requests leave out the header that holds the certificate and
    ''' token.
    ''' </summary>
    Private Function NSLogBody(ByVal pXML As String) As String
        Dim BodyNdx As Integer = InStr(UCase(pXML), ":BODY")
        If BodyNdx > 0 Then
            Return Trim(Mid(pXML, BodyNdx))
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Resets NSOrClause to "false" and picks the ReadOrder template: the whole content of the file
    ''' named under XML/TransAdd in the XML path settings when GetNameFromHierachy finds it,
    ''' otherwise NSReadOrderCon. NetSolGet and nsCommerceDoUpload1Item call this first.
    ''' </summary>
    Private Sub NetSolHouseKeeper()
        NSOrClause = "false"
        Dim xmlIn As String
        If GetNameFromHierachy(xmlIn, XMLPath, "XML", "TransAdd", "") Then

            Dim HoldErrorStr As String = "NetSolHouseKeeper, XML " & xmlIn
            fnDebug(HoldErrorStr, 5, False, True, True, False, False, 100000, 10000000)

            ' The file is read in one go, and its full text is used as the template with no check
            ' of its content.
            PubTextStream = SysFileObj.GetFile(xmlIn).OpenAsTextStream(Scripting.IOMode.ForReading, Scripting.Tristate.TristateFalse)
            NSReadOrderUse = PubTextStream.ReadAll

            PubTextStream.Close()
            PubTextStream = Nothing
            ' Logs the body of the request currently held in awsChannelAdvisorsStuff.XMLRequest,
            ' which is not the template just read.
            Dim HoldErrorStr1 As String = "NetSolHouseKeeper, Using XML=" & NSLogBody(awsChannelAdvisorsStuff.XMLRequest)
            fnDebug(HoldErrorStr1, 5, False, True, True, False, False, 100000, 10000000)
        Else
            NSReadOrderUse = NSReadOrderCon
        End If
    End Sub
    ''' <summary>
    ''' Posts one SOAP request and parses the reply. If a request is already set and pGetToken is
    ''' False, the step becomes 10 and the request goes out as given; otherwise the step picks the
    ''' request: 0 builds NSAuth1Con, 1 opens the login page and returns True without posting, and 2
    ''' builds NSGetToken. The reply is stored in XMLResponse with line breaks between tags and
    ''' checked by DoNetSolResponse, and then HasMore, Size and TotalSize are copied to the output
    ''' arguments. It returns False on a cancel, a bad login URL, a blank URL, an empty reply or a
    ''' parse failure.
    ''' </summary>
    Private Function NetSolSendRequest(ByVal pWhereWeAt As String, ByRef pXML As String, ByRef pResponse As String, ByVal pSoapAction As String,
        ByVal pURL As String, Optional ByVal pTransID As String = "", Optional ByVal pBuildArray As Boolean = True,
        Optional ByRef pIDOut As String = "", Optional ByRef pOutNoOfPages As String = "", Optional ByRef pOutHasMoreStr As String = "",
        Optional ByRef pOutSize As String = "", Optional ByRef pOutTotSize As String = "", Optional ByVal pGetToken As Boolean = False,
        Optional ByRef pOutReason As String = "") As Boolean
        '
        Dim XMLPostString As String
        Dim Ndx, ThisCntLng, hKayNdx, HoldKyDd As Integer
        Dim Value, ValueVal, ValueHold, ValueHold1, ValueHold2, ValueHold3 As String
        Dim xmlhttp As New MSXML2.XMLHTTP
        On Error GoTo L2
        ' CInt raises an error for a non-numeric step, which sends control to L2; NetSolGet passes
        ' 10 and NetSolDoAuth passes "0" to "2".
        WhereWeAt = CInt(pWhereWeAt)
        Cursor.Current = Cursors.WaitCursor
        ' pResponse is cleared first, so every False return leaves it empty.
        pResponse = ""
        With frmMain
            .lblMsg.Text = "Starting XML SOAP Send "
            Dim ThisErrorStr As String = ""
            ThisErrorStr = "<?xml version=""1.0"" encoding=""utf-8""?>" & vbCrLf
            ThisErrorStr = ThisErrorStr & "<soapenv:Envelope" & vbCrLf
            ThisErrorStr = ThisErrorStr & "xmlns:soapenv = ""http://schemas.xmlsoap.org/soap/envelope/""" & vbCrLf
            ThisErrorStr = ThisErrorStr & "xmlns:web = ""http://api.channeladvisor.com/webservices/""" & vbCrLf
            ThisErrorStr = ThisErrorStr & "xmlns:ord=""http://api.channeladvisor.com/datacontracts/orders"">" & vbCrLf
            ThisErrorStr = ThisErrorStr & "<soapenv:Header> " & vbCrLf
            ThisErrorStr = ThisErrorStr & "<web:APICredentials> " & vbCrLf
            ThisErrorStr = ThisErrorStr & "<web:DeveloperKey>%DevlKeyKW%</web:DeveloperKey> " & vbCrLf
            ThisErrorStr = ThisErrorStr & "<web:Password>%DevlPwdKW%</web:Password> " & vbCrLf
            ThisErrorStr = ThisErrorStr & "</web:APICredentials> " & vbCrLf
            ThisErrorStr = ThisErrorStr & "</soapenv:Header>" & vbCrLf
            ThisErrorStr = ThisErrorStr & "<soapenv:Body>" & vbCrLf
            ThisErrorStr = ThisErrorStr & "<web:GetOrderList>" & vbCrLf
            ThisErrorStr = ThisErrorStr & "<web:accountID>%AccntIdKW%</web:accountID>" & vbCrLf & vbCrLf
            ThisErrorStr = ThisErrorStr & "<ord:DetailLevel>%detailLevel%</ord:DetailLevel>" & vbCrLf & vbCrLf
            ThisErrorStr = ThisErrorStr & "<ord:OrderIDList>" & vbCrLf
            ThisErrorStr = ThisErrorStr & "%%</ord:OrderIDList>" & vbCrLf
            ThisErrorStr = ThisErrorStr & "</soapenv:Body>" & vbCrLf
            ThisErrorStr = ThisErrorStr & "</soapenv:Envelope>"

            ' XMLRequest takes pXML here; NetSolDoAuth passes "", which leaves it empty so the
            ' step Select below builds the request.
            awsChannelAdvisorsStuff.XMLRequest = pXML
        End With
        If NSToken = "" Then
            NSToken = _
                GetAuthCode(frmMain.txtAuthCode(ThisStoreNdx).Text, -2, -4, "")
        End If
        ' The token doubles as the HTTP user name passed to Open.
        XMLPostString = NSToken
        MyUser = Trim(XMLPostString)
        MyURL = pSoapAction
        MyURL = pURL '

        MyPW = "-x"
        ' Data calls (a request set, no token wanted) skip the authorization steps and send as
        ' step 10.
        If awsChannelAdvisorsStuff.XMLRequest <> "" And pGetToken = False Then
            WhereWeAt = 10
        Else
            Select Case WhereWeAt

                ' Step 0: falls back to the store base URL, asks for the user key, and moves the
                ' step to 1 so DoNetSolResponse reads LoginUrl and UserKey from the reply.
                Case 0
                    If MyURL = "" Then
                        MyURL = frmMain.txtBaseURL(ThisStoreNdx).Text
                    End If
                    awsChannelAdvisorsStuff.XMLRequest = NSAuth1Con
                    WhereWeAt = 1
                    frmMain.lblMsg.Text = "Requesting API Authorization - Network Solutions Super Admin Creditials required "
                    retB = MsgBox(frmMain.lblMsg.Text & ". Continue?", MsgBoxStyle.YesNo)
                    ' Answering No returns False with "User Cancelled " as the reason.
                    If retB = MsgBoxResult.No Then
                        pOutReason = "User Cancelled "
                        Exit Function
                    End If

                ' Step 1: opens NSLoginURL through ShellExecute for the user to log in, waits for
                ' a Yes, and returns True without an HTTP post; the caller's next call runs step
                ' 2.
                Case 1
                    MyURL = NSLoginURL
                    If NSIsWebURL(MyURL) = False Then
                        pOutReason = "Login URL is not a web address "
                        fnDebug("Net Sol Send Request " & pOutReason & MyURL, 5, False, True, True, False, False, 100000, 10000000)
                        Exit Function
                    End If
                    frmMain.lblMsg.Text = "Please login to your NetWork Solutions account as the Super User to authorize. Hit Yes after the authorization acceptance message comes back from Network Solutions, no to cancelHit Yes to continue, no to cancel"
                    fnDebug(frmMain.lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000)
                    retB = ShellExecute(0, Nothing, MyURL, Nothing, LorveTorPath, 1)
                    retB = MsgBox(frmMain.lblMsg.Text, MsgBoxStyle.YesNo)
                    If retB = MsgBoxResult.No Then
                        pOutReason = "User declined"
                        Exit Function
                    End If
                    WhereAT = "2"
                    Return True

                ' Step 2: DoNSRep puts NSUserKey into the token request, and the step becomes 3 so
                ' DoNetSolResponse reads the token.
                Case 2
                    awsChannelAdvisorsStuff.XMLRequest = DoNSRep(NSGetToken)
                    WhereWeAt = WhereWeAt + 1

                ' Steps 3 to 8 and any others add nothing here and send the request already in
                ' XMLRequest.
                Case 3 To 8

                Case Else
            End Select
        End If
        ' The page-join state is reset before each post; DoNetSolResponse then joins the pages of
        ' this reply.
        XMLAll = ""
        MyPageMaxLng = 200
        EndPagePtrLng = 1

        If MyURL = "" Then
            MsgBox("URL for store " & frmMain.cboStoreCurrent.Text & " is blank ")
            Exit Function
        End If

        ' A synchronous Open (the async flag is False), so Send blocks until the reply arrives or
        ' raises an error.
        xmlhttp.Open("POST", MyURL, False, MyUser, MyPW)
        xmlhttp.SetRequestHeader("Content-Type", "text/xml")
        xmlhttp.SetRequestHeader("Connection", "close") '22
        ' If no request was set, the caller's pXML is sent.
        If awsChannelAdvisorsStuff.XMLRequest = "" Then
            awsChannelAdvisorsStuff.XMLRequest = pXML
        End If

        Dim NSDoc As MSXML2.DOMDocument40 = New MSXML2.DOMDocument40
        ' Puts the page counter into %pageNo% and runs DoNSRep again for any keywords still
        ' present; for example, MyPageCntLng 1 gives "<urn:Page>1</urn:Page>".
        Value = Replace(awsChannelAdvisorsStuff.XMLRequest, "%pageNo%", CStr(MyPageCntLng))
        If Value <> "" Then
            Value = DoNSRep(Value)
        End If
        Dim XMLNoRep As String = Value
        ' All CR and LF characters are removed, so the posted body is one line.
        Value = Trim(Replace(Replace(Replace(Value, vbCrLf, ""), vbCr, ""), vbLf, ""))
        If MyTesting Then
            XMLDeb(Value, False, "", "", "XMLDebReq" & CStr(XMLDebCnt))
        End If
        If Value <> "" Then
            Dim MyValue As String = Value
            ' Only the part from ":BODY" on is logged, leaving the credential header out of the
            ' debug log.
            Ndx = InStr(UCase(MyValue), ":BODY")
            If Ndx > 0 Then
                MyValue = Trim(Mid(MyValue, Ndx))
            End If


            fnDebug("Net Sol Send Request Sending " & MyValue, 5, False, True, True, False, False, 100000, 10000000)
        Else
            fnDebug("Net Sol Send Request Sending Null data to " & MyURL, 5, False, True, True, False, False, 100000, 10000000)
        End If
        xmlhttp.Send(Value)

        awsChannelAdvisorsStuff.XMLResponse = xmlhttp.responseText
        If MyTesting Then
            XMLDeb(awsChannelAdvisorsStuff.XMLResponse, False, "", "", "XMLDebResp" & CStr(XMLDebCnt))
        End If
        ' A line break goes between every pair of adjacent tags, for example "<a><b>" becomes
        ' "<a>" CRLF "<b>"; DoNetSolResponse strips them again before reading the login URL and
        ' user key.
        awsChannelAdvisorsStuff.XMLResponse = Replace(awsChannelAdvisorsStuff.XMLResponse, "><", ">" & vbCrLf & "<")

        ' An empty reply returns False with "Null Response " as the reason.
        If awsChannelAdvisorsStuff.XMLResponse = "" Then
            pOutReason = "Null Response "
            Exit Function
        End If

        ' A False from DoNetSolResponse passes its pOutReason back to the caller.
        If DoNetSolResponse(awsChannelAdvisorsStuff.XMLResponse, pIDOut, pBuildArray, , pOutReason) = False Then
            Exit Function
        End If

        ValueHold = "<NoOfPages"
        ' HasMore, Size and TotalSize are read by GetTagData; NetSolGet ends its page loop when
        ' HasMore reads "false".
        pOutHasMoreStr = GetTagData(awsChannelAdvisorsStuff.XMLResponse, "<HasMore>", 1, "<", ">", 0, 0, 0)
        pOutSize = GetTagData(awsChannelAdvisorsStuff.XMLResponse, PerPageCon, 1, "<", ">", 0, 0, 0)
        pOutTotSize = GetTagData(awsChannelAdvisorsStuff.XMLResponse, TotalCon, 1, "<", ">", 0, 0, 0)

        ' pResponse receives the reply with the added line breaks.
        pResponse = awsChannelAdvisorsStuff.XMLResponse

        NetSolSendRequest = True
L1:
        Exit Function
' The error path restores the cursor, logs the error and resumes at L1, so the function returns
' False; on the normal path DoNetSolResponse resets the cursor when it reaches its end.
L2:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Net Sol Send Requst Err=" & Ern _
        & " hex(" & Hex(Ern) & ") " & Erd
        Cursor.Current = Cursors.Default
        If MyTesting Then Stop : Resume
        ErrorLogHandling.DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg & vbTab & Msg,
                                "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No,
                                False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume L1
    End Function
    ''' <summary>
    ''' Checks a reply according to WhereWeAt and saves what it carries: the login URL and user key
    ''' at step 1, the token at step 3, and a status check plus any refreshed token otherwise. It
    ''' then reads the paging tags, joins the page into XMLAll, and fails on a faultstring or a
    ''' status="fail" attribute. It returns True when no check fails; the step 3 token and the case
    ''' of more pages return early with True.
    ''' </summary>
    Private Function DoNetSolResponse(ByVal pResp As String, ByVal pIDOut As String,
        ByVal pBuildArray As Boolean, Optional ByVal pEndDlm As String = "<",
        Optional ByRef pOutReason As String = "") As Boolean
        'this is input as pResp
        Dim ErrCodeStr, ErrStr As String
        Dim Ndx As Integer
        Dim Value1 As Integer
        Dim ValueO As String
        Dim Value As String
        Dim ValueHold As String
        Dim ValueLCase As String
        Dim ValueVal As String
        Dim XMLClean As String

        Dim xmlhttp As New MSXML2.XMLHTTP
        On Error GoTo L2
        With frmMain
            ValueO = pResp
            ' A lowercase copy lets the faultstring search below ignore case.
            ValueLCase = LCase(ValueO)
            'remove unused data
            XMLClean = Replace(Replace(Replace(Replace(ValueO, vbCrLf, ""), vbCr, ""), vbLf, ""), vbTab, "")

            MessageData = GetTagData(pResp, MessageTag, 1, "<", ">", 0, 0, 0)

            ' Case ValueO always matches, so the WhereWeAt branch below runs for every reply.
            Select Case ValueO
                Case ValueO

                    Select Case WhereWeAt

                        ' Step 1: NSLoginURL is the text from after "<LoginUrl>" up to the next
                        ' pEndDlm ("<" by default), and any missing tag or end returns False.
                        Case 1
                            Ndx = InStr(XMLClean, "<LoginUrl>")
                            If Ndx = 0 Then
                                Exit Function
                            End If
                            Ndx = Ndx + Len("<LoginUrl>")
                            Value1 = InStr(Ndx, XMLClean, pEndDlm)
                            If Value1 = 0 Then
                                Exit Function
                            End If
                            NSLoginURL = Mid(XMLClean, Ndx, Value1 - Ndx)

                            ' The key sits in a nested element, so the first "<UserKey>" (the
                            ' wrapper) is skipped and the value follows the second; for example,
                            ' "<UserKey><UserKey>K1</UserKey>" gives NSUserKey "K1".
                            Ndx = InStr(XMLClean, "<UserKey>")
                            If Ndx = 0 Then
                                Exit Function
                            End If
                            Ndx = Ndx + Len("<UserKey>")

                            Ndx = InStr(Ndx, XMLClean, "<UserKey>")
                            If Ndx = 0 Then
                                Exit Function
                            End If
                            Ndx = Ndx + Len("<UserKey>")

                            Value1 = InStr(Ndx, XMLClean, pEndDlm)
                            If Value1 = 0 Then
                                Exit Function
                            End If
                            NSUserKey = Mid(XMLClean, Ndx, Value1 - Ndx)

                        ' Step 4 checks nothing here and goes on to the paging and fault checks.
                        Case 4

                        ' Step 3, the token reply: a Status other than SUCCESS (in any case) shows
                        ' and logs "Get Token Failed" with the Message text and returns False with
                        ' that reason.
                        Case 3
                            ValueO = awsChannelAdvisorsStuff.XMLResponse

                            Ndx = InStr(ValueO, "<Status>")
                            If Ndx > 0 Then
                                Ndx = Ndx + Len("<Status>")
                                Value1 = InStr(Ndx, ValueO, pEndDlm)
                                If Value1 > 0 Then
                                    Value = UCase(Mid(ValueO, Ndx, Value1 - Ndx))
                                    If Value <> "SUCCESS" Then
                                        Msg = "Get Token Failed " & MessageData
                                        .lblMsg.Text = Msg
                                        pOutReason = .lblMsg.Text
                                        fnDebug("Do Net Sol Response Failure " & awsChannelAdvisorsStuff.XMLResponse, 5, False, True, True, False, False, 100000, 10000000)
                                        ErrorLogHandling.DoErrorsNoReturn(.lblMsg.Text, "ERROR" & vbTab & .lblMsg.Text,
                                            "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No,
                                            False, False, True, MsgBoxResult.Ok, True, Nothing)

                                        Exit Function

                                    End If
                                End If
                            End If

                            ' A faultcode only updates the label and the log; parsing goes on to
                            ' look for a token.
                            Ndx = InStr(ValueO, "<faultcode>")
                            If Ndx > 0 Then
                                Ndx = Ndx + Len("<faultcode>")
                                Value1 = InStr(Ndx, ValueO, pEndDlm)
                                If Value1 > 0 Then
                                    Value = UCase(Mid(ValueO, Ndx, Value1 - Ndx))
                                    Msg = "Get Token2 Failed " & Mid(ValueO, Ndx)
                                    .lblMsg.Text = Msg
                                    fnDebug("Do Net Sol Response Failure " & awsChannelAdvisorsStuff.XMLResponse, 5, False, True, True, False, False, 100000, 10000000)
                                End If
                            End If

                            ' The token is the text after the second "<UserToken>", uppercased,
                            ' then written to the store's auth code box and checked by
                            ' DoAuthCodeValidate, whose result does not change the flow.
                            Ndx = InStr(ValueO, "<UserToken>")
                            If Ndx > 0 Then
                                Ndx = Ndx + Len("<UserToken>")
                                Ndx = InStr(Ndx, ValueO, "<UserToken>")
                                If Ndx > 0 Then
                                    Ndx = Ndx + Len("<UserToken>")
                                    Value1 = InStr(Ndx, ValueO, pEndDlm)
                                    If Value1 > 0 Then

                                        NSToken = UCase(Mid(ValueO, Ndx, Value1 - Ndx))

                                        ' MainComplete is False while the auth code box is set and
                                        ' validated, then set back to True.
                                        MainComplete = False
                                        frmMain.txtAuthCode(ThisStoreNdx).Text = NSToken
                                        If DoAuthCodeValidate(ThisStoreNdx) = False Then
                                            Ndx = Ndx
                                        End If


                                        MainComplete = True
                                        If NSToken <> "" Then

                                            ' When a token was read, the Expiration text is added
                                            ' to the message and the function returns True at
                                            ' once, skipping the paging and fault checks below.
                                            ValueO = GetTagData(awsChannelAdvisorsStuff.XMLResponse, "<Expiration>", 1, "<", ">", 0, 0, 0)
                                            If ValueO <> "" Then
                                                ValueO = "Will Expire on " & ValueO
                                            End If

                                            frmMain.lblMsg.Text = _
                                                "Network Solutions API User Token Created - Please save the Settings " & _
                                                ValueO
                                            WhereAT = "10"
                                            Return True
                                        End If
                                    End If
                                End If
                            End If

                        ' Any other step: a Status other than SUCCESS puts "Get Failed" on both
                        ' forms and returns False without setting pOutReason.
                        Case Else

                            ValueO = awsChannelAdvisorsStuff.XMLResponse

                            Ndx = InStr(ValueO, "<Status>")
                            If Ndx > 0 Then
                                Ndx = Ndx + Len("<Status>")
                                Value1 = InStr(Ndx, ValueO, pEndDlm)
                                If Value1 > 0 Then
                                    Value = UCase(Mid(ValueO, Ndx, Value1 - Ndx))
                                    If Value <> "SUCCESS" Then
                                        Msg = "Get Failed " & MessageData
                                        .lblMsg.Text = Msg
                                        frmWebDownLoad.lblMsg.Text = .lblMsg.Text
                                        fnDebug("Do Net Sol Response Failure " & awsChannelAdvisorsStuff.XMLResponse, 5, False, True, True, False, False, 100000, 10000000)
                                        Exit Function

                                    End If
                                End If
                            End If

                            ' A reply that carries a user token also replaces NSToken and the
                            ' stored auth code, just as at step 3.
                            Ndx = InStr(ValueO, "<UserToken>")
                            If Ndx > 0 Then
                                Ndx = Ndx + Len("<UserToken>")
                                Ndx = InStr(Ndx, ValueO, "<UserToken>")
                                If Ndx > 0 Then
                                    Ndx = Ndx + Len("<UserToken>")
                                    Value1 = InStr(Ndx, ValueO, pEndDlm)
                                    If Value1 > 0 Then

                                        NSToken = UCase(Mid(ValueO, Ndx, Value1 - Ndx))

                                        frmMain.txtAuthCode(ThisStoreNdx).Text = NSToken
                                        If DoAuthCodeValidate(ThisStoreNdx) = False Then
                                            Ndx = Ndx
                                        End If


                                    End If
                                End If
                            End If

                            Ndx = InStr(ValueO, "<Expiration>")
                            If Ndx > 0 Then
                                Ndx = Ndx + Len("<Expiration>")
                                Value1 = InStr(Ndx, ValueO, pEndDlm)
                                If Value1 > 0 Then
                                    Value = UCase(Mid(ValueO, Ndx, Value1 - Ndx))
                                End If
                            End If

                    End Select

            End Select

            ' Paging is handled only when the reply has a Page element. The page number is read up
            ' to the next ">", and Val stops at the first non-digit, so "<Page>1</Page>" gives
            ' "1</Page" and then 1.
            Ndx = InStr(ValueO, PageCon)
            If Ndx > 0 Then
                If MyTesting Then
                    XMLDeb(ValueO, False, "", "", "")
                End If
                Ndx = Ndx + Len(PageCon)
                Value1 = InStr(Ndx, ValueO, ">")
                PageNoLng = Val(Mid(ValueO, Ndx, Value1 - Ndx))
                ' Size is read up to pEndDlm; for example, "<Size>50</Size>" gives 50.
                Ndx = InStr(ValueO, PerPageCon)
                If Ndx > 0 Then
                    Ndx = Ndx + Len(PerPageCon)
                    Value1 = InStr(Ndx, ValueO, pEndDlm)
                    PerPageLng = Val(Mid(ValueO, Ndx, Value1 - Ndx))
                End If
                Ndx = InStr(ValueO, PagesCon)
                If Ndx > 0 Then
                    Ndx = Ndx + Len(TotalCon)
                    Value1 = InStr(Ndx, ValueO, pEndDlm)
                    PagesLng = Val(Mid(ValueO, Ndx, Value1 - Ndx))
                End If

                ' TotalSize is read the same way; for example, "<TotalSize>120</TotalSize>" gives
                ' 120.
                Ndx = InStr(ValueO, TotalCon)
                If Ndx > 0 Then
                    Ndx = Ndx + Len(TotalCon)
                    Value1 = InStr(Ndx, ValueO, pEndDlm)
                    TotalCntLng = Val(Mid(ValueO, Ndx, Value1 - Ndx))
                End If

                ' Pages past MyPageMaxLng (200) are counted but no longer joined into XMLAll.
                MyPageCntLng = MyPageCntLng + 1
                If MyPageCntLng > MyPageMaxLng Then
                    Ndx = Ndx
                Else
                    ' The first page is taken whole, and EndPagePtrLng becomes the position of
                    ' "</invoices>" in it, or 0 when it is absent.
                    If XMLAll = "" Then
                        XMLAll = Left(XMLAll, EndPagePtrLng) & ValueO
                        If EndPagePtrLng = 0 Then
                            EndPagePtrLng = 1
                        End If
                        EndPagePtrLng = InStr(EndPagePtrLng, XMLAll, EndPageTag)
                    Else
                        ' A later page is cut to start at its first "<invoice>" and placed after
                        ' the first EndPagePtrLng characters of XMLAll, and the pointer is then
                        ' searched again from its old position.
                        Ndx = InStr(ValueO, StartTag)
                        If Ndx > 0 Then
                            ValueO = Mid(ValueO, Ndx)
                        End If
                        XMLAll = Left(XMLAll, EndPagePtrLng) & ValueO
                        If EndPagePtrLng = 0 Then
                            EndPagePtrLng = 1
                        End If
                        EndPagePtrLng = InStr(EndPagePtrLng, XMLAll, EndPageTag)
                    End If
                    ' When the reply's page number is below the page count, control jumps to L0
                    ' and returns True, skipping the fault and status checks.
                    If PageNoLng < PagesLng Then
                        GoTo L0
                    End If
                End If
            End If
            ' Replies over 65000 characters are cut to their first 30000 and last 1000 characters
            ' around a separator line; for example, a 70000-character reply keeps 31000 characters
            ' plus the separator.
            If Len(ValueO) > 65000 Then
                ValueO = Left(ValueO, 30000) & vbCrLf & "============================" & vbCrLf & _
                    Right(ValueO, 1000)
            End If


            If MyTesting Then
                XMLDeb(awsChannelAdvisorsStuff.XMLResponse, False, pIDOut, "", "")
            End If

            ' A faultstring (found in any case) becomes pOutReason: the text from after the
            ' opening tag to the next "</". It is logged with the store name, and the function
            ' returns False.
            Ndx = InStr(ValueLCase, "<faultstring>")
            If Ndx > 0 Then
                Ndx = Ndx + Len("<faultstring>")
                Value1 = InStr(Ndx, ValueLCase, "</")
                If Value1 > 0 Then
                    pOutReason = Mid(ValueO, Ndx, Value1 - Ndx)
                End If
                fnDebug("Do Net Sol Response " & pOutReason & " Store=" & _
                    frmMain.cboStoreCurrent.Text, 5, False, True, True, False, False, 100000, 10000000)
                Exit Function

            End If
            ' A status="fail attribute puts the text after it, with line breaks turned into
            ' spaces, on the label and returns False.
            Ndx = InStr(ValueO, "status=")
            If InStr(ValueO, "status=""fail") > 0 Then

                ValueVal = Replace(Replace(Replace(Mid(ValueO, Ndx + Len("status=""fail")), vbCrLf, " "), vbCr, " "), vbLf, " ")

                .lblMsg.Text = "Failed " & ErrStr & " fault=" & ValueVal

                Cursor.Current = Cursors.Default
                Exit Function

            End If
            ValueHold = ""
            If ErrCodeStr <> "" Then
                ValueHold = " but err=" & ErrCodeStr & " " & ErrStr
            End If

            ' Reaching here means no check failed; the label shows "Success", plus the fault text
            ' when the exact-case tag is found.
            .lblMsg.Text = "Success " & ValueHold
            Ndx = InStr(ValueO, "<faultstring>")
            If Ndx > 0 Then
                Value1 = InStr(Ndx, ValueO, "</faultstring>")
                If Value1 > 0 Then
                    .lblMsg.Text = .lblMsg.Text & MessageData & " " & Mid(ValueO, Ndx, Value1 - Ndx)
                End If
            End If

        End With
        DoNetSolResponse = True

        frmWebDownLoad.lblMsg.Text = frmMain.lblMsg.Text
' L0 is also the early exit for replies with more pages, so both paths return True and restore the
' cursor.
L0:
        DoNetSolResponse = True
        Cursor.Current = Cursors.Default

        Exit Function
L2:
        Ern = Err.Number
        Erd = Err.Description
        If Err.Number Then
            MsgBox("Error " & Err.Number & ": " & Err.Description)

        End If
        Cursor.Current = Cursors.Default
        If MyTesting Then Stop : Resume
    End Function
    ''' <summary>
    ''' Returns the template with the operator, field, value and OrClause keywords filled from the
    ''' module fields. For example, Status.OrderStatusId, NotEqual, 5 and "false" give a FilterList
    ''' with OrClause="false", that field, that operator and ValueList 5.
    ''' </summary>
    Private Function NSWhereRep(ByVal pS) As String

        pS = Replace(Replace(Replace(Replace( _
            pS, NSFilterOpKW, NSFilterOP), _
            NSFilterFldKW, NSFilterFld), _
            NSFilterValKW, NSFilterVal), _
            NSOrclauseKW, NSOrClause)
        NSWhereRep = pS
    End Function
    ''' <summary>
    ''' Runs authorization steps 0, 1 and 2 through NetSolSendRequest with an empty request and
    ''' pGetToken True, so each step builds its own request. Step 1 waits for the user to log in
    ''' through the browser, and any step that returns False stops the run and returns False with
    ''' pOutReason set by that step. On success the web download form is hidden.
    ''' </summary>
    Function NetSolDoAuth(ByRef pOutReason As String) As Boolean
        Dim ReSizeRet, HaveMoreStr, ResponseRet As String
        Dim StoreId As String
        Dim URL As String
        Dim aHold As Integer
        On Error GoTo L0
        'will first get auth using XMLHTTPK

        StoreId = frmMain.txtCartID(ThisStoreNdx).Text
        URL = frmMain.txtBaseURL(ThisStoreNdx).Text


        fnDebug("Net Sol Get DoAuth ", 5, False, True, True, False, False, 100000, 10000000)
        ' StoreId goes in the pOutSize slot, so after each step it holds the reply's Size text
        ' instead of the cart ID.
        For aHold = 0 To 2
            If NetSolSendRequest(CStr(aHold), "",
                ResponseRet, Replace("", "%co%", StoreId), _
                    URL, "", True, _
                    "", "", HaveMoreStr, _
                    StoreId, ReSizeRet, True,
                    pOutReason) = False Then
                Exit Function
            End If

        Next
        frmWebDownLoad.ssTabWebs.Visible = True
        frmWebDownLoad.WB.Visible = False
        frmWebDownLoad.Visible = False

        NetSolDoAuth = True
        Exit Function
' An error is logged and the function returns False.
L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Cart Setup err=" & Ern & _
        " " & Erd
        If MyTesting Then Stop : Resume
        ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab &
                                vbTab & Msg,
                                "Click YES to continue, NO to terminate",
                                MsgBoxStyle.YesNo, MsgBoxResult.No,
                                False, False, True, MsgBoxResult.Ok, True, Nothing)

        Exit Function
    End Function
    ''' <summary>
    ''' Downloads orders page by page. It builds FilterList conditions from the store's status lists
    ''' and the chosen range option, sends one ReadOrder request per page, and writes each reply to
    ''' a numbered XML file listed in FileNames.dat. It then converts the pages to a tdt file with
    ''' XMLSoap2tdtSub and, if the setting is checked, rewrites that file with a ManufName column.
    ''' It returns True once the conversion step is reached, even when the conversion or the
    ''' manufacturer pass stops early, and False when authorization or the first page fails.
    ''' </summary>
    Function NetSolGet(Optional ByRef pOutReason As String = "") As Boolean
        Dim Ndx As Integer
        Dim ValueArray() As String
        Dim Value, ExpTransRowsLng, ProdID As String
        Dim Value1 As Integer
        On Error GoTo L9
        Dim StoreId As String
        Dim StartDate As String
        Dim StartDateOff As String
        Dim URL As String
        Dim FileCnt As Integer
        Dim Cnt As Boolean
        Dim ArraySize As Integer
        Dim ResponseStr As String
        Dim HaveMoreStr As String
        Dim ThisID1 As String
        Dim ValueHold As String
        Dim ValueVal As Integer
        Dim ProdFNAr() As String
        Dim XMLTemplate As String
        Dim ProductIDOthName As String
        Dim ColOffset As Integer
        Dim NSTextStream As Scripting.TextStream

        fnDebug("Net Sol Get Entered ", 5, False, True, True, False, False, 100000, 10000000)

        ' NetSolHouseKeeper must run first so that NSReadOrderUse holds a template and NSOrClause
        ' starts at "false".
        NetSolHouseKeeper()
        NSToken = GetAuthCode(frmMain.txtAuthCode(ThisStoreNdx).Text, -2, -4, "")
        ' The page counter starts at 1 and is the page number put into each request.
        MyPageCntLng = 1
        MyPageMaxLng = 200
        EndPagePtrLng = 1

        'will first get auth using XMLHTTPK
        WhereAT = "NSG, Enter "
        ' Base name for every file of this run: a fixed prefix, then the current store name, then
        ' CartProfile. Page files add a three-digit number and ".XML", and the list and tdt files
        ' use the same base.
        ExpTransRowsLng = "LorveTorDownload" & frmMain.cboStoreCurrent.Text & CartProfile
        StoreId = frmMain.txtCartID(ThisStoreNdx).Text
        URL = frmMain.txtBaseURL(ThisStoreNdx).Text
        Value1 = 0

        ' With no stored auth code, "%co%" in the URL is replaced by the cart ID and the
        ' three-step authorization runs; if it fails, the function returns False through L8.
        If frmMain.txtAuthCode(ThisStoreNdx).Text = "" Then
            URL = Replace(URL, "%co%", StoreId)
            StoreId = ""
            WhereAT = "NSG, Auth Send "
            If NetSolDoAuth(pOutReason) = False Then

                GoTo L8

            End If
        End If
        WhereAT = "NSG, After Auth "

        ValueHold = ""
        frmWebDownLoad.Timer1.Enabled = False
        awsChannelAdvisorsStuff.XMLRequest = NSReadOrderUse

        ValueHold = ""
        If awsChannelAdvisorsStuff.XMLRequest <> "" Then

            WhereAT = "NSG, Check parms "
            With frmWebDownLoad

                NSOrClause = "false"
                ' Each code in the comma-separated ignore list adds a NotEqual condition on
                ' Status.OrderStatusId; for example, "5,7" adds two conditions with OrClause
                ' "false".
                If frmMain.txtOrderStatusCodesIgnore(ThisStoreNdx).Text <> "" Then
                    ValueArray = Split(frmMain.txtOrderStatusCodesIgnore(ThisStoreNdx).Text, ",")
                    ArraySize = UBound(ValueArray)
                    NSFilterFld = "Status.OrderStatusId"
                    NSFilterOP = "NotEqual"
                    For Ndx = 0 To ArraySize
                        NSFilterVal = ValueArray(Ndx)

                        ValueHold = ValueHold & NSWhereRep(NSFilterCon)
                    Next
                End If
                ' Each accepted code adds an Equal condition, and OrClause becomes "true" only
                ' when the list has two or more codes (UBound above 0); for example, "1" gives
                ' OrClause "false" while "1,2" gives "true" on both.
                If frmMain.txtOrderStatusCodesAccept(ThisStoreNdx).Text <> "" Then

                    ValueArray = Split(frmMain.txtOrderStatusCodesAccept(ThisStoreNdx).Text, ",")
                    ArraySize = UBound(ValueArray)
                    NSFilterFld = "Status.OrderStatusId"
                    NSFilterOP = "Equal"

                    If ArraySize > 0 Then
                        NSOrClause = "true"
                    End If

                    For Ndx = 0 To ArraySize
                        NSFilterVal = ValueArray(Ndx)
                        ValueHold = ValueHold & NSWhereRep(NSFilterCon)

                    Next
                End If

                ' The last-order and last-ID options are refused with a message and return False.
                If .optLastOrder(ThisStoreNdx).Checked = True Then
                    Msg = CartProfile & " does NOT support this function "
                    MsgBox(Msg)
                    Exit Function

                ElseIf .optLastID(ThisStoreNdx).Checked = True Then
                    NSOrClause = "false"
                    Msg = CartProfile & " does NOT support this function "
                    MsgBox(Msg)
                    Exit Function

                ' ID range: a blank side is copied from the other, both blank returns False, and
                ' the result is OrderID GreaterEqual from plus LessEqual to; for example, from 100
                ' with to blank gives 100 to 100.
                ElseIf .optIDRange(ThisStoreNdx).Checked = True Then
                    NSOrClause = "false"
                    NSFilterFld = "OrderID"

                    StartDate = .txtFromOrderID(ThisStoreNdx).Text
                    StartDateOff = .txtToOrderID(ThisStoreNdx).Text
                    If StartDate = "" Then StartDate = StartDateOff
                    If StartDateOff = "" Then StartDateOff = StartDate
                    If StartDate = "" Then
                        .lblMsg.Text = "From and to fields are blank"
                        Exit Function
                    End If
                    NSFilterVal = StartDate
                    NSFilterOP = "GreaterEqual"

                    ValueHold = ValueHold & NSWhereRep(NSFilterCon)
                    NSFilterVal = StartDateOff
                    NSFilterOP = "LessEqual"
                    NSFilterFld = "OrderID"
                    ValueHold = ValueHold & NSWhereRep(NSFilterCon)

                ' Same rules as the ID range, on the OrderNumber field.
                ElseIf .optOrderRange(ThisStoreNdx).Checked = True Then

                    NSOrClause = "false"
                    NSFilterFld = "OrderNumber"

                    StartDate = .txtFromOrder(ThisStoreNdx).Text
                    StartDateOff = .txtToOrder(ThisStoreNdx).Text
                    If StartDate = "" Then StartDate = StartDateOff
                    If StartDateOff = "" Then StartDateOff = StartDate
                    If StartDate = "" Then
                        .lblMsg.Text = "From and to fields are blank"
                        Exit Function
                    End If
                    NSFilterVal = StartDate
                    NSFilterOP = "GreaterEqual"
                    ValueHold = ValueHold & NSWhereRep(NSFilterCon)
                    NSFilterVal = StartDateOff
                    NSFilterOP = "LessEqual"
                    ValueHold = ValueHold & NSWhereRep(NSFilterCon)

                ' No parameters: only the status-list conditions, if any, are sent.
                ElseIf .optNoParms(ThisStoreNdx).Checked = True Then

                ' Date range on CreateDate: each picker value is formatted by GetDateTimeDBFormat
                ' and cut at its first space to keep the date, then the from day D becomes D
                ' followed by T00:00:00 and the to day becomes D followed by T23:59:59, so both
                ' whole days are included.
                ElseIf .optDateRange(ThisStoreNdx).Checked = True Then

                    NSOrClause = "false"
                    NSFilterFld = "CreateDate"

                    StartDate = CStr(.dtpFrom(ThisStoreNdx).Value)
                    StartDateOff = CStr(.dtpTo(ThisStoreNdx).Value)
                    If StartDate = "" Then StartDate = StartDateOff
                    If StartDateOff = "" Then StartDateOff = StartDate
                    If StartDate = "" Then
                        .lblMsg.Text = "From and to fields are blank"
                        Exit Function
                    End If
                    StartDate = GetDateTimeDBFormat(CDate(StartDate), Nothing, " ")
                    Ndx = InStr(StartDate, " ")
                    If Ndx > 0 Then
                        StartDate = Trim(Left(StartDate, Ndx - 1))
                    End If
                    StartDate = StartDate & "T00:00:00"
                    NSFilterVal = StartDate
                    NSFilterOP = "GreaterEqual"
                    ValueHold = ValueHold & NSWhereRep(NSFilterCon)
                    StartDate = GetDateTimeDBFormat(CDate(StartDateOff), Nothing, " ")
                    Ndx = InStr(StartDate, " ")
                    If Ndx > 0 Then
                        StartDate = Trim(Left(StartDate, Ndx - 1))
                    End If
                    StartDate = StartDate & "T23:59:59"
                    NSFilterVal = StartDate
                    NSFilterOP = "LessEqual"
                    ValueHold = ValueHold & NSWhereRep(NSFilterCon)

                ' Since last order date: the picker date and time are joined with a "T" separator
                ' and sent as a single GreaterEqual on CreateDate.
                ElseIf .optLastOrderDate(ThisStoreNdx).Checked = True Then

                    NSOrClause = "false"
                    NSFilterFld = "CreateDate"

                    StartDate = CStr(.dtpFromLast(ThisStoreNdx).Value)
                    StartDateOff = CStr(.dtpFromLastTime(ThisStoreNdx).Value)
                    StartDate = GetDateTimeDBFormat(CDate(StartDate), StartDateOff, "T")

                    NSFilterVal = StartDate
                    NSFilterOP = "GreaterEqual"
                    ValueHold = ValueHold & NSWhereRep(NSFilterCon)


                End If
            End With
        End If

        ' All conditions replace %wheredata%, and TheSQLString keeps this filled template so each
        ' page starts from it again.
        awsChannelAdvisorsStuff.XMLRequest = Replace(awsChannelAdvisorsStuff.XMLRequest, WhereDataKW, ValueHold)
        TheSQLString = awsChannelAdvisorsStuff.XMLRequest


        WhereAT = "NSG, After Parms "
        ReDim ProdFNAr(0 To 0)
        ' Old page files with this base name are deleted; the error when none exist is ignored.
        On Error Resume Next
        Kill(ProdPath & ExpTransRowsLng & "*.xml")
        On Error GoTo L9
        NSNoOfPages = 9999
        ' The page-size box also sets XMLGenPageSize and the default record step.
        XMLGeneral.XMLGenPageSize = frmWebDownLoad.txtLimitRecords(ThisStoreNdx).Text

        NSRespStartRec = 1
        If NSNoOfPages < 1 Then Exit Function
        NSRespMaxOrdersPer = Val(frmWebDownLoad.txtLimitRecords(ThisStoreNdx).Text)
        ' The loop ends when HasMore is "false", when a send fails, or after NSNoOfPages pages.
        For FileCnt = 1 To NSNoOfPages
            WhereAT = "NSG, for loop FileCnt=" & FileCnt & "/" & NSNoOfPages
            awsChannelAdvisorsStuff.XMLRequest = TheSQLString
            StoreId = frmMain.txtCartID(ThisStoreNdx).Text
            ResponseStr = RemoveNonXMLVars(awsChannelAdvisorsStuff.XMLRequest)
            URL = frmMain.txtBaseURL(ThisStoreNdx).Text

            URL = Replace(URL, "%co%", StoreId)
            ' The template is filled afresh each pass, with MyPageCntLng as the page number.
            awsChannelAdvisorsStuff.XMLRequest = DoNSRep(awsChannelAdvisorsStuff.XMLRequest, CStr(MyPageCntLng))

            frmWebDownLoad.lblMsg.Text = "Net Sol Send " & CInt(FileCnt)


            MainComplete = False
            frmMain.lblMsg.Text = frmWebDownLoad.lblMsg.Text
            frmMain.lblMsg.Text = frmWebDownLoad.lblMsg.Text
            MainComplete = True

            WhereAT = "NSG, for loop send FileCnt=" & FileCnt & "/" & NSNoOfPages

            ' Posts the page as step 10; StoreId receives the reply's Size text, StartDateOff its
            ' TotalSize and HaveMoreStr its HasMore. If the first page fails the function returns
            ' False, while a later failure asks whether to process the pages already saved and
            ' leaves the loop.
            If NetSolSendRequest(10, awsChannelAdvisorsStuff.XMLRequest, ResponseStr, Replace("", "%co%", StoreId), _
                    URL, "", True, _
                    "", "", HaveMoreStr, _
                    StoreId, StartDateOff, False,
                    pOutReason) = False Then

                Msg = CartProfile & " failed doing page " & CStr(FileCnt)
                fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
                If FileCnt < 2 Then
                    GoTo L8
                End If
                Msg = Msg & vbCrLf & vbCrLf & "Process the data that was received?"
                ErrorLogHandling.DoErrorsNoReturn(Msg, "WARNING" & vbTab & Msg,
                                            "", MsgBoxStyle.YesNo, CType(-3, MsgBoxResult),
                                            False, False, True, MsgBoxResult.Ok, True, Nothing)

                Exit For
            End If


            CommonFields.ManufName = ""
            Ndx = Ndx

            ' The record step becomes the reply's Size when it is positive, otherwise the parsed
            ' page size when that is positive, otherwise it keeps its previous value.
            L2 = Val(StoreId)
            If L2 > 0 Then
                NSRespMaxOrdersPer = L2
            Else
                If PerPageLng > 0 Then
                    NSRespMaxOrdersPer = PerPageLng
                End If
            End If

            ' On the first page the list is sized to NSNoOfPages slots, with index 0 never filled
            ' because pages start at 1.
            If FileCnt = 1 Then
                ReDim Preserve ProdFNAr(0 To NSNoOfPages - 1)
            End If
            ValueHold = ""
            WhereAT = "NSG, for loop write file FileCnt=" & FileCnt & "/" & NSNoOfPages
            ' The page number is padded to three digits, so page 7 is saved under the base name
            ' followed by "007.XML".
            TheFN = ExpTransRowsLng & Format(FileCnt, "000") & ".XML"
            TheFFN = ProdPath & TheFN
            ProdFNAr(FileCnt) = TheFFN
            If FileCnt > UBound(ProdFNAr) Then
                ReDim Preserve ProdFNAr(0 To FileCnt + 10)
            End If

            'THE ONE THAT COUNTS
            FileOpen(77, TheFFN, OpenMode.Output)
            PrintLine(77, Replace(awsChannelAdvisorsStuff.XMLResponse, "®", " "))
            FileClose(77)
            frmWebDownLoad.lblMsg.Text = "Writing file " & TheFN
            If FileCnt >= NSNoOfPages Then
                Exit For
            End If

            NSRespStartRec = NSRespStartRec + NSRespMaxOrdersPer
            Ndx = Ndx
            ' HasMore "false" in any case ends the loop; an empty HasMore lets it go on.
            If HaveMoreStr <> "" Then
                If LCase(HaveMoreStr) = "false" Then
                    Exit For
                End If
            End If

        Next

        WhereAT = "NSG, after files"
        ' FileNames.dat lists the saved page files in page order, one per line, skipping empty
        ' slots.
        TheFN = ExpTransRowsLng & "FileNames.dat"
        TheFFN = ProdPath & TheFN
        L = FreeFile()
        FileOpen(L, TheFFN, OpenMode.Output)
        WhereAT = "NSG, print them "
        For Ndx = 0 To UBound(ProdFNAr)
            WhereAT = "NSG, print L=" & L
            If ProdFNAr(Ndx) <> "" Then
                PrintLine(L, ProdFNAr(Ndx))
            End If
        Next
        FileClose(L)
        WhereAT = "NSG, after print them "
        ' FileToImport is the base name with ".tdt" in ProdPath; XMLTemplate is a comma-separated
        ' settings string, naming nsCommerceTemplate.xml, that XMLSoap2tdtSub reads.
        ValueHold = ExpTransRowsLng & ".tdt"
        ResponseStr = ProdPath & ExpTransRowsLng
        FileToImport = ResponseStr & ".tdt"
        frmWebDownLoad.lblMsg.Text = "Convert XML format to tdt for File to Import=" & FileToImport
        XMLTemplate = ",LineItemList,,T,,,,,,nsCommerceTemplate.xml,,T,OrderList"
        frmWebDownLoad.lblMsg.Text = CartProfile & " complete. " & "Converting XML to tdt " & ExpTransRowsLng & " for store " & frmMain.cboStoreCurrent.Text

        TheFN = TheFFN
        TheFFN = TheFFN
        FileNamesFFn = TheFFN
        DoEvents()
        ' A pending stop request is cleared and the function returns True without converting.
        If bStop Then
            bStop = False
            retB = MsgBoxResult.Cancel
            GoTo L7
        End If
        WhereAT = "NSG, GO XML SOAP "

        ValueHold = ProdPath & ExpTransRowsLng & ".XML"
        Cnt = XMLSoap2tdtSub(ValueHold, -33, XMLTemplate, _
                    "XMLSoap2tdtNP", ProdPath, False, "", "")

        ' A failed conversion clears FileToImport and resets the controls, and the function still
        ' returns True.
        If Cnt = False Then
            WhereAT = "NSG, FAILED XML SOAP "
            FileToImport = ""
            With frmWebDownLoad
                .SetCtls(True)
            End With

            GoTo L7
        End If


        ColOffset = -33
        ' The manufacturer pass needs the mapped product ID column name; without it the pass is
        ' skipped.
        If GetOthMapNm(PgmNamesAR(CommonHeadingsM.pgmFDBProductID), PgmMapNmAR, CommonHeadingsM.othMapNmAR, Ndx, ProductIDOthName, False) = False Then
            Msg = "Net Sol Get " & PgmNamesAR(CommonHeadingsM.pgmFDBProductID) _
            & " ID Not Found"
            fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
            GoTo L6
        End If

        ProductIDOthName = UCase(ProductIDOthName)

        ' Optional pass: copies the tdt file line by line into FileToImport.tmp, putting a
        ' ManufName heading in the first blank header column and each row's manufacturer name in
        ' that column, then swaps the new file in.
        If frmSettings.chkNSCommerceGetManuf.Checked = True Then


            NSTextStream = SysFileObj.GetFile(AuthFFn).OpenAsTextStream(Scripting.IOMode.ForReading,
    Scripting.Tristate.TristateFalse)


            ' The cache starts empty with 21 slots (0 to 20) on each run.
            Ndx = 20
            NSProdNdx = 0
            ReDim NSProductIDAR(Ndx)
            ReDim NSManufNMAR(Ndx)
            ' -3 means the product ID column has not been found in the header yet.
            Dim MyProductIDOffset As Integer = -3
            Value = FileToImport & ".tmp"
            TheFFN = Value
            If My.Computer.FileSystem.FileExists(Value) Then
                Kill(Value)
            End If
            TheFFN = FileToImport
            SysFileObj.CopyFile(FileToImport, Value, True)
            ValueVal = FreeFile()

            ' Opening the .tmp file for Output starts it empty, so it holds only the lines printed
            ' below.
            FileOpen(ValueVal, Value, OpenMode.Output)
            NSTextStream = SysFileObj.GetFile(FileToImport).OpenAsTextStream(Scripting.IOMode.ForReading,
    Scripting.Tristate.TristateFalse)


            L3 = 0
            If ProductIDOthName = "" Then
                Msg = "Net Sol Get " & PgmNamesAR(CommonHeadingsM.pgmFDBProductID) _
                & " ID Not Found"
                fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
                GoTo L6
            End If
            Do While NSTextStream.AtEndOfStream = False
                ThisID1 = ""


                CommonFields.ManufName = ""
                TheRec = NSTextStream.ReadLine

                L3 = L3 + 1
                Flds = Split(TheRec, Chr(9))
                iFlds = UBound(Flds)
                ' Header row: the product ID column is matched ignoring case, and the first empty
                ' header cell becomes ColOffset; the last field is not examined. For example,
                ' "OrderID", "ProductID", "", "Qty" gives product column 1 and ColOffset 2.
                If L3 = 1 Then
                    For Ndx = 0 To iFlds - 1
                        If UCase(Flds(Ndx)) = ProductIDOthName Then
                            MyProductIDOffset = Ndx
                        End If
                        If Flds(Ndx) = "" Then
                            ColOffset = Ndx
                            Exit For
                        End If
                    Next

                    ' With no blank column found, a warning is shown and the pass stops at L6,
                    ' which leaves FileToImport unchanged because the file swap is skipped.
                    If ColOffset < 1 Then
                        'no blank column
                        Msg = "Net Sol Get for Manuf, blank col not found "
                        ErrorLogHandling.DoErrorsNoReturn(Msg, "WARNING" & vbTab & Msg,
                                              "Click YES to continue, NO to terminate",
                                              MsgBoxStyle.YesNo, MsgBoxResult.No,
                                              False, False, True, MsgBoxResult.Ok, True, Nothing)

                        GoTo L6
                    End If
                    sAR = Split(TheRec, Chr(9))
                    sarCnt = UBound(sAR)
                    If ColOffset < sarCnt Then
                        Ndx = Ndx
                    Else
                        'make array bigger
                        ReDim Preserve sAR(0 To sarCnt + 2)
                        ColOffset = sarCnt + 1
                    End If

                    ' The blank header cell becomes "ManufName", the header is written, and L5
                    ' skips the data-row print below.
                    sAR(ColOffset) = "ManufName"
                    TheRec = Join(sAR, Chr(9))
                    PrintLine(ValueVal, TheRec)

                    GoTo L5
                End If

                ' A data row with no known product column ends the pass without the swap.
                If MyProductIDOffset < 0 Then
                    Msg = "Net Sol Get MyProductIDOffset < 0, Product ID Not Found"
                    fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
                    NSTextStream.Close()
                    NSTextStream = Nothing
                    GoTo L6
                End If


                If ColOffset < 1 Then
                    Ndx = Ndx
                End If

                If MyProductIDOffset < 0 Then
                    Msg = "Net Sol Get Product Id not found in map "
                    ErrorLogHandling.WriteErr(Msg, False)
                    GoTo L6
                End If

                nsProductID = Flds(MyProductIDOffset)
                ' Rows with a blank product ID are logged and written unchanged.
                If nsProductID = "" Then
                    Msg = "Net Sol Get - Product Id is blank record# " & L3
                    fnDebug(Msg & TheRec, 5, False, True, True, False, False, 100000, 10000000)

                Else

                    ' The cache is searched ignoring case; a hit supplies the manufacturer name
                    ' without any request.
                    ProdID = UCase(nsProductID)
                    ThisNSProdNdx = -3
                    For Ndx = 0 To NSProdNdx - 1
                        If ProdID = UCase(NSProductIDAR(Ndx)) Then
                            CommonFields.ManufName = NSManufNMAR(Ndx)
                            ThisNSProdNdx = Ndx
                            Exit For
                        End If
                    Next

                    ' After a For loop that ran to its end, Ndx equals NSProdNdx, so a new ID goes
                    ' into the next free slot (with three cached, slot 3). The arrays grow by ten
                    ' when full, for example from upper bound 20 to 31 when slot 21 is needed.
                    If ThisNSProdNdx < 0 Then
                        If NSProdNdx > UBound(NSProductIDAR) Then
                            ReDim Preserve NSProductIDAR(0 To NSProdNdx + 10)
                            ReDim Preserve NSManufNMAR(0 To NSProdNdx + 10)
                        End If
                        NSProductIDAR(Ndx) = nsProductID
                        ThisNSProdNdx = Ndx
                        NSProdNdx = NSProdNdx + 1
                    End If
                    ' With no name known, two requests follow: a product read, whose
                    ' ManufacturerId attribute becomes CommonFields.ManufID, then a manufacturer
                    ' read, whose Name element is the name that is cached and used. A cached name
                    ' that is empty causes the lookup to run again.
                    If CommonFields.ManufName = "" Then
                        awsChannelAdvisorsStuff.XMLRequest = DoNSRep(NSHeaderCon & nsReadProductCon)

                        WhereAT = "NSG, Get Product"
                        If NetSolSendRequest(10, awsChannelAdvisorsStuff.XMLRequest, ResponseStr, Replace(ValueHold, "%co%", ProdID), _
                                URL, "", True, "", "", ValueHold, _
                                StoreId, StartDateOff, False,
                                "") = False Then
                            fnDebug("Net Sol Get - Send Response Failed " & NSLogBody(awsChannelAdvisorsStuff.XMLRequest), 5, False, True, True, False, False, 100000, 10000000)
                            GoTo L6
                        End If
                        Ndx = InStr(ResponseStr, "<Manufacturer ManufacturerId=""")
                        If Ndx > 0 Then
                            Ndx = Ndx + Len("<Manufacturer ManufacturerId=""")
                            Value1 = InStr(Ndx, ResponseStr, """")
                            If Value1 > 0 Then
                                CommonFields.ManufID = Trim(Mid(ResponseStr, Ndx, Value1 - Ndx))
                            End If
                        End If
                        awsChannelAdvisorsStuff.XMLRequest = DoNSRep(NSHeaderCon & nsReadManufCon)

                        WhereAT = "NSG, Get Manuf"
                        If NetSolSendRequest(10, awsChannelAdvisorsStuff.XMLRequest, ResponseStr, Replace("", "%co%", StoreId), _
                                URL, "", True, "", "", ValueHold, _
                                StoreId, StartDateOff, False,
                                "") = False Then

                            GoTo L6
                        End If
                        CommonFields.ManufName = GetTagData(ResponseStr, "<Name>", 1, "<", ">", 0, 0, 0)
                        If ThisNSProdNdx > -1 Then
                            NSManufNMAR(ThisNSProdNdx) = CommonFields.ManufName
                        End If

                    End If

                    ' The name goes into column ColOffset only when the row has a later column;
                    ' shorter rows are written unchanged.
                    sAR = Split(TheRec, Chr(9))
                    sarCnt = UBound(sAR)
                    If ColOffset < sarCnt Then
                        sAR(ColOffset) = CommonFields.ManufName
                        TheRec = Join(sAR, Chr(9))
                    Else
                        Ndx = Ndx
                    End If

                End If
                PrintLine(ValueVal, TheRec)
L5:
            Loop
            NSTextStream.Close()
            NSTextStream = Nothing

            ' Setting ValueVal to -3 after closing keeps L6 from closing it a second time.
            If ValueVal > 0 Then
                FileClose(ValueVal)
                ValueVal = -3
            End If
            ' The original tdt file becomes the .Bak file (replacing any older one), and the
            ' rewritten .tmp file takes its name.
            If My.Computer.FileSystem.FileExists(FileToImport & ".Bak") Then
                Kill(FileToImport & ".Bak")
            End If
            SysFileObj.MoveFile(FileToImport, FileToImport & ".Bak")
            SysFileObj.MoveFile(Value, FileToImport)

        End If
' L6 closes the output file if a pass ended early, then reports the run.
L6:
        If ValueVal > 0 Then
            FileClose(ValueVal)
            ValueVal = -4
        End If

        fnDebug("Web Download XML pages complete File To Import=" & FileToImport, 5, False, True, True, False, False, 100000, 10000000)

        With frmWebDownLoad
            .SetCtls(True)
        End With
        ' The count reported to OutWebCntLng is twice the loop counter; for example, a loop left
        ' at page 3 reports 6.
        RespTotalCnt = FileCnt * 2


        OutWebCntLng = RespTotalCnt
        WebHaveSome = True


' L7 sets True; L8 restores the web form tabs, and reaching L8 directly leaves the result False.
L7:
        NetSolGet = True
L8:
        frmWebDownLoad.WB.Visible = False
        frmWebDownLoad.ssTabWebs.Visible = True

        Exit Function
' An error is logged, the output file is closed if open, and the function returns False.
L9:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Net Sol Get Err=" & Ern _
        & " " & Erd
        If MyTesting Then Stop : Resume
        ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg,
                "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No,
                False, False, True, MsgBoxResult.Ok, True, Nothing)

        If ValueVal > 0 Then
            FileClose(ValueVal)
            ValueVal = -5
        End If

    End Function

    ''' <summary>
    ''' Sends one item's stock quantity. It reads the product ID and item column names from the map,
    ''' takes the item's product ID from QBPOSCommon.ItemXDBProdIDAR or looks it up by the item
    ''' field, and sends an inventory update with pQtyStr. It returns True only when the update send
    ''' succeeds; every exit logs the result and pOutReason.
    ''' </summary>
    Public Function nsCommerceDoUpload1Item(ByRef pItem As String, Optional ByRef pQtyStr As String = "",
                Optional ByRef pCostStr As String = "",
                Optional ByRef pOutResponse As String = "",
                Optional ByRef pOutMessage As String = "",
                Optional ByRef pOutReason As String = "") As Boolean
        Dim ndx As Integer

        Dim ResponseStr As String = ""
        Dim ValueHold As String = ""
        Dim SKUStr As String = ""
        Dim Value1 As String = ""

        On Error GoTo L2

        NetSolHouseKeeper()
        ' The map's names of the product ID and item columns, read as NetSolGet reads the first.
        GetOthMapNm(PgmNamesAR(CommonHeadingsM.pgmFDBProductID), PgmMapNmAR, CommonHeadingsM.othMapNmAR, ndx, NSProductIDOthName, False)
        GetOthMapNm(PgmNamesAR(CommonHeadingsM.pgmFInvItem), PgmMapNmAR, CommonHeadingsM.othMapNmAR, ndx, NSInvItemOthName, False)
        'will first get auth using XMLHTTPK
        If NSProductIDOthName = "" Then
            pOutReason = "NS Product Id Other is blank - should have been in map file"
            GoTo L1
        End If
        If NSInvItemOthName = "" Then
            pOutReason = "NS Item Name is blank - should have been in map file"

            GoTo L1
        End If
        ' The token comes from the FormStores auth code box when it is not already set.
        If NSToken = "" Then
            NSToken = _
                GetAuthCode(aaaBase.FormStores.txtAuthCode(ThisStoreNdx).Text, -2, -4, "")

        End If

        Dim ThisURL As String = aaaBase.FormStores.txtBaseURL(ThisStoreNdx).Text

        ' TheDBProductID and nsProductID are cleared so nothing from a previous item is reused;
        ' the item index is looked up from pItem.
        QBPOSCommon.Item = pItem
        TheDBProductID = ""
        nsProductID = ""
        QBPOSCommon.ThisItemNdx = QBPOSCommon.GetThisItemNdx(pItem)

        If TheDBProductID = "" Then
            If QBPOSCommon.ThisItemNdx > -1 Then
                TheDBProductID = QBPOSCommon.ItemXDBProdIDAR(QBPOSCommon.ThisItemNdx)
            End If
            ' With no cached ID, the product read uses as field name the text after the last colon
            ' of NSInvItemOthName, for example "LineItemList:PartNumber" gives "PartNumber", or
            ' the whole name when it has no colon, and the value is pItem itself.
            If TheDBProductID = "" Then


                ' Reads the product whose field named by the map's InvItem column (LineItemList:PartNumber) is the item's key
                awsChannelAdvisorsStuff.XMLRequest = DoNSRep(NSHeaderCon & Replace(Replace(nsReadProductCon, _
                        ">ProductID<", ">" & Mid(NSInvItemOthName, InStrRev(NSInvItemOthName, ":") + 1) & "<"), "%productid%", pItem))

                WhereAT = "NSIU, Get Product from NS"
                ' SKUStr fills the pOutSize slot here, then nsGetNameProdid overwrites it with the
                ' product name.
                If NetSolSendRequest(10, awsChannelAdvisorsStuff.XMLRequest, ResponseStr, Replace(ValueHold, "%co%", SKUStr), _
                            ThisURL, "", True, "", "", ValueHold, _
                            SKUStr, Value1, False,
                            pOutReason) = False Then
                    fnDebug("Net Sol Get - Send Response Failed " & NSLogBody(awsChannelAdvisorsStuff.XMLRequest), 5, False, True, True, False, False, 100000, 10000000)
                    pOutReason = "Get NS Product failed " & pOutReason

                    GoTo L1
                End If

                WhereAT = "NSIU, after Get Product"
                ' The first ProductId attribute and Name in the reply become TheDBProductID and
                ' SKUStr; the ID is cached for the item when it has an index.
                If nsGetNameProdid(ResponseStr, SKUStr, TheDBProductID, -33,
                pOutReason) = False Then
                    ndx = ndx
                    GoTo L1
                End If

                If QBPOSCommon.ThisItemNdx > -1 Then
                    QBPOSCommon.ItemXDBProdIDAR(QBPOSCommon.ThisItemNdx) = TheDBProductID
                End If
            End If

        End If


        ' DoNSRep fills %productid% from nsProductID and NSEndingCon closes the envelope, then
        ' %qtyoh% gets pQtyStr; for example, ID "345" and quantity "12" give Inventory
        ' ProductId="345" with QtyInStock 12.
        If TheDBProductID <> "" Then

            nsProductID = TheDBProductID
            awsChannelAdvisorsStuff.XMLRequest = DoNSRep(NSHeaderCon & NSUpdateInventoryCon) & NSEndingCon
            awsChannelAdvisorsStuff.XMLRequest = Replace( _
                Replace(awsChannelAdvisorsStuff.XMLRequest, "%qtyoh%", pQtyStr), "%productid%", TheDBProductID)


            WhereAT = "NSIU, updated NS Product "
            If NetSolSendRequest(10, awsChannelAdvisorsStuff.XMLRequest, ResponseStr, Replace(ValueHold, "%co%", SKUStr), _
                        ThisURL, "", True, "", "", ValueHold, _
                        SKUStr, Value1, False,
                        pOutReason) = False Then

                fnDebug("Net Sol Get - Send Response Failed " & NSLogBody(awsChannelAdvisorsStuff.XMLRequest), 5, False, True, True, False, False, 100000, 10000000)
                pOutReason = "Get NS update Product failed " & pOutReason

                GoTo L1
            End If

        Else
            pOutReason = "The DB Product ID is blank for item=" & pItem
            GoTo L1

        End If

        ' After success the product ID is cleared and the item index set to -933.
        TheDBProductID = ""
        QBPOSCommon.ThisItemNdx = -933

        nsCommerceDoUpload1Item = True

L1:
        fnDebug("NetSol Inventory Update Exit " & _
            CStr(nsCommerceDoUpload1Item) & " " & _
            pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function

' An error puts its message in pOutReason, logs it, and resumes at L1, so the function returns
' False.
L2:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Net Sol XML Replace Err=" & Ern _
        & " Hex(" & Hex(Ern) & ") " & Erd
        If MyTesting Then Stop : Resume
        pOutReason = Msg
        ErrorLogHandling.DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg,
                            "Click YES to continue, NO to terminate",
                            MsgBoxStyle.YesNo, MsgBoxResult.No,
                            False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume L1
    End Function

    ''' <summary>
    ''' Starting at pOutInNdx (1 when negative), reads the first ProductList ProductId attribute
    ''' value and the Name element after it. For example, a ProductList with ProductId "345"
    ''' followed by "&lt;Name&gt;Widget&lt;/Name&gt;" gives pOutProdID "345" and pOutName "Widget".
    ''' pOutInNdx is left just past the start of the name, and the function returns True even when
    ''' nothing is found, leaving the outputs unchanged.
    ''' </summary>
    Private Function nsGetNameProdid(ByRef pResp As String, ByRef pOutName As String,
            ByRef pOutProdID As String, Optional ByRef pOutInNdx As Integer = -33, Optional ByRef pOutReason As String = "") As Boolean
        Dim ndx As Integer = 0
        Dim ResultNSStock As Integer
        Dim Value As String = ""
        Dim ValueHold As String = ""
        Dim ThisBrandID As String = ""
        Dim ThisSKU As String = ""
        Dim DetailTransIDErr As String = ""
        Dim ValueHold1 As String = ""
        Dim ValueHold2 As String = ""
        Dim ValueHold3 As String = ""

        On Error GoTo L1
        If pOutInNdx < 0 Then pOutInNdx = 1

        ValueHold = pResp
        ndx = 1
        Value = "<ProductList ProductId="""
        ResultNSStock = InStr(pOutInNdx, ValueHold, Value)
        If ResultNSStock > 0 Then
            ResultNSStock = ResultNSStock + Len(Value)
            pOutInNdx = InStr(ResultNSStock, ValueHold, """")
            If pOutInNdx > 0 Then
                pOutProdID = Trim(Mid(ValueHold, ResultNSStock, pOutInNdx - ResultNSStock))
                Value = "<Name>"
                ResultNSStock = InStr(pOutInNdx, ValueHold, Value)
                If ResultNSStock > 0 Then
                    ResultNSStock = ResultNSStock + Len(Value)
                    pOutInNdx = InStr(ResultNSStock, ValueHold, "<")
                    If pOutInNdx > 0 Then
                        pOutName = Trim(Mid(ValueHold, ResultNSStock, pOutInNdx - ResultNSStock))
                        pOutInNdx = ResultNSStock + 1
                    End If
                End If

            End If

        End If

        nsGetNameProdid = True
L0:
        Exit Function
' An error sets pOutReason, logs it, and returns False through L0.
L1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "ns Get Name Prodid Err=" & Ern _
        & " Hex(" & Hex(Ern) & ") " & Erd
        If MyTesting Then Stop : Resume
        pOutReason = Msg

        ErrorLogHandling.DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg,
                            "Click YES to continue, NO to terminate",
                            MsgBoxStyle.YesNo, MsgBoxResult.No,
                            False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume L0
    End Function


End Module
