' Gets eBay Trading API user tokens through XML POST calls, and downloads orders by running an
' external downloader executable and watching the files it writes. EBayHouseKeeper picks sandbox
' or production credentials and either reads the token from the store's auth code box or asks
' EBAYGetToken for one. EBAYGetToken sends GetSessionID and then FetchToken through
' eBaySendRequest. eBaySendRequest fills template keywords via DoEBayRep and EBXMLReplace, posts
' the request and passes the reply to DoEBayResponse, which stores the session ID, token and user
' ID in module fields. EBayAPIGet builds the downloader command line from the selected store's
' settings, launches it, polls for its status log and output file, and then checks the status
' line.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Module awsEBayAPIMod
    Public Const EBayAPIDownloaderMinLevel = "1.0.0.22"
    Private Const EBayAPIBaseName = "AaaTeXEBayServices"
    ''' <summary>
    ''' Executable name of the downloader. EBayAPIGet checks that it exists under the product exe
    ''' path, and builds the status log name from it by dropping ".exe" and adding the store name.
    ''' </summary>
    Public Const EBayAPIDownloaderExe = "AaaTeXEBayServices.exe"
    Private Const StatusFn = "AaaTeXEBayServicesStatus"
    ''' <summary>
    ''' Written by EBayAPIGet from the "FILTER=" setting: reset to False on each call and set True
    ''' only for PAIDNOTSHIPPED.
    ''' </summary>
    Public EbayNOTDoingPaidShipped As Boolean
    ''' <summary>
    ''' Selects the sandbox endpoint, credentials and sign-in URL in EBAYGetToken and
    ''' EBayHouseKeeper; while it is False (its default) the production values are used.
    ''' </summary>
    Private DoingSandbox As Boolean
    Private XMLAll As String

    ''sandbox eBay
    Private Const eBSignInURLCon = "https://api.ebay.com/ws/api.dll"
    Private Const eBSignInURLSandBoxCon = "https://api.sandbox.ebay.com/ws/api.dll"
    ''' <summary>
    ''' Endpoint that EBAYGetToken picks just before its calls: production by default, sandbox when
    ''' DoingSandbox is set.
    ''' </summary>
    Private eBSignInURL As String
    Private Const eBayApplIDSandBoxCon = "YOUR_EBAY_SANDBOX_APP_ID"
    Private Const eBayCertSandBoxCon = "YOUR_EBAY_SANDBOX_CERT_ID"
    Private Const eBayDevIDCon = "YOUR_EBAY_DEV_ID"
    Private Const eBayCertCon = "YOUR_EBAY_CERT_ID"
    Private Const eBayAppIdCon = "YOUR_EBAY_APP_ID"
    ''' <summary>
    ''' An empty value means credentials have not been chosen yet; EBAYGetToken and EBayAPIGet test
    ''' it to decide whether to run EBayHouseKeeper first.
    ''' </summary>
    Private eBayApplID As String
    Private eBayCert As String
    Private Const eBayAppName = "LorveTor eBay Services"

    Private Const eBaseUseCaseID = "039FJuly052010"

    Private Const eBAuthSubCompCon = "LorveTor_Corp"
    Private Const eBAuthSubRuNameKW = "%runame%"
    Private Const eBAuthSubVerKW = "461"

    ''' <summary>
    ''' Keyword that DoEBayRep replaces with eBRuNameProdCon in request templates such as
    ''' eBGetSessionIDCon.
    ''' </summary>
    Private Const eBayRuNameKW = "%runame%"

    Private Const eBAuthSubVer = "613"
    Private Const eBAutSubAppDispNameKW = "LorveTor Integrator"

    Private Const EBayPartnerID = "What Is PartnerID"

    Private Const eBAutSubAppDispName = "LorveTor Integrator" & EBayPartnerID

    Private Const eBRuNameSandBoxCon = "YOUR_EBAY_SANDBOX_RUNAME"
    Private Const eBRuNameCon = "YOUR_EBAY_RUNAME"
    Private Const eBRuNameProdCon = "YOUR_EBAY_RUNAME"

    ''' <summary>
    ''' Session ID keyword: EBXMLReplace fills it in requests, and DoEBayResponse fills it in the
    ''' sign-in URL before opening that URL.
    ''' </summary>
    Private Const eBSessionIDkw = "%sessionid%"

    ''' <summary>
    ''' The sign-in URLs keep the literal session keyword; the session ID is only known once
    ''' GetSessionID has answered, so DoEBayResponse substitutes it later.
    ''' </summary>
    Private Const UserSignInURLProdCon = "https://signin.ebay.com/ws/eBayISAPI.dll?SignIn&RuName=" & eBRuNameProdCon & "&SessID=%sessionid%"
    Private Const UserSignInURLSandBoxCon = "https://signin.sandbox.ebay.com/ws/eBayISAPI.dll?SignIn&RuName=" & eBRuNameSandBoxCon & "&SessID=%sessionid%"

    Private UserSignInURLCon As String

    Private Const eBayUseCaseID = "039FJuly052010"
    Private Const eBayCompId = "What Is CompId"
    ''' <summary>
    ''' eBToken, eBSessionID and eBUserID are written by DoEBayResponse from successful replies and
    ''' by EBayHouseKeeper, and read when later requests are built.
    ''' </summary>
    Public eBToken As String
    Public eBSessionID As String
    Public eBUserID As String
    Private Const eBAuthSummitCon = _
"<soap:Body>" & vbCrLf & _
"<SetReturnURLRequest xmlns=" & Chr(34) & "urn:ebay:apis:eBLBaseComponents" & Chr(34) & ">" & vbCrLf & _
"<ErrorLanguage>en_US</ErrorLanguage>" & vbCrLf & _
"<Version>" & eBAuthSubVerKW & "</Version>" & vbCrLf & _
"<AuthenticationEntry>" & vbCrLf & _
"<PrivacyPolicyURL>http://www.myhost.com/privacypolicy</PrivacyPolicyURL>" & vbCrLf & _
"<RejectURL>https://www.myhost.com/reject</RejectURL>" & vbCrLf & _
"<RuName>CodeMunger-BR549-BidList</RuName>" & vbCrLf & _
"<TokenReturnMethod>FetchToken</TokenReturnMethod>" & vbCrLf & _
"</AuthenticationEntry>" & vbCrLf & _
"<ApplicationDisplayName>LorveTor Integrator</ApplicationDisplayName>" & vbCrLf & _
"<Action>Add</Action>" & vbCrLf & _
"</SetReturnURLRequest></soap:Body>"


    ''' <summary>
    ''' Path of the downloader's status log. EBayAPIGet deletes it before launching the downloader;
    ''' its appearance ends the wait loop, and its first line is read as the status.
    ''' </summary>
    Private StatusFfn As String

    Private APIKeyLen As Short
    Private Const Alfa = "abcdefghijklmnopqrstuvwxyz9876543210"


    Private EBayNoOfPages As Short
    Private EBayRespMaxOrdersPer As Short
    Private EBayRespStartRec As Integer
    Private PerPageLng As Integer
    Private EBayProdNdx As Integer
    Private MyPageCntLng As Integer
    Private MyPageMaxLng As Integer
    Private EndPagePtrLng As Integer
    Private RespTotalCnt As Integer
    Private EBayFilterOPNotUsed As String
    Private EBayOrClauseNotUsed As String
    Private EBayFilterFld As String
    Private ThisEBayProdNdx As Integer
    Private EBayProductIDAR() As String 'EBayProductID & "|" & pDescription

    Private Const ApplNameKW = "%%"

    ''' <summary>
    ''' TokenKW and coKw are literal keywords inside request templates; DoEBayRep replaces TokenKW
    ''' with EBayToken.
    ''' </summary>
    Private Const TokenKW = "%usertodk%"
    Private Const coKw = "%co%"

    Private EBayFilterEnd As String
    Private EBayFilterStart As String
    Private EBayFilterCount As String
    ''' <summary>
    ''' EBayWhereRep swaps the start and end keywords for EBayFilterStart and EBayFilterEnd; the
    ''' count keyword is not replaced there.
    ''' </summary>
    Private Const EBayFilterStartKW = "%start%"
    Private Const EBayFilterEndKW = "%end%"
    Private Const EBayFilterCountKW = "%count%"

    Private Const WhereDataKW = _
"<QueryParams><IntervalRange><Start>%start%</Start><End> & EBayFilterEndKW & </End><Count>%count%</Count></IntervalRange></QueryParams></OrderListQuery>"

    Private Const EBayHeaderCon = _
"<?xml version=""1.0"" encoding=""utf-8""?><ystorewsRequest><StoreID>%co%</StoreID><SecurityHeader><PartnerStoreContractToken>%usertodk%</PartnerStoreContractToken></SecurityHeader>"

    Private Const EBayReadOrderCon = _
"<OrderListQuery><Filter><Include> all </Include></Filter>" & _
"<QueryParams><IntervalRange><QueryParams><IntervalRange><Start>%start%</Start><End> & EBayFilterEndKW & </End><Count>%count%</Count></IntervalRange></QueryParams></OrderListQuery></IntervalRange></QueryParams>" & _
"</OrderListQuery>" & _
"</ResourceList></ystorewsRequest>"

    Private EBayProductID As String
    ''' <summary>
    ''' Token text taken from the auth code box through GetAuthCode. DoEBayRep loads it lazily when
    ''' it is empty, EBayAPIGet reloads it on every call, and it reaches the downloader as the /Data
    ''' argument.
    ''' </summary>
    Private EBayToken As String
    ''' <summary>
    ''' EBayAPIGet copies this into the shared XMLRequest before it builds the downloader command.
    ''' </summary>
    Private EBayReadOrderUse As String


    ''' <summary>
    ''' GetSessionID request body; DoEBayRep fills %runame% in it before it is sent.
    ''' </summary>
    Private Const eBGetSessionIDCon = _
"<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "utf-8" & Chr(34) & "?>" & _
"<GetSessionIDRequest xmlns=" & Chr(34) & "urn:ebay:apis:eBLBaseComponents" & Chr(34) & ">" & _
"<RuName>%runame%</RuName>" & _
"</GetSessionIDRequest>"

    ''' <summary>
    ''' FetchToken request body. EBXMLReplace fills %sessionid% from eBSessionID, so a successful
    ''' GetSessionID call must come first.
    ''' </summary>
    Private Const eBFetchTokenCon = _
"<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "utf-8" & Chr(34) & "?>" & _
"<FetchTokenRequest xmlns=" & Chr(34) & "urn:ebay:apis:eBLBaseComponents" & Chr(34) & ">" & _
"<SessionID>%sessionid%</SessionID>" & _
"</FetchTokenRequest>"

    ''' <summary>
    ''' Gets a user token in two steps. GetSessionID stores eBSessionID through DoEBayResponse, then
    ''' FetchToken returns the token tags. A non-empty token is written to the store's auth code box
    ''' and checked with DoAuthCodeValidate. Returns the token, or "" when a send fails, no session
    ''' ID came back, or an error was handled. pOutReason is only passed on to EBayHouseKeeper.
    ''' </summary>
    Public Function EBAYGetToken(Optional ByRef pOutReason As String = "") As String
        On Error GoTo L1
        Dim L, F, TempStrg As String
        Dim MyLoop0 As Integer
        Dim MyLoop2 As Integer
        Dim TokenExpDT As Date
        Dim TokenExp As String
        Dim UserToken As String
        Dim TokenExpInterval As Integer
        Dim RestToken As String
        ' False tells EBayHouseKeeper to set credentials without fetching a token, which stops it
        ' from calling back into this function while the auth code box is empty.
        If eBayApplID = "" Then
            If EBayHouseKeeper(pOutReason, False) = False Then Exit Function
        End If

        eBSignInURL = eBSignInURLCon
        If DoingSandbox Then
            eBSignInURL = eBSignInURLSandBoxCon
        End If
        L = eBGetSessionIDCon

        ' eBaySendRequest returns False when the send fails or DoEBayResponse rejects the reply,
        ' for example when the user cancels the sign-in prompt; the function then returns its
        ' default "".
        If eBaySendRequest(L, F, eBSignInURL, "GetSessionID") = False Then Exit Function

        ' DoEBayResponse sets eBSessionID only from a GetSessionIDResponse, so an empty value
        ' means no session exists and FetchToken is skipped.
        If eBSessionID = "" Then GoTo L0

        ' FetchToken is sent at most twice. If the first reply has no eBayAuthToken, MyLoop2 goes
        ' from 0 to 1 and the loop repeats; the second pass always exits, with or without a token.
        ' This gives the user a second attempt after answering Yes to the sign-in prompt that
        ' DoEBayResponse shows for an incomplete authorization.
        While True
            L = eBFetchTokenCon
            If eBaySendRequest(L, F, eBSignInURL, "FetchToken") = False Then Exit Function

            UserToken = GetTagData(F, "<eBayAuthToken>")
            TokenExp = GetTagData(F, "<HardExpirationTime>")
            RestToken = GetTagData(F, "<RESTToken>")

            If UserToken = "" And MyLoop2 = 0 Then
                MyLoop2 = 1
            Else
                Exit While
            End If
        End While

        ' Only the expiry text is shown; RestToken is read but not used further here.
        frmMain.lblMsg.Text = "eBay Token expiration date " & TokenExp
        fnDebug("eBay Get Token " & frmMain.lblMsg.Text, 5)
' The path that skips FetchToken also lands here, with UserToken still empty, so nothing is
' written to the form.
L0:
        If UserToken <> "" Then
            FormStores.txtAuthCode(ThisStoreNdx).Text = UserToken
            If DoAuthCodeValidate(ThisStoreNdx) = True Then
            End If
        End If
        EBAYGetToken = UserToken
        Exit Function
' Error handler. In testing mode it stops and retries the failing line; otherwise it reports the
' error and returns whatever token value is set so far, normally "".
L1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "EBAY Get Tokene Err=" & Ern & " Hex(" & Hex(Ern) & ") " & Erd
        If MyTesting = True Then
            Stop
            Resume
        End If
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Exit Function
    End Function

    ''' <summary>
    ''' Posts one XML request synchronously and returns True only when DoEBayResponse accepts the
    ''' reply. The template goes through DoEBayRep (token, RuName, product keywords), then %page%
    ''' becomes the page counter (reset to 1 here), then EBXMLReplace (session ID and %token%), and
    ''' line breaks are removed. pResponse receives the flattened reply text. A blank URL returns
    ''' False with the reason "URL is blank".
    ''' </summary>
    Private Function eBaySendRequest(ByRef pXML As String, ByRef pResponse As String, ByRef pURL As String, ByRef pAction As String, Optional ByRef pTransID As String = "", Optional ByRef pBuildArray As Boolean = True, Optional ByRef pIDOut As String = "", Optional ByRef pOutReason As String = "") As Boolean
        Dim retXMLResponse As String = ""
        Dim xmlreq As String = ""
        Dim xmlResp As String = ""
        Dim Alloc As String = ""
        Dim TokenOfDay As String = ""
        Dim XMLToSend As String = ""
        Dim B As Boolean

        ' MSXML2 XMLHTTP request object; because open() is given False as its async flag, send()
        ' blocks until the reply arrives.
        Dim HIn As New MSXML2.XMLHTTPClass


        On Error GoTo L0

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim reqXML As String
        Dim respXML As String
        Dim ErrStatus As String
        pResponse = ""

        Dim DocIn As New MSXML2.DOMDocument40Class

        frmMain.lblMsg.Text = "Starting XML SOAP Send "
        reqXML = ""

        B = True
        reqXML = "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "utf-8" & Chr(34) & "?>" & vbCrLf
        reqXML = reqXML & ""
        awsChannelAdvisorsStuff.XMLRequest = pXML
        Dim MyURL As String = pURL
        Dim ParmFlds As String = "-x"


        XMLAll = ""

        ' Paging counters are reset on every send, so %page% is always replaced with 1 here.
        MyPageCntLng = 1
        MyPageMaxLng = 200
        EndPagePtrLng = 1
        If MyURL = "" Then
            pOutReason = "URL is blank"
            retB = 2
            GoTo xx
        End If

        If MyTesting = True Then
            XMLDeb(MyURL, , , , "MyURL.txt")
        End If
        HIn.open("POST", MyURL, False)
        HIn.setRequestHeader("Content-Type", "text/xml")
        HIn.setRequestHeader("Connection", "close")
        ' eBay Trading API headers: compatibility level, developer, app and cert IDs for the
        ' selected mode, site ID and the call name taken from pAction.
        HIn.setRequestHeader("X-EBAY-API-COMPATIBILITY-LEVEL", "673")
        HIn.setRequestHeader("X-EBAY-API-DEV-NAME", eBayDevIDCon)
        HIn.setRequestHeader("X-EBAY-API-APP-NAME", eBayApplID)
        HIn.setRequestHeader("X-EBAY-API-CERT-NAME", eBayCert)
        HIn.setRequestHeader("X-EBAY-API-SITEID", "0")
        HIn.setRequestHeader("X-EBAY-API-CALL-NAME", pAction)
        ' Order matters: DoEBayRep works on the raw template first, and EBXMLReplace runs last so
        ' that session and token values are inserted after all other keywords are resolved.
        awsChannelAdvisorsStuff.XMLRequest = DoEBayRep(pXML)
        xmlreq = Replace(awsChannelAdvisorsStuff.XMLRequest, "%page%", MyPageCntLng)
        If xmlreq <> "" Then
            xmlreq = EBXMLReplace(xmlreq)
        End If
        ' Strips every CR and LF, so the body is sent as one trimmed line.
        xmlreq = Trim(Replace(Replace(Replace(xmlreq, vbCrLf, ""), vbCr, ""), vbLf, ""))
        If MyTesting = True Then
            XMLDeb(xmlreq, , , , "eBayReq")
        End If

        HIn.send(xmlreq)

        awsChannelAdvisorsStuff.XMLResponse = HIn.responseText
        ' Breaks the reply into one tag per line for the debug dump only.
        awsChannelAdvisorsStuff.XMLResponse = Replace(awsChannelAdvisorsStuff.XMLResponse, "><", ">" & vbCrLf & "<")
        If MyTesting = True Then
            XMLDeb(awsChannelAdvisorsStuff.XMLResponse, , , , "eBayResp")
        End If

        ErrStatus = HIn.getAllResponseHeaders()

        ' This chain takes out every line break and tab. Trace: "<a>"+CRLF+"<b>" becomes CR CR LF,
        ' then LF once CRs are removed, then nothing, giving "<a><b>"; so pResponse holds the
        ' reply as one line.
        awsChannelAdvisorsStuff.XMLResponse = Replace(Replace(Replace(Replace(awsChannelAdvisorsStuff.XMLResponse, vbLf, vbCrLf), vbCr, ""), vbLf, ""), vbTab, "")
        pResponse = awsChannelAdvisorsStuff.XMLResponse

        ' DoEBayResponse decides success and stores session, token and user fields; its reason
        ' comes back in xmlResp and is shown on the main label.
        If DoEBayResponse(awsChannelAdvisorsStuff.XMLResponse, pIDOut, xmlResp) = False Then
            frmMain.lblMsg.Text = xmlResp
            pOutReason = xmlResp
            GoTo xx
        End If
        eBaySendRequest = True
xx:
        fnDebug("e Bay Send Request Exit " & eBaySendRequest & " " & pOutReason)
        Exit Function
' Error handler: shows the error and restores the cursor. In testing mode it retries the line,
' except for an access-denied failure. The function then returns False.
L0:
        Ern = Err.Number
        Erd = Err.Description
        If Err.Number <> 0 Then
            MsgBox("Error " & Err.Number & ": " & Err.Description)
        End If
        System.Windows.Forms.Cursor.Current = Cursors.Default
        If MyTesting = True Then
            Stop
            If Ern = -2147024891 And Left(Erd, 17) = "Access is denied." Then

            Else
                Resume
            End If
        End If

    End Function
    ''' <summary>
    ''' Fills the interval keywords, for example "&lt;Start&gt;%start%&lt;/Start&gt;" with
    ''' EBayFilterStart "X" gives "&lt;Start&gt;X&lt;/Start&gt;"; the count keyword is left as it
    ''' is.
    ''' </summary>
    Private Function EBayWhereRep(ByRef pS) As String
        EBayWhereRep = Replace(Replace(pS, EBayFilterStartKW, EBayFilterStart), EBayFilterEndKW, EBayFilterEnd)
    End Function
    ''' <summary>
    ''' Replaces template keywords in a fixed order: partner ID, application name for "%%", the user
    ''' token, manufacturer ID, product ID, and the production RuName for %runame% in every mode. A
    ''' final "%%" pass empties any that remain, and XMLGenReplaceKW then handles the page number.
    ''' On error it reports and returns "".
    ''' </summary>
    Private Function DoEBayRep(ByRef pXML As String, Optional ByRef pPageNo As String = "") As String
        On Error GoTo L0

        Dim L, F As String
        L = pXML
        ' The token is loaded from the auth code box only the first time, so later calls reuse the
        ' cached value until EBayAPIGet reloads it.
        If EBayToken = "" Then
            EBayToken = GetAuthCode(FormStores.txtAuthCode(ThisStoreNdx).Text)
        End If
        L = Replace(Replace(Replace(Replace(Replace(Replace(Replace(L, "%DevlKeyKW%", EBayPartnerID), ApplNameKW, eBayAppName), TokenKW, EBayToken), "%manufid%", ManufID), "%productid%", EBayProductID), eBayRuNameKW, eBRuNameProdCon), ApplNameKW, "")
        L = XMLGenReplaceKW(L, , pPageNo)

        DoEBayRep = L
        Exit Function
L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "EBay XML Replace Err=" & Ern & " Hex(" & Hex(Ern) & ") " & Erd
        If MyTesting = True Then
            Stop
            Resume
        End If
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function
    ''' <summary>
    ''' Picks the credentials and sign-in URL for sandbox or production. When pGetTokenIfNil is
    ''' True, eBToken comes from EBAYGetToken if the auth code box is empty, and from GetAuthCode
    ''' otherwise; the result is True only when eBToken ends up non-empty. When pGetTokenIfNil is
    ''' False, it always returns True after setting credentials. Credentials are assigned before
    ''' EBAYGetToken runs, so that function's own eBayApplID check finds them set.
    ''' </summary>
    Private Function EBayHouseKeeper(Optional ByRef pOutReason As String = "", Optional ByRef pGetTokenIfNil As Boolean = True) As Boolean
        retB = 0
        UserSignInURLCon = UserSignInURLProdCon
        If DoingSandbox = True Then

            eBayCert = eBayCertSandBoxCon
            eBayApplID = eBayApplIDSandBoxCon
            UserSignInURLCon = UserSignInURLSandBoxCon
        Else
            eBayCert = eBayCertCon
            eBayApplID = eBayAppIdCon
        End If
        ' Trimming first means a box holding only spaces counts as empty and triggers a fresh
        ' token request.
        FormStores.txtAuthCode(ThisStoreNdx).Text = Trim(FormStores.txtAuthCode(ThisStoreNdx).Text)
        Dim OutReason As String
        Dim CodeLen As Short
        If pGetTokenIfNil = True Then
            If FormStores.txtAuthCode(ThisStoreNdx).Text = "" Then
                eBToken = EBAYGetToken(OutReason)
            Else
                eBToken = GetAuthCode(FormStores.txtAuthCode(ThisStoreNdx).Text, CodeLen)
            End If
            EBayHouseKeeper = (eBToken <> "")
        Else
            EBayHouseKeeper = True
        End If

    End Function


    ''' <summary>
    ''' Reads the Ack tag from the whitespace-stripped reply. Any Ack other than "Failure",
    ''' including a missing one, counts as success: a GetSessionIDResponse stores SessionID, and any
    ''' other reply stores EIASToken in eBToken and UserID in eBUserID. For a Failure the error
    ''' fields go to the main label. An incomplete-authorization message starts the browser sign-in
    ''' prompt; every other failure returns False with the label text as the reason.
    ''' </summary>
    Private Function DoEBayResponse(ByRef pResp As String, ByRef pIDOut As String, ByRef pOutReason As String) As Boolean

        Dim F As String = ""
        Dim Status As String = ""
        Dim Url As String = ""

        Dim SevCode As String = ""
        Dim Ec As String = ""
        Dim ShortMessage As String = ""

        Dim FoundDiffAttr As Boolean

        Dim HIn As New MSXML2.XMLHTTPClass

        On Error GoTo L2

        Dim SignInNote As String
        Dim AckPos As Integer


        Dim MainForm As frmMain = frmMain
        F = pResp
        F = RemoveWhites(F)
        AckPos = InStr(F, "<Ack>")
        Status = GetTagData(F, "<Ack>")
        If Status = "Failure" Then
            SevCode = GetTagData(F, "<SeverityCode>")
            Ec = GetTagData(F, "<ErrorCode>")
            ShortMessage = GetTagData(F, "<ShortMessage>")
            frmMain.lblMsg.Text = Status & " " & SevCode & " " & Ec & " " & ShortMessage
            ' The user has not yet approved the session, so the sign-in URL is built with the
            ' current session ID and opened with ShellExecute in the default browser. It is also
            ' put on the clipboard unless clipboard use is disabled.
            If InStr(ShortMessage, "has not completed Auth") > 0 Then
                Url = Replace(UserSignInURLCon, eBSessionIDkw, eBSessionID)
                retB = ShellExecute(0, vbNullString, Url, vbNullString, "C:\", 1)

                If bClipBoardDisabled = False Then
                    My.Computer.Clipboard.Clear()
                    My.Computer.Clipboard.SetText(Url)
                    SignInNote = "The URL has been put into the clipboard so you can paste it into your web browser address bar if it does not launch"
                Else
                    SignInNote = "There is a special URL to signin and is below & nl"
                End If
                fnDebug("Do EBay Response Sign in URL" & vbCrLf & Url, 5)
                retB = MsgBox("Please signin and authorize the program to use your eBay account then hit Yes" & vbNewLine & SignInNote & vbNewLine & vbNewLine & Url, MsgBoxStyle.YesNoCancel)

                ' Only Yes returns True, so the caller continues as if the call had worked;
                ' EBAYGetToken's retry then sends FetchToken again. No or Cancel returns False
                ' with "User Cancelled".
                If retB <> vbYes Then
                    pOutReason = "User Cancelled "
                    fnDebug("DER 2 " & frmMain.lblMsg.Text, 5, False)
                    retB = 2
                    GoTo L0
                End If
            Else
                pOutReason = frmMain.lblMsg.Text
                fnDebug("DER, frmMain.lblMsg.caption & nl & " & F, 5, False)
                GoTo L0

            End If
            DoEBayResponse = True
        Else

            If InStr(F, "GetSessionIDResponse") > 0 Then
                eBSessionID = GetTagData(F, "<SessionID>")

            Else
                eBToken = GetTagData(F, "<EIASToken>")
                eBUserID = GetTagData(F, "<UserID>")
            End If
            DoEBayResponse = True
        End If
' Common exit that logs the result and restores the cursor that eBaySendRequest changed to a wait
' cursor.
L0:
        fnDebug("O eBay Response Exit " & DoEBayResponse)
        System.Windows.Forms.Cursor.Current = Cursors.Default
        Exit Function
' Error handler: shows the error and restores the cursor; the function returns False unless
' testing mode retries the line.
L2:
        Ern = Err.Number
        Erd = Err.Description

        If Err.Number <> 0 Then
            MsgBox("Error " & Err.Number & ": " & Err.Description)
        End If
        System.Windows.Forms.Cursor.Current = Cursors.Default
        If MyTesting = True Then
            Stop
            Resume
        End If

    End Function
    ''' <summary>
    ''' Downloads orders for the current store through the external downloader. It reads the filter
    ''' setting and token, builds date arguments from the chosen option, deletes old output, temp
    ''' and status files, launches the executable minimized, then polls about once per second until
    ''' the status log or output file appears, asking the user whenever the timeout passes. A zero
    ''' first status field with three fields counts as success. Returns True on success; every abort
    ''' goes through L6 with False.
    ''' </summary>
    Public Function EBayAPIGet(Optional ByRef pOutReason As String = "") As Boolean
        On Error GoTo L7

        Dim VCmd As String
        Dim TempString As String
        Dim PathStr, DevID, AppID, CertID, MyAuthCode As String
        Dim AL As Integer
        Dim OrderStatusCodesAccept As String

        Dim L As Integer
        Dim Loc1Lng As Integer


        Dim datefmtflds As String
        Dim CTr As Integer
        Dim StatusFile As String
        Dim StatusFileSize As Integer
        Dim PrevFileSize As Integer
        Dim TempString1 As String
        Dim TimeOut As Integer
        Dim SleepTime As Integer
        Dim MyTestStr As String
        Dim FSize As Scripting.File
        Dim StatusFSize As Scripting.File
        Dim RedoFlg As Boolean
        Dim StartDT As Date
        Dim EBayAPIDownloadStatus As String


        fnDebug("EBay API Get Entered ")
        TheFFN = ""
        EbayNOTDoingPaidShipped = False
        EBayFilterFld = ""
        OrderStatusCodesAccept = frmMain.txtOrderStatusCodesAccept(ThisStoreNdx).Text

        If OrderStatusCodesAccept <> "" Then
            ' Case-insensitive "FILTER=" prefix. For example "filter=PaidNotShipped" sets
            ' EbayNOTDoingPaidShipped and " /Filter=PaidNotShipped", while "FILTER=Foo" passes "
            ' /Filter=Foo" through unchanged.
            If Left(UCase(OrderStatusCodesAccept), Len("FILTER=")) = ("FILTER=") Then

                VCmd = Mid(OrderStatusCodesAccept, Len("FILTER=") + 1)
                If UCase(VCmd) = "PAIDSHIPPED" Then
                    EbayNOTDoingPaidShipped = False
                    EBayFilterFld = " /Filter=PaidShipped "
                Else

                    If UCase(VCmd) = "PAIDNOTSHIPPED" Then
                        EbayNOTDoingPaidShipped = True
                        EBayFilterFld = " /Filter=PaidNotShipped"
                    Else
                        If VCmd <> "" Then EBayFilterFld = " /Filter=" & VCmd

                    End If
                End If
            End If
        End If
        EBayToken = GetAuthCode(FormStores.txtAuthCode(ThisStoreNdx).Text)
        ' Without pGetTokenIfNil, EBayHouseKeeper may start the interactive token flow when the
        ' auth code box is empty.
        If eBayApplID = "" Then
            If EBayHouseKeeper(TempString) = False Then
                fnDebug("EBay API Get House Keeper Failed  " & TempString)
                GoTo L6
            End If
        End If


        On Error GoTo L7


        With frmWebDownLoad
            TimeOut = Val(FormSettings.txtTimeOut.Text)
            ' Values under 120 seconds, including blank text (Val gives 0), are replaced by 550;
            ' for example "300" stays 300 and "60" becomes 550.
            If TimeOut < 120 Then TimeOut = 550 'default
            datefmtflds = ""
            If frmSettings.chkPutDateTimeInFileName.Checked = True Then
                datefmtflds = "_" & GetDateTimeString()
            End If

            VCmd = DataPath & "LorveTorDownload" & frmMain.cboStoreCurrent.Text & datefmtflds & ".tdt"
            ' Old output and its "~" temp copy are deleted so that any file found later while
            ' polling must come from this run.
            If My.Computer.FileSystem.FileExists(VCmd) Then
                Kill(VCmd)
            End If
            If My.Computer.FileSystem.FileExists(DataPath & "~" & Mid(VCmd, Len(DataPath) + 1)) Then
                Kill(DataPath & "~" & Mid(VCmd, Len(DataPath) + 1))
            End If

            PathStr = "LorveTor" & FormStores.cboStoreCurrent.Text & "Downloader"
            StatusFfn = ProdPath & Replace(EBayAPIDownloaderExe, ".exe", "") & FormStores.cboStoreCurrent.Text & ".log"
            If SleepTime > 0 Then
                TimeOut = SleepTime * 30
            End If


            Loc1Lng = InStr(MyAuthCode, "_")
            If Loc1Lng > 0 Then
                MyAuthCode = Trim(Left(MyAuthCode, Loc1Lng - 1))
            End If

            datefmtflds = ""
            If frmSettings.chkPutDateTimeInFileName.Checked = True Then
                datefmtflds = "_" & GetDateTimeString()
            End If

            FileToImport = DataPath & "LorveTorDownload" & CartProfile & datefmtflds & ".tdt"

            If My.Computer.FileSystem.FileExists(FileToImport) Then
                Kill(FileToImport)
            End If

            MyTestStr = ""

            ' Builds the temp-file path by putting "~" before the last path segment, e.g.
            ' "D\X.tdt" becomes "D\~X.tdt"; the polling loop watches this file's size.
            SAR = Split(FileToImport, "\")
            SARCnt = UBound(SAR)
            If SARCnt > 0 Then
                SAR(SARCnt) = "~" & SAR(SARCnt)
                MyTestStr = Join(SAR, "\")
                If My.Computer.FileSystem.FileExists(MyTestStr) Then
                    Kill(MyTestStr)
                End If

            End If

            VCmd = OSCommon.LorveTorProdExePath + EBayAPIDownloaderExe
            TempString1 = VCmd

            ' Without the downloader executable nothing can be fetched, so the user is told and
            ' the function exits.
            If My.Computer.FileSystem.FileExists(VCmd) = False Then
                Msg = "The LorveTor EBayhaoo Services exe is missing " & vbCrLf & VCmd
                DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

                GoTo L6
            End If

            MyPageCntLng = 1
            MyPageMaxLng = 200
            EndPagePtrLng = 1
            WhereAT = "YaG, Enter "
            Dim ZZZ1 As String = "LorveTorDownload" & FormStores.cboStoreCurrent.Text
            MyAuthCode = FormStores.txtCartID(ThisStoreNdx).Text
            Dim SellerID As String = FormStores.txtBaseURL(ThisStoreNdx).Text


            ' Blanking the last segment and joining again leaves the folder with a trailing
            ' separator, e.g. "a\b\c.tdt" gives "a\b\".
            SAR = Split(FileToImport, "\")
            SARCnt = UBound(SAR)
            FileToImportPath = ""
            If SARCnt > 0 Then
                SAR(SARCnt) = ""
                FileToImportPath = Join(SAR, "\")
            End If

            L = 0

            If FormStores.txtAuthCode(ThisStoreNdx).Text = "" Then
                frmMain.lblMsg.Text = "Authorization Code (User Token) is blank "
                Msg = frmMain.lblMsg.Text
                DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, False, Nothing)
                GoTo L6
            Else
                WhereAT = "YaG, After Auth "

                VCmd = ""
                .Timer1.Enabled = False
                awsChannelAdvisorsStuff.XMLRequest = EBayReadOrderUse
                VCmd = ""

                ' Only the date-range and last-order-date options are handled; both send UTC times
                ' formatted by GetDateTimeDBFormat. Every other option shows a message and exits.
                If .optDateRange(ThisStoreNdx).Checked = True Then
                    DT2 = .dtpTo(ThisStoreNdx).Value
                    DT = .dtpFrom(ThisStoreNdx).Value

                    VCmd = " /FromDate=" & GetDateTimeDBFormat(DT.ToUniversalTime) & " /ToDate=" & GetDateTimeDBFormat((DT2.ToUniversalTime))

                Else
                    If .optLastOrder(ThisStoreNdx).Checked = True Then

                        'Was not posible to find another way to get the latests orders
                        Msg = "Not Supported at this time "
                        MsgBox(Msg)
                        GoTo L6
                    Else
                        If .optLastID(ThisStoreNdx).Checked = True Then

                            Msg = "Not Supported at this time "
                            MsgBox(Msg)
                            GoTo L6
                        Else
                            If .optIDRange(ThisStoreNdx).Checked = True Then

                                Msg = "Not Supported at this time "
                                MsgBox(Msg)
                                GoTo L6
                            Else
                                If .optLastOrderDate(ThisStoreNdx).Checked = True Then

                                    DT = .dtpFromLast(ThisStoreNdx).Value
                                    ' Last-order-date mode runs from the saved picker value to the
                                    ' current UTC time.
                                    VCmd = " /FromDate=" & GetDateTimeDBFormat(DT.ToUniversalTime(), DT.ToUniversalTime())
                                    VCmd = VCmd & " /ToDate=" & GetDateTimeDBFormat(CDate(CStr(Now.ToUniversalTime)), CDate(CStr(TimeOfDay.ToUniversalTime)))

                                Else
                                    Msg = CartProfile & " does NOT support this function "
                                    MsgBox(Msg)
                                    GoTo L6
                                End If
                            End If
                        End If
                    End If
                End If


                Dim AppLogFFn As String = ProdPath & "~AaaTeXEBayServicesStatus" & ".log"


                StatusFfn = ProdPath & Replace(EBayAPIDownloaderExe, ".exe", "") & FormStores.cboStoreCurrent.Text & ".log"
                ' The status log is deleted with errors ignored, so a missing or locked file does
                ' not abort the run; its later existence signals that the downloader has finished.
                On Error Resume Next
                If My.Computer.FileSystem.FileExists(StatusFfn) = True Then Kill(StatusFfn)
                On Error GoTo L7

                TempString = EBayMakeData(EBayToken)
                ' The token reaches the downloader through /Data, and the debug line below masks
                ' it with "****". The raw accept-codes text is also appended as its own switch.
                VCmd = OSCommon.LorveTorProdExePath + "AaaTeXEBayServices.exe " & VCmd & "  /Data=" & TempString & " /OutFFn=" & FileToImport & " /PTH=" & ProdPath & " /LogFFn=" & StatusFfn & " /Store=" & FormStores.cboStoreCurrent.Text & EBayFilterFld

                If frmMain.txtOrderStatusCodesAccept(ThisStoreNdx).Text <> "" Then
                    VCmd = VCmd & " /" & frmMain.txtOrderStatusCodesAccept(ThisStoreNdx).Text
                End If
                fnDebug("Shelling Ebay, sl " & Replace(VCmd, TempString, "****"))
                Application.DoEvents()
                TheFFN = VCmd

                ' bStop is checked before launch and throughout polling; a stop sets retB to
                ' vbCancel and exits.
                If bStop = True Then
                    bStopIgnore = False
                    retB = vbCancel
                    GoTo L6
                End If
                ' Shell returns at once; the fixed five-second sleep gives the downloader time to
                ' start before polling begins.
                L1 = Shell(VCmd, AppWinStyle.MinimizedFocus)
                .lblMsg.Text = "Sleeping for 5 seconds - waiting for " & PathStr & ", file=" & FileToImport
                .lblMsg.Refresh()
                Sleep(5000)
                L1 = 0
                fnDebug("eBay API Get - Time out loop " & TimeOut & " " & .lblMsg.Text)
' Jumping to L3 after a timeout prompt restarts the outer loop, which resets the seconds counter
' and the start time.
L3:
                Do
                    WhereAT = "EAG, Re Do"
                    CTr = 0
                    StartDT = Now
                    Do
                        CTr = CTr + 1
                        Application.DoEvents()

                        If bStop = True Then
                            bStopIgnore = False
                            retB = vbCancel
                            GoTo L6
                        End If
                        ' The status log is written at the end of the download, so its existence
                        ' ends the inner wait.
                        If My.Computer.FileSystem.FileExists(StatusFfn) Then

                            Exit Do
                        End If

                        ' The temp file's object is fetched once, when the file first appears; its
                        ' size is shown on the label while waiting.
                        If FSize Is Nothing AndAlso My.Computer.FileSystem.FileExists(MyTestStr) Then
                            TheFFN = MyTestStr
                            FSize = SysFileObj.GetFile(MyTestStr)
                        End If
                        If Not FSize Is Nothing Then
                            WhereAT = "eBayAG, TempImportFile size"
                            On Error Resume Next
                            StatusFileSize = FSize.Size
                            On Error GoTo L7

                        End If


                        ' Elapsed seconds since StartDT. Past the timeout, Cancel aborts with
                        ' FileToImport cleared and Yes restarts the wait from L3.
                        L = DateDiff(DateInterval.Second, StartDT, Now)
                        If L > TimeOut Then
                            .lblMsg.Text = "Time out waiting for " & PathStr & ", file=" & FileToImport

                            Msg = .lblMsg.Text
                            DoErrorsNoReturnCancelStop(Msg & "Continue? ", "ERROR", "Hit Yes to continue waiting, No to terminate, Cancel to stop waiting", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

                            If retB = vbCancel Then
                                FileToImport = ""
                                GoTo L6
                            ElseIf retB = vbYes Then
                                StartDT = Now
                                GoTo L3
                            End If

                        End If

                        WhereAT = "EAG, File To Import  " & FileToImport
                        ' A finished output file also ends the wait, after a one-second pause.
                        If My.Computer.FileSystem.FileExists(FileToImport) Then
                            TheFFN = FileToImport

                            Sleep(1000)   'Leave the download manager open for 2 sec so we can see it work and how long
                            Exit Do
                        End If

                        ' While the temp file has not appeared, the status reset below is skipped
                        ' by jumping to L4; the same timeout prompt applies, and any answer other
                        ' than Yes aborts.
                        If MyTestStr <> "" Then
                            TheFFN = MyTestStr
                            If My.Computer.FileSystem.FileExists(MyTestStr) = False Then
                                WhereAT = "eBayAG, TempImportFile doesnt exist "
                                If L > TimeOut Then

                                    .lblMsg.Text = "Time out waiting for " & PathStr & " to start, file=" & FileToImport & vbCrLf & "Hit YES to continue waiting"
                                    Msg = .lblMsg.Text
                                    DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, "Hit YES to continue waiting, Not to terminate, Cancel to abort download", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                                    If retB = vbCancel Then
                                        FileToImport = ""
                                        GoTo L6
                                    ElseIf retB <> vbYes Then
                                        FileToImport = ""
                                        GoTo L6
                                    Else
                                        StartDT = Now
                                        GoTo L3
                                    End If

                                End If
                                GoTo L4
                            End If

                        End If

                        TempString = ""
                        If AppLogFFn <> "" Then
                            TempString = ", Status - nothing downloaded yet"
                        End If
                        WhereAT = "EAG, B4 Timer Loop  " & FileToImport


' Progress line showing seconds polled, the timeout and the temp file size, followed by a
' one-second sleep per pass.
L4:
                        .lblMsg.Text = "Waiting for " & PathStr & ", Secs=" & CTr & ", Timeout=" & TimeOut & " Output file size in bytes=" & VB6.Format(StatusFileSize, "#,###,##0") & " " & TempString

                        Application.DoEvents()
                        If bStop = True Then
                            bStopIgnore = False
                            retB = vbCancel
                            GoTo L6
                        End If
                        .lblMsg.Refresh()
                        fnDebug(.lblMsg.Text, 5, False, True, True)
                        Sleep(1000)   'Leave the download manager open for 2 sec so we can see it work and how long

                        PrevFileSize = StatusFileSize
                    Loop
                    ' After the inner loop, wait five more seconds so the downloader can finish
                    ' writing before the status is read.
                    Sleep(5000) 'five seconds
                    WhereAT = "EAG, After Timer Loop  " & FileToImport

                    EBayAPIDownloadStatus = "99,No Status log found"

                    TheFFN = StatusFfn

                    ' The first line of the status log is the result; if the log is missing, the
                    ' default "99,No Status log found" stays and fails the check below.
                    If My.Computer.FileSystem.FileExists(StatusFfn) = True Then
                        TheFFN = StatusFfn

                        L = FreeFile()
                        FileOpen(L, StatusFfn, OpenMode.Input, OpenAccess.Default)

                        If Not EOF(L) Then EBayAPIDownloadStatus = LineInput(L)
                        FileClose(L)
                        Exit Do
                    End If


                    ' Without a status log, a status file that has grown allows one extra round of
                    ' waiting (RedoFlg); a second growth, or no growth at all, ends polling.
                    If StatusFSize Is Nothing Then
                        StatusFSize = SysFileObj.GetFile(StatusFfn)
                    End If
                    If StatusFSize Is Nothing Then
                        fnDebug("E BAY API Get Status File is STILL Nothing " & StatusFfn)
                        Exit Do
                    Else
                        If StatusFSize.Size > PrevFileSize Then

                            If RedoFlg = True Then
                                Exit Do
                            Else

                                RedoFlg = True
                                frmWebDownLoad.lblMsg.Text = "File still growing - restarting timeout "
                                fnDebug("Do EBayAPI Stuff - REDO REDO --- " & frmWebDownLoad.lblMsg.Text)
                                Sleep(2000)
                            End If
                        Else
                            Exit Do
                        End If
                    End If


                Loop


                SAR = Split(EBayAPIDownloadStatus, ",")
                SARCnt = UBound(SAR)
                fnDebug("Do eBay API Get stuff - status=" & EBayAPIDownloadStatus)

                ' Success needs a numeric zero first field and exactly three comma-separated
                ' fields, e.g. "0,ok,Count=12". "99,No Status log found" fails both tests. Only
                ' Cancel aborts; other answers go on.
                If (IsNumeric(SAR(0)) = False OrElse Val(SAR(0)) <> 0) OrElse SARCnt <> 2 Then

                    Msg = "Invalid/error status reported from EBay Service status=" & vbCrLf & EBayAPIDownloadStatus & vbCrLf

                    DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

                    If retB = vbCancel Then
                        frmWebDownLoad.lblMsg.Text = "Canceled (DISS00112) " & Msg
                        frmMain.lblMsg.Text = frmWebDownLoad.lblMsg.Text
                        GoTo L6
                    End If
                End If


                WhereAT = "EAG, 111111111111  " & FileToImport
                ' Takes the text after "Count=" up to the next space. For "0,x,Count=12 y", L
                ' points at "1", the space is two characters further on, and Mid takes 3
                ' characters, which trim to "12". With no later space it reads to the end of the
                ' string.
                L = InStr(EBayAPIDownloadStatus, "Count=")
                VCmd = ""
                If L > 0 Then

                    L = L + 6
                    Loc1Lng = InStr(L, EBayAPIDownloadStatus, " ")
                    If Loc1Lng = 0 Then
                        Loc1Lng = Len(EBayAPIDownloadStatus)
                    End If

                    VCmd = Trim(Mid(EBayAPIDownloadStatus, L, Loc1Lng - L + 1))

                End If

                ' Shows the third status field when it is present, otherwise the whole status
                ' line.
                .lblMsg.Text = "Download complete. file=" & FileToImport & ", " & If(SARCnt >= 2, SAR(2), EBayAPIDownloadStatus)
                fnDebug("Do EBayAPI Get " & .lblMsg.Text, 5, False)

                fnDebug("Web Download XML pages complete File To Import=" & FileToImport)

                ' Marks the download as having data so that the import step that follows can use
                ' FileToImport.
                frmWebDownLoad.SetCtls(True)
                OutWebCntLng = 2
                WebHaveSome = True
            End If
        End With
        ' Resets the last-download pickers to now, so the next last-order-date run starts from
        ' here.
        frmWebDownLoad.dtpFromLast(ThisStoreNdx).Value = Today()
        frmWebDownLoad.dtpFromLastTime(ThisStoreNdx).Value = Now()

        EBayAPIGet = True
' Common exit for success and every abort path; restores the download form's tab view.
L6:

        fnDebug("EBAY API Get Exit " & EBayAPIGet & " " & pOutReason)
        frmWebDownLoad.WB.Visible = False
        frmWebDownLoad.ssTabWebs.Visible = True
        Exit Function

' Error handler; testing mode retries the failing line.
L7:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "EBay Get Err=" & Ern & " " & Erd

        If MyTesting = True Then
            Stop
            Resume
        End If

        fnDebug(Msg & " the ffn=" & TheFFN & " Temp Import FFn=" & MyTestStr)
        ' Error 53 (file not found) raised while the temp file is being tracked clears FSize and
        ' resumes, so the temp file vanishing mid-poll only makes it be looked up again. Any other
        ' error is reported and exits through L6 with False.
        If Ern = 53 Then
            If TheFFN = MyTestStr Then
                FSize = Nothing
                Resume Next
            End If
            Msg = Msg & vbCrLf & vbCrLf & TheFFN
        End If
        pOutReason = Msg
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

        Resume L6

    End Function

    ''' <summary>
    ''' Returns the key unchanged, and that value becomes the downloader's /Data argument. The
    ''' handler covers error 70 (permission denied) with a Yes/No/Cancel prompt: Yes retries, No
    ''' calls CloseEnd, and otherwise FileToImport is cleared.
    ''' </summary>
    Private Function EBayMakeData(ByRef pkey As String) As String

        Dim KeyLen As Integer


        On Error GoTo L1
        EBayMakeData = pkey
        Exit Function

L1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do EBay API Make Data err=" & Ern & " Hex(" & Hex(Ern) & ") " & Erd

        If MyTesting = True Then
            Stop
            Resume
        End If

        If Ern = 70 Then
            retB = MyMsgBox("There is a process locking the below file. Please hit Yes when it's free, No to Termintate, Cancel to cancel download", MsgBoxStyle.YesNoCancel, "")
            If retB = vbYes Then Resume
            If retB = vbNo Then CloseEnd()
            FileToImport = ""
        Else
            DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

        End If

    End Function

    ''' <summary>
    ''' Last substitution pass in eBaySendRequest: the session keyword gets eBSessionID, "%token%"
    ''' gets eBToken, and any "%%" left over is removed. On error it reports and returns "".
    ''' </summary>
    Private Function EBXMLReplace(ByRef pXML As String) As String
        On Error GoTo L0

        Dim L As String
        L = pXML
        L = Replace(Replace(Replace(Replace(L, eBSessionIDkw, eBSessionID), "%token%", eBToken), ApplNameKW, ""), ApplNameKW, "")
        EBXMLReplace = L
        Exit Function
L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Yahoo XML Replace Err=" & Ern & " Hex(" & Hex(Ern) & ") " & Erd
        If MyTesting = True Then
            Stop
            Resume
        End If
        DoErrorsNoReturn(Msg, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function




End Module
