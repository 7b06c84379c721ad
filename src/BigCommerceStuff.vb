Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Xml
Imports System.Xml.Xsl
Imports Newtonsoft.Json
''' <summary>
''' Talks to the store's order API over HTTP with Basic authentication, turns the downloaded orders
''' into an import file through an XSLT stylesheet, and can push one item's stock quantity back to
''' the store. BigCommerceAPIGet drives a download: it checks the stylesheet, loads the status
''' name/id table once through GetStatuses, then lets BigCommerceGetOrderPages build the query
''' (GetURLParms plus a status filter), fetch page after page, have GetSubNodes fill each order's
''' products, shipping addresses and coupons through GetXMLFromURL, and stitch the pages into one
''' orders document that is transformed into FileToImport. Credentials come from the store forms at
''' the current store index, and BigCommerceHouseKeeper copies them into APIUser and APIKey, which
''' BigCommerceSendSimpleRequest and the upload methods read. A SKU-to-product-id dictionary carries
''' lookups between the product methods. All state is module-level and tied to the forms, and every
''' long loop polls bStop so the user can end a run.
''' </summary>
Module BigCommerceStuff
    ''' <summary>
    ''' Filled by GetStatuses together with BigCommerceStatusAR: slot i holds the id whose
    ''' uppercased name sits in slot i of the other array, so a name found with Array.IndexOf gives
    ''' its id at the same index.
    ''' </summary>
    Private BigCommerceStatusIdAR() As String
    ''' <summary>
    ''' Stays Nothing until a status list has been read; BigCommerceAPIGet tests for Nothing so it
    ''' calls GetStatuses only once per session.
    ''' </summary>
    Private BigCommerceStatusAR() As String
    ''' <summary>
    ''' Set by BigCommerceAPIGet to the one-element arrays {"Data"} and {"errormessage"} at the
    ''' start of every download, replacing whatever they held before.
    ''' </summary>
    Public BigCommerceGoodTagsAR() As String
    Public BigCommerceBadTagsAR() As String
    ''' <summary>
    ''' The %...% markers in these templates are placeholders that callers replace with values; a
    ''' payload still holding '&gt;%' right after a tag has a marker left unfilled, which
    ''' BigCommerceSendSimpleRequest checks for in testing mode.
    ''' </summary>
    Public Const BigCommerceFromOrderCon As String = "<fromOrder>%OrderID%</fromOrder>"
    Public Const BigCommerceAPIGetOrdersXMLCon As String = "<xmlrequest><username>%user%</username><usertoken>%token%</usertoken><requesttype>orders</requesttype><requestmethod>GetOrders</requestmethod><details><start>%start%</start><fromOrder>%OrderID%</fromOrder></details></xmlrequest>"
    Public Const BigCommerceAPIGet1OrderXMLCon As String = "<xmlrequest><username>%user%</username><usertoken>%token%</usertoken><requesttype>orders</requesttype><requestmethod>GetOrder</requestmethod><details><orderId>%OrderID%</orderId></details></xmlrequest>"
    Public Const KWOrderStatus As String = "%OrderStatus%"
    Public Const BigCOmmerceGetFromDateTimeXMLCon As String = "<min_date_created>%datefrom%</min_date_created>"
    Public Const BigCOmmerceGetToDateTimeXMLCon As String = "<max_date_created>%dateto%</max_date_created>"
    Public Const BigCommerceOrderStatusCon As String = "<ordstatus>%OrderStatus%</ordstatus>"
    Public Const BigCommerceUpdateProductXMLCon As String = "<id>%OrderID%</id><inventory_level>%qty%</inventory_level>"
    Private SaveOrdNo As Integer
    Private TotalOrderCnt As Integer
    Private TotalBlockCnt As Integer
    ''' <summary>
    ''' SKU to product id cache shared by the product methods: BigCommerceGetAllProducts recreates
    ''' it, the by-id and by-SKU lookups create it on demand and add to it, and
    ''' BigCommerceGetProductID only reads it. Dictionary.Add throws on a key already present, which
    ''' those methods catch and report as a failure.
    ''' </summary>
    Private BigCProductDict As Generic.Dictionary(Of String, String)
    ''' <summary>
    ''' Built once when the module is first used; BigCommerceAPIGet stops with a reason when no file
    ''' exists at this path.
    ''' </summary>
    Private pXSLTFFn As String = CommonM.XMLPath & "BigCommerce.xslt"
    ''' <summary>
    ''' Suffix of the form '_yyyyMMdd_HHmmss' set at the start of each download and added to the
    ''' import file and page file names; empty in testing mode, so the same files are overwritten
    ''' each run.
    ''' </summary>
    Private DateTime4FFn As String = ""
    ''' <summary>
    ''' Read from the main form when the module initializes and refreshed by BigCommerceHouseKeeper;
    ''' used in messages and file names.
    ''' </summary>
    Private StoreName As String = FormMain.cboStoreCurrent.Text
    ''' <summary>
    ''' Drives the Accept and Content-Type headers ('application/' plus this value) and the file
    ''' extensions; only the 'xml' value has a branch that parses and merges pages in
    ''' BigCommerceGetOrderPages.
    ''' </summary>
    Public BCFormat As String = "xml"
    Private MaxOrdersPerBlock As Integer = 50
    Private SaveXMLStr As String = ""
    Public BigCommerceUpdateOrderXMLCon As String = "<id>%OrderID%</id><status"
    ''' <summary>
    ''' Filled by BigCommerceHouseKeeper even when it fails, so a blank APIKey makes
    ''' BigCommerceSendSimpleRequest and the SKU lookup run the housekeeper again before their next
    ''' request.
    ''' </summary>
    Private APIUser As String = ""
    Private APIKey As String = ""
    ''' <summary>
    ''' Reads the user from txtCartID and the key from txtAuthCode (through GetAuthCode) for the
    ''' current store index and returns in pOutAuth the Base64 of the ASCII text 'user:key', the
    ''' value that follows 'Basic ' in an Authorization header. For user 'u' and key 'k' the text
    ''' 'u:k' encodes to 'dTpr'. Returns False with a reason when either part is blank, leaving
    ''' pOutAuth untouched.
    ''' </summary>
    Private Function BigCommerceHouseKeeper(ByRef pOutAuth As String, Optional ByRef pOutReason As String = "") As Boolean
        '****************************************************************************
        'Summary:Get and setup API authorization(User/Key and associated items 
        '****************************************************************************
        pOutReason = ""

        ' Refreshed on every call so messages and file names follow the store currently chosen on
        ' the main form.
        StoreName = FormMain.cboStoreCurrent.Text
        Dim rv, MyUser, myToken As String
        Dim MyDoing As String
        MyUser = FormStores.txtCartID(ThisStoreNdx).Text
        myToken = FormStores.txtAuthCode(ThisStoreNdx).Text
        rv = GetAuthCode(myToken)

        ' Both parts must be non-blank to succeed; the three other branches only choose the
        ' wording of the reason, and the result stays False in all of them.
        If MyUser <> "" AndAlso rv <> "" Then
            Dim strform As String = MyUser & ":" & rv
            Dim tbytes As Byte() = Encoding.ASCII.GetBytes(strform)
            pOutAuth = Convert.ToBase64String(Encoding.ASCII.GetBytes(strform))
            BigCommerceHouseKeeper = True
        ElseIf MyUser = "" AndAlso rv = "" Then
            pOutReason = "User and Password(apikey are blank "
        ElseIf MyUser = "" AndAlso rv <> "" Then
            pOutReason = "User is blank "
        Else
            pOutReason = "authorization code(apikey) is blank "
        End If
        ' Stored even on failure, so a later APIKey = "" test still sees a blank key and retries
        ' the housekeeper.
        APIUser = MyUser
        APIKey = rv
    End Function
    ''' <summary>
    ''' Fetches the status list from the base URL plus 'order_statuses' and fills the parallel id
    ''' and name arrays, returning True only when some text came back. A blank pAuth is filled
    ''' through the ByRef housekeeper call, so callers may pass an empty string.
    ''' </summary>
    Private Function GetStatuses(ByVal pAPIURL As String, ByVal pAuth As String, Optional ByRef poutReason As String = "") As Boolean
        If pAuth = "" Then BigCommerceHouseKeeper(pAuth, poutReason)
        pAPIURL = CommonM.SlashAdd(pAPIURL, "/") & "order_statuses"
        Dim ndx As Integer
        Dim txt As String = GetXMLFromURL(pAPIURL, "Basic " & pAuth, poutReason)
        Dim rv As Boolean
        Dim MyDoing As String
        ' An empty reply leaves the arrays as they were and returns False; a reply that is not
        ' well-formed XML makes LoadXml throw, and with no handler here the exception goes to the
        ' caller's handler.
        If txt <> "" Then
            Dim xd As New XmlDocument
            xd.LoadXml(txt)
            Dim start As String = "<orderstatus>"
            ' The arrays are sized from a text count of '<orderstatus>' rather than from parsed
            ' nodes; three occurrences give cnt 2 after the decrement, and ReDim (2) makes three
            ' slots, indexes 0 to 2.
            Dim cnt As Integer = CommonM.HowMany(txt, start)
            cnt -= 1
            ReDim BigCommerceStatusIdAR(cnt)
            ReDim BigCommerceStatusAR(cnt)
            ' Walks the children of the root 'orderstatuses' element, each of which must have 'id'
            ' and 'name' children. Names are uppercased so user-typed status names can be matched
            ' in any case, e.g. 'Awaiting Payment' is stored as 'AWAITING PAYMENT'.
            For Each Xn As XmlNode In xd.SelectSingleNode("orderstatuses")
                BigCommerceStatusIdAR(ndx) = Xn("id").InnerText
                BigCommerceStatusAR(ndx) = UCase(Xn("name").InnerText)
                MyDoing = "Get Status Id=" & BigCommerceStatusIdAR(ndx) & " Get Status=" & BigCommerceStatusAR(ndx)
                fnDebug(MyDoing)
                ndx += 1
            Next
            rv = True
        End If
        MyDoing = "Get Statuses Exit " & rv & " " & poutReason & " cnt=" & ndx
        fnDebug(MyDoing)

        Return rv
    End Function
    ''' <summary>
    ''' Sends pPayload as ASCII bytes in the body of a pMethod request to pURL and returns the
    ''' reply, flattened to one line, in pOutResponse. Returns True for any non-empty reply except
    ''' an '&lt;xml' reply lacking '&lt;statusCode&gt;1&lt;/statusCode&gt;'; an empty reply, a
    ''' non-OK status, a stop request, missing credentials or an exception return False with
    ''' pOutReason set.
    ''' </summary>
    Private Function BigCommerceSendSimpleRequest(ByVal pPayload As String, ByVal pURL As String, Optional ByVal pMethod As String = "GET", Optional ByRef pOutResponse As String = "", Optional ByRef pOutReason As String = "") As Boolean
        ' Statics keep their values across calls: Cnt numbers the request and response dump files
        ' in testing mode, and testXML makes the no-update breakpoint fire only on the first call.
        Static Cnt As Integer
        Static testXML As Boolean
        Dim Ndx As Integer
        '*****************************************************************************
        'Summary:Response may come back as html or a message link or xml
        'if Html: we need to parse out text message and load eMsg
        'if link we need to call link to disply html
        'if xml we can save text and try to parse our error information from the xml.
        'And submit it to ErrorHandling and return reason as true
        '*****************************************************************************
        Dim LookF4, LookF4Copy, LookF4Todo As String
        LookF4 = ""
        LookF4Copy = ""
        LookF4Todo = ""
        On Error GoTo L2
        pOutReason = ""
        pOutResponse = ""
        ' A '>%' sequence means a template placeholder right after a tag was never replaced, e.g.
        ' '<id>%OrderID%</id>' left as is; in testing mode such a payload is refused before
        ' anything is sent.
        If pPayload <> "" AndAlso pPayload.Contains(">%") Then
            Ndx = Ndx
            If MyTesting Then
                Return False
            End If
        End If

        LookF4 = ""
        LookF4Copy = "kkkk"
        LookF4Todo = "nnnn"
        If MyTesting Then
            LookF4Copy = APIKey
            LookF4 = APIUser
        End If
        ' Outside testing mode the key is replaced with fixed text and the user removed in the
        ' logged payload; in testing mode LookF4 and LookF4Copy hold the real user and key, so the
        ' payload is logged unchanged.
        fnDebug("Mobi Work Send Simple Request Entered Payload=" & vbCrLf &
                Replace(Replace(Replace(pPayload, APIKey, LookF4Copy), APIUser, LookF4), APIKey, LookF4Todo) & vbCrLf)
        ' DoEvents lets the form process a Stop click; bStop then ends the call with retB set to
        ' 2, the value callers check to abandon the whole run.
        DoEvents()
        If bStop Then
            bStopIgnore = False
            retB = 2
            GoTo L1
        End If

        ' Credentials are loaded lazily on the first request; if they cannot be built the user
        ' sees a Yes/No error and the call returns False.
        If APIKey = "" Then
            If BigCommerceHouseKeeper(LookF4, pOutReason) = False Then
                LabelUpdate(FormWebUpload.lblMsg, pOutReason)
                DoErrorsNoReturn(pOutReason,
                                 "ERROR" & vbTab & vbTab & vbTab & pOutReason,
                                 "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo)
                GoTo L1
            End If
        End If

        Dim MyReq As String = pPayload
        Dim response As HttpWebResponse = Nothing, web_request As WebRequest = Nothing,
            MyWebResp As WebResponse = Nothing,
            responceStream As Stream = Nothing,
            reader As StreamWriter = Nothing,
            wrResponse As WebClient = Nothing,
            sr As StreamReader = Nothing, requestStream As Stream = Nothing, ResponseFromWebPage As String = ""
        Dim postArray() As Byte = Nothing
        ' ContentLength is set from this byte array, so an empty payload gives a zero-length body.
        postArray = Encoding.ASCII.GetBytes(MyReq)
        Dim httpResponse As Net.HttpWebResponse = Nothing, httpRequest As Net.HttpWebRequest = Nothing
        fnDebug("BigCommerce Send Simple Request Payload=" & MyReq, 6)
        If MyTesting Then
            My.Computer.FileSystem.WriteAllText(Ztemp & "Last.Payload", MyReq, False)
        End If
        ' With TestingDontUpdate on, nothing is sent: the call reports success with the reason
        ' 'Testing No update', breaking into the debugger only the first time.
        If MyTesting AndAlso TestingDontUpdate Then
            If testXML = False Then
                testXML = True
                Stop
            End If
            pOutReason = "Testing No update"
            BigCommerceSendSimpleRequest = True
            GoTo L1
        End If
        If MyTesting Then
            ' Each real request in testing mode takes the next Cnt number, so its payload and
            ' response dump files pair up by name.
            Cnt = Cnt + 1
            XMLDeb(MyReq,, "", Ztemp & "BigCommerceReq_" & Cnt & ".Payload", "")
        End If
        web_request = HttpWebRequest.Create(pURL)
        web_request.Method = pMethod
        web_request.Headers.Add("AuthenticationType", "Global HTPP Settings")
        web_request.Headers.Add("Authorization", "Basic " & Convert.ToBase64String(Encoding.ASCII.GetBytes(APIUser & ":" & APIKey)))
        ' A GET carries no body.
        If pMethod <> "GET" Then
            web_request.ContentLength = postArray.Length
            requestStream = web_request.GetRequestStream()
            requestStream.Write(postArray, 0, postArray.Length)
            requestStream.Close()
        End If
        response = web_request.GetResponse()
        ' Any status other than 200 with the description 'OK' is shown on the main form and
        ' returned as the reason; 4xx and 5xx statuses make GetResponse throw a WebException
        ' instead, which lands in L2.
        If response.StatusCode <> Net.HttpStatusCode.OK OrElse response.StatusDescription <> "OK" Then
            FormMain.lblMsg.Text = "BigCommerce Authentication Http Err  " & CInt(response.StatusCode) & " " & response.StatusDescription
            FormMain.lblMsg.Refresh()
            response.Close()
            pOutReason = FormMain.lblMsg.Text
            GoTo L1
        End If
        Ndx = Ndx
        responceStream = response.GetResponseStream()

        sr = New StreamReader(responceStream)
        pOutResponse = sr.ReadToEnd()
        sr.Close()
        sr = Nothing
        If MyTesting Then
            XMLDeb(pOutResponse,, "", Ztemp & "BigCommerceResp_" & Cnt & ".Payload")
        End If
        ' Line breaks and tabs are removed so the prefix and tag tests below work on a single line
        ' of text.
        pOutResponse = Replace(Replace(Replace(Replace(pOutResponse, vbCrLf, ""), vbCr, ""), vbLf, ""), vbTab, "")
        If pOutResponse <> "" Then
            ' Only a reply starting with '<xml' is checked for a status code; GetTagData pulls the
            ' statusCode and statusDetails texts, so code 2002 with its details becomes a reason
            ' beginning 'Error from BigCommerce code=2002' and the call returns False.
            If pOutResponse.StartsWith("<xml") Then
                If Not pOutResponse.Contains("<statusCode>1</statusCode>") Then
                    '<root>
                    '<statusCode>2002</statusCode>
                    '<statusDetails>(invalid_parameter) cpp.inventory : The field is invalid.</statusDetails>
                    '</root> "
                    LookF4 = GetTagData(pOutResponse, "<statusCode>", 1)
                    LookF4Copy = GetTagData(pOutResponse, "<statusDetails>", 1)
                    pOutReason = "Error from BigCommerce code=" & LookF4 & " " & LookF4Copy
                    GoTo L1
                End If
            Else
                If Left(pOutReason, 5).Contains("{") Then
                    Ndx = Ndx
                Else
                    Ndx = Ndx
                    ' A reply reaching this branch is saved to a '~' file in ProdPath named from
                    ' the cart profile and store for inspection, and a reason is set, yet the
                    ' result below is still True because the reply was not empty.
                    My.Computer.FileSystem.WriteAllText(ProdPath & "~" & CartProfile & "_" & StoreName & "_response.txt", pOutResponse, False)
                    pOutReason = "Unknown response type from " & StoreName & " (" & CartProfile & ")"
                End If
            End If
            BigCommerceSendSimpleRequest = True
        End If
L1:
        fnDebug("BigCommerce Send Simple Request Exit " & BigCommerceSendSimpleRequest & " " & pOutReason)
        Exit Function
' Any exception lands here: the reason carries the error number, text and the payload with the key
' replaced by zeros, the full text goes to the debug log, and the dialog text is cut at 700
' characters, so a 1,200-character reason shows its first 700 followed by '...more'. Resume L1
' then leaves through the normal exit log.
L2:
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "BigCommerce Send Simple Request  Err=" & Ern & " " & Erd & " Request" & vbCrLf & Replace(pPayload, APIKey, "000000000")
        If MyTesting Then
            Stop
        End If
        LookF4 = Replace(pOutReason, APIKey, "000000000") ' for security
        LookF4Copy = Replace(pOutReason, APIKey, "000000000") ' for security
        If LookF4.Length > 700 Then
            fnDebug(LookF4)
            LookF4 = Left(LookF4, 700) & vbCrLf & "...more"
        End If
        fnDebug("Response=" & vbCrLf & LookF4Copy & vbCrLf)
        DoErrorsNoReturn(LookF4,
                        "CRITICAL" & vbTab & vbTab & vbTab & LookF4Copy,
                        "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel)
        Resume L1
    End Function
    ''' <summary>
    ''' Reads which download option is checked on FormWebDownload for the current store and appends
    ''' the matching query parameters to Parms2Add, joining them with pParmSep and switching it to
    ''' '&amp;' after the first so the caller can keep appending. Returns True when an option was
    ''' handled; an unhandled option shows a message box and leaves the result unset.
    ''' </summary>
    Private Function GetURLParms(ByRef Parms2Add As String, ByRef pURL As String, ByRef OutPath As String,
Optional ByRef pParmSep As String = "?", Optional ByRef pOutReason As String = "") As Object
        '******************************************************************************************
        'Summary:Get parms from options on the download page of the form
        'Retuns true on success and data is in pParms2Add 
        'pOutReason is the reason returned from the request
        '******************************************************************************************
        Dim from As Integer = 0
        Dim Ms As Integer = 0, Mn As Integer = 0, Hs As Integer = 0
        Dim M2UtcOff As Integer = 0
        Dim CorrectDateTime As Boolean
        Dim MyOffSet As String = ""
        Dim FromStrT As String = ""
        Dim ToStrT As String = ""
        Dim FromStr As String = ""
        Dim ToStr As String = ""
        On Error GoTo L2
        ' A blank separator is treated as the start of a query string.
        If pParmSep = "" Then pParmSep = "?"
        ' No filter: the URL gets no order or date parameters, and the API's own defaults decide
        ' which orders come back.
        If FormWebDownload.optNoParms(ThisStoreNdx).Checked = True Then
            from = from ' Get Orders does not like orderIdsDownloading latest and greatest
        ElseIf FormWebDownload.optLastID(ThisStoreNdx).Checked = True Then
            'min_id=1 Minimum Order ID to return.  The default is 1.
            FormWebDownload.txtLastOrderID(ThisStoreNdx).Text = Trim(FormWebDownload.txtLastOrderID(ThisStoreNdx).Text)
            ' min_id is one past the last downloaded number, so that order is not fetched again:
            ' last id 1050 gives 'min_id=1051', and a blank box gives Val = 0 and 'min_id=1'.
            from = Val(FormWebDownload.txtLastOrderID(ThisStoreNdx).Text)
            Parms2Add = Parms2Add & pParmSep & "min_id=" & from + 1
            pParmSep = "&"
        ElseIf FormWebDownload.optLastOrder(ThisStoreNdx).Checked = True Then
            'min_id=1 Minimum Order ID to return.  The default is 1.
            FormWebDownload.txtLastOrder(ThisStoreNdx).Text = Trim(FormWebDownload.txtLastOrder(ThisStoreNdx).Text)
            ' Same rule as the last-ID option, read from the last-order box instead.
            from = Val(FormWebDownload.txtLastOrder(ThisStoreNdx).Text)
            Parms2Add = Parms2Add & pParmSep & "min_id=" & from + 1
            pParmSep = "&"
        ElseIf FormWebDownload.optOrderRange(ThisStoreNdx).Checked = True Then
            ' Both bounds go through Val, so '100' and '150' give 'min_id=100&max_id=150', and a
            ' blank bound becomes 0.
            FormWebDownload.txtFromOrder(ThisStoreNdx).Text = Trim(FormWebDownload.txtFromOrder(ThisStoreNdx).Text)
            FormWebDownload.txtToOrder(ThisStoreNdx).Text = Trim(FormWebDownload.txtToOrder(ThisStoreNdx).Text)
            FromStr = FormWebDownload.txtFromOrder(ThisStoreNdx).Text
            ToStr = FormWebDownload.txtToOrder(ThisStoreNdx).Text
            Parms2Add = Parms2Add & pParmSep & "min_id=" & Val(FromStr)
            pParmSep = "&"
            Parms2Add = Parms2Add & pParmSep & "max_id=" & Val(ToStr)
        ElseIf FormWebDownload.optIDRange(ThisStoreNdx).Checked = True Then
            ''min_id=1 Minimum Order ID to return.  The default is 1.
            from = from
            ' Sends the same min_id and max_id parameters as the order range, read from the
            ' order-ID boxes instead.
            FormWebDownload.txtFromOrderID(ThisStoreNdx).Text = Trim(FormWebDownload.txtFromOrderID(ThisStoreNdx).Text)
            FormWebDownload.txtToOrderID(ThisStoreNdx).Text = Trim(FormWebDownload.txtToOrderID(ThisStoreNdx).Text)
            FromStr = FormWebDownload.txtFromOrderID(ThisStoreNdx).Text
            ToStr = FormWebDownload.txtToOrderID(ThisStoreNdx).Text
            Parms2Add = Parms2Add & pParmSep & "min_id=" & Val(FromStr)
            pParmSep = "&"
            Parms2Add = Parms2Add & pParmSep & "max_id=" & Val(ToStr)
        ElseIf FormWebDownload.optLastOrderDate(ThisStoreNdx).Checked = True Then
            CorrectDateTime = FormWebDownload.chkLastDateIsGMT(ThisStoreNdx).Checked OrElse
                    FormStoresAdvanced.chkStoreTimeIsGMT(ThisStoreNdx).Checked
            CorrectDateTime = True
            ' The date and the time come from two separate pickers and are joined through their
            ' text forms (yyyy-MM-dd HH:mm:ss, read alike in every culture) into one local DT1.
            DT1 = CDate(Format(FormWebDownload.dtpFromLast(ThisStoreNdx).Value(), "yyyy-MM-dd") & " " &
                        Format(FormWebDownload.dtpFromLastTime(ThisStoreNdx).Value(), "HH:mm:ss"))
            DT2 = DT1.ToUniversalTime
            Dim MyFmt As String = "dd MMM yyyy HH:mm:ss" 'can also be MM/dd/yyyy HH:mm:ss but not http mode 
            ' DT1 minus its UTC form gives the local UTC offset in minutes: at UTC+2 this is 120,
            ' giving Mn 2, Ms 0 and the offset '+0200'; at UTC-5 it is -300, giving Mn -5 and
            ' '-0500', the minus sign coming from Format rather than from the '+' branch.
            from = DateDiff(DateInterval.Minute, DT2, DT1)

            'find the UTC offset in hours and minutes
            Ms = from Mod 60
            ' Integer division gives whole hours and Mod the remaining minutes; for UTC+5:30 the
            ' 330 minutes split into 5 and 30, which format to '+0530'.
            Mn = from \ 60
            If (TimeZoneInfo.Local.IsDaylightSavingTime(DT1)) Then
            End If
            MyOffSet = Format(Mn, "00") & Format(Ms, "00")
            If Mn > 0 Then MyOffSet = "+" & MyOffSet
            ' The value is the local date and time in 'dd MMM yyyy HH:mm:ss' form, a space, then
            ' the offset.
            FromStrT = pParmSep & "min_date_created=" & DT1.ToString(MyFmt, Globalization.CultureInfo.InvariantCulture) & " " & MyOffSet '2005-07-04T22:13:37+02:00
            Parms2Add = Parms2Add & FromStrT
            pParmSep = "&"
            ' Spaces and colons across all of Parms2Add are percent-encoded, so a time of 22:13:37
            ' travels as '22%3A13%3A37' and each space as '%20'; the '+' of the offset is left as
            ' it is.
            Parms2Add = Replace(Replace(Parms2Add, " ", "%20"), ":", "%3A") 'to make readable in url
            from = from
        ElseIf FormWebDownload.optDateRange(ThisStoreNdx).Checked = True Then
            If pURL.Contains("?") = False Then pURL = CommonM.SlashAdd(pURL, "/")
            ' The range sends dates only: min_date_created is the From day in yyyy-MM-dd form.
            DT1 = CDate(Format(FormWebDownload.dtpFrom(ThisStoreNdx).Value, "yyyy-MM-ddT00:00:00"))
            DT2 = DT1.ToUniversalTime
            If pURL.EndsWith("/") = False AndAlso pURL.Contains("?") = False Then Parms2Add = "/"
            Parms2Add = Parms2Add & pParmSep & "min_date_created=" & Format(DT1, "yyyy-MM-dd")
            pParmSep = "&"
            ' max_date_created is added only when the To picker is not earlier than From; its
            ' 23:59:59 time is built, but only the date part is formatted into the parameter.
            If FormWebDownload.dtpTo(ThisStoreNdx).Value >= FormWebDownload.dtpFrom(ThisStoreNdx).Value Then
                DT1 = CDate(Format(FormWebDownload.dtpTo(ThisStoreNdx).Value, "yyyy-MM-dd") & " 23:59:59")
                Parms2Add = Parms2Add & pParmSep & "max_date_created=" & Format(DT1, "yyyy-MM-dd")
            End If
        Else
            ' Any other option is refused with a message box and an on-screen reason, and the
            ' caller gets no True result.
            pOutReason = "Function not supported "
            FormWebDownload.lblMsg.Text = pOutReason
            MsgBox(pOutReason)
            GoTo L1
        End If
        If Not pURL.Contains("sort=") AndAlso Parms2Add = "" AndAlso Not Parms2Add.Contains("sort=") Then

        End If
        GetURLParms = True
L1:
        fnDebug("Sure Done Get URL Parms Exit " & GetURLParms & " " & pOutReason & " data=" & Parms2Add)
        Exit Function
' In testing mode the debugger stops and Resume retries the failing line; otherwise the user
' chooses to continue, terminate or stop, and the call leaves through L1.
L2:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get URL Parms Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturnCancelStop(Msg,
                                   "CRITICAL",
                                   "Click YES to continue, NO to terminate, Cancel to STOP ")
        Resume L1
    End Function
    ''' <summary>
    ''' Clears pOutReason and returns pURL unchanged; none of the search fields listed below are
    ''' added to the URL.
    ''' </summary>
    Private Function SureDoneAddSearchToURL(pURL As String, Optional ByRef pOutReason As String = "") As String
        'quote=
        'allItems=
        'address=
        'periodType=
        'quoteItemsCarrierServiceInclude=
        'shippedItems=
        'statusInclude=
        'discountItemsInclude=
        'pickupTypeExclude=
        'fromShippedDate=
        'fromQuoteDate=
        'toShippedDate=
        'akaInclude=
        'quoteCarrierExclude=
        'akaExclude=
        'paymentRefNumber=
        'salespersonExclude=
        'toQuoteDate=
        'allItemsExclude=
        'partialItemsInclude=
        'hpDiscountExclude=
        'pickedUpDaysAgo=
        'fulfillStateExclude=
        'pickupDaysAgo=
        'companyNameExclude=
        'adjustmentsInclude=
        'closedDaysAgo=
        'salespersonInclude=
        'carrierServiceExclude=
        'statusExclude=
        'carrierServiceInclude=
        'partialItemsExclude=
        'refId=
        'packageExclude=
        'ebayIdExclude=
        'fulfillStateInclude=
        'hpDiscountInclude=
        'companyNameInclude=
        'ebayIdInclude=
        'address1Exclude=
        'packageInclude=
        'locationInclude=
        'pickupTypeInclude=
        'address1Include=
        'adjustmentsExclude=
        'refIdNot=
        'shippedItemsExclude=
        'discountItemsExclude=
        'locationExclude=
        'quoteItemsCarrierServiceExclude=
        'assemblyInclude=
        'assemblyDueTo=false
        'assemblyExclude=
        'modifiedTodayFlag=
        'modifiedYesterdayFlag=
        'shippingDueTo=
        'closedTodayFlag=
        'paymentDueTo=false
        'shippedTodayFlag
        '&shippedYesterdayFlag=
        'rmaStatus=
        'cancelledTodayFlag=
        'addressExclude=
        'addressInclude=
        'errorFlag=
        'quoteCarrierInclude=
        'quoteDaysAgo=
        'paymentDate=
        'shippingDate=
        'billerName=
        'productInclude=
        'rmaDaysAgo=
        'assemblyDate=
        'toShippedDaysAgo=
        'paymentPreset=
        'fromShippedDaysAgo=
        'closedYesterdayFlag=
        'paymentStateExclude=
        'createdYesterdayFlag=
        'exceptionFlag=
        'id=
        'partialPaymentFlag=
        'includeInInventoryFlag=
        'createdTodayFlag=
        'fromClosedDaysAgo=
        'paymentStateInclude=
        'printedYesterdayFlag=
        'partialPaymentFlag=
        'taxExempt=
        'akaInclude=
        'ebayIdExclude=
        'companyNameInclude=
        'companyNameExclude=
        'ebayIdInclude=
        pOutReason = ""
        SureDoneAddSearchToURL = pURL
    End Function
    ''' <summary>
    ''' Entry point for an order download. Returns True only when the merged orders XML came back
    ''' non-empty and the stylesheet transform into FileToImport finished; pOutReason explains any
    ''' other outcome, and retB is 2 after a stop.
    ''' </summary>
    Public Function BigCommerceAPIGet(Optional ByRef pOutReason As String = "") As Boolean
        '*************************************************************************************
        ''Multiple records are returned in all caps, not sure product information is updated with this endpoint.:
        '*************************************************************************************
        Dim Cnt As Integer
        Dim orderscnt As Integer
        Dim CorrectTimeFrame, BaseOnModified As Boolean

        Dim templateRaw As String = BigCommerceAPIGet1OrderXMLCon
        Dim tso As Scripting.TextStream
        Dim LookFor3 As String = "", GetAllPages As String = "", NumStr As String = ""
        On Error GoTo L1
        pOutReason = ""
        ' retB is cleared so a 2 left by an earlier stopped run does not end this one.
        retB = 0
        Dim MainCartID, MyOrderIDToGet As String
        Dim MyArgs As String
        Dim attrib As String
        Dim jsonfldname As String
        ' Read before the '/xml.php' suffix is stripped from the text box below;
        ' BigCommerceGetOrderPages strips it again from the value it receives.
        MainCartID = FormStores.txtBaseURL(ThisStoreNdx).Text
        TheFFN = ProdPath & "BigCommerce{API}.XML"

        BigCommerceGoodTagsAR = Split("Data", ",")
        BigCommerceBadTagsAR = Split("errormessage", ",")
        attrib = "fromOrder"
        ' A template file named 'BigCommerce{API}.XML' in ProdPath, when present, is read in place
        ' of the built-in single-order request text.
        If My.Computer.FileSystem.FileExists(TheFFN) Then
            tso = SysFileObj.GetFile(TheFFN).OpenAsTextStream(Scripting.IOMode.ForReading, Scripting.Tristate.TristateFalse)
            templateRaw = tso.ReadAll
            tso.Close()
        End If
        Dim xd2 As XmlDocument
        xd2 = New XmlDocument
        Dim pMyReq As String = "https://www.store.example/api/v2/orders"

        Dim req As String = ""
        Dim OrderType As String = GetAllPages
        Dim Nbr2Block As Integer
        Nbr2Block = 5
        If TotalBlockCnt > Nbr2Block Then
            Nbr2Block = 1
        End If

        Dim EntireResponse As String = ""
        Dim MyDoing As String = ""
        Dim OutPath As String = ""
        Dim xResponseAll As String = ""

        ' The timestamp is taken once, so the import file and every page file of this run share
        ' one suffix.
        DateTime4FFn = "_" & Format(Now, "yyyyMMdd_HHmmss")
        If MyTesting Then DateTime4FFn = ""
        ' The suffix is removed from the base URL text box itself, so the change persists in the
        ' store form.
        FormStores.txtBaseURL(ThisStoreNdx).Text = FormStores.txtBaseURL(ThisStoreNdx).Text.Replace("/xml.php", "")


        ' Without the stylesheet no import file can be made, so the run stops before any request
        ' is sent.
        If My.Computer.FileSystem.FileExists(pXSLTFFn) = False Then
            pOutReason = CartProfile & " XSLT file was not found " & pXSLTFFn
            LabelUpdate(FormWebDownload.lblMsg, pOutReason)
            GoTo L0
        End If
        ' The status table turns status names typed in the store settings into ids; it is fetched
        ' only while BigCommerceStatusAR is still Nothing.
        If BigCommerceStatusAR Is Nothing Then GetStatuses(FormStores.txtBaseURL(ThisStoreNdx).Text, "", pOutReason)
        ' The import file is DataPath plus 'LorveTorDownload_', the current store name, the
        ' timestamp suffix and '.tdt'; in testing mode the suffix is empty, so each run overwrites
        ' the same file.
        FileToImport = DataPath & "LorveTorDownload_" & FormStores.cboStoreCurrent.Text & DateTime4FFn & ".tdt"
        If bStop Then
            ' bStop becomes the negation of bStopIgnore, so the stop flag is cleared here when
            ' bStopIgnore is set and kept otherwise; retB 2 marks the run as stopped.
            bStop = Not bStopIgnore
            retB = 2
            GoTo L0
        End If
        ' GetAllPages starts empty and is passed as the ByRef separator, so it comes back holding
        ' '?' or '&'; the two False flags fill the DoAwaiting and DoShipped slots, and True asks
        ' for sub-objects.
        If BigCommerceGetOrderPages(MyDoing, OutPath, MainCartID, GetAllPages, orderscnt, EntireResponse, xResponseAll,
                                    CorrectTimeFrame, BaseOnModified, , , , True, pOutReason) = False Then
            Cnt = Cnt
            GoTo L0
        End If
        ' The pages method returns True even when nothing came back, so this empty check on
        ' xResponseAll is what decides whether a transform happens.
        If xResponseAll <> "" Then
            ' XmlTextWriter with a Nothing encoding writes UTF-8 and creates or overwrites
            ' FileToImport.
            Dim tw As New XmlTextWriter(FileToImport, Nothing)
            TheFFN = pXSLTFFn
            Dim xslt As New XslCompiledTransform()

            ' Load the stylesheet
            xd2 = New XmlDocument()
            xd2.LoadXml(xResponseAll)
            xslt.Load(pXSLTFFn)

            ' Execute the transform and output the results to a file.
            xslt.Transform(xd2, Nothing, tw)
            Cnt = Cnt
            tw.Close()

            BigCommerceAPIGet = True
        Else
            pOutReason = "Big Commerce API Get Nothing received " & pOutReason
        End If
L0:
        fnDebug("Big Commerce API Get Exit " & BigCommerceAPIGet & " " & pOutReason)
        Exit Function
L1:
        ' Same error pattern as the other methods; the reason also carries the global WhereAT, and
        ' Resume L0 returns False unless success was already recorded.
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "Big Commerce API Get  Err=" & Ern & " " & Erd & " " & WhereAT
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturnCancelStop(pOutReason,
                                   "ERROR" & vbTab & vbTab & vbTab & vbTab & pOutReason,
                                   "Click YES to continue, NO to terminate, Cancel to STOP ")

        Resume L0

    End Function
    ''' <summary>
    ''' Downloads pages 1, 2, 3 and so on until the API answers with a status other than 200 OK (204
    ''' No Content ends it quietly), the user stops, or page 99999 is passed. In xml mode each page
    ''' is enriched by GetSubNodes and its orders appended to EntireJsonResponse, which finally
    ''' becomes the single document returned in pOutXMLResponseAll. Returns True once the loop ends
    ''' normally, even if nothing was received; a stop, a blank base URL or an exception returns
    ''' False.
    ''' </summary>
    Private Function BigCommerceGetOrderPages(ByRef MyDoing As String, ByRef OutPath As String, ByVal pAPIURL As String,
                                 ByRef ParmSep As String, ByRef OrderCnt As Integer, ByRef EntireJsonResponse As String,
                                 ByRef pOutXMLResponseAll As String, ByVal DoAwaiting As Boolean, ByVal DoShipped As Boolean,
                                 Optional ByRef StartDateTm As Date = Nothing,
                                Optional ByVal pOIDFrom As Integer = 0,
                                  Optional ByVal pOIDTo As Integer = 0,
                                    Optional ByVal pGetSubObjects As Boolean = True,
                                    Optional ByRef pOutReason As String = "") As Boolean
        '**************************************************************************************
        'Summary:
        '**************************************************************************************
        ''BigCommerceGetOrderPages = 'True'means we got either a json list or an xml list
        Dim Cnt As Integer
        Dim StatusFromFunction As String = ""
        Dim lPageSaved As String = ""
        Dim Parms2Do As String = ""
        Dim x5 As String = ""
        Dim CurOrderID, OrderInBlockCnt As Integer
        Dim startstring, Endstring As String
        Dim pURL As String
        On Error GoTo L2
        pOutReason = ""
        pOutXMLResponseAll = ""

        DoEvents()

        If bStop Then
            bStop = Not bStopIgnore
            retB = 2
            GoTo L1
        End If

        Dim xd As XmlDocument
        Dim cPageNumber As Integer
        ' Sub-objects are always fetched, whatever the caller passed.
        pGetSubObjects = True

        ' Falls back to the base URL on the store form; blank in both places ends the call with a
        ' reason.
        If pAPIURL = "" Then pAPIURL = FormStores.txtBaseURL(ThisStoreNdx).Text
        If pAPIURL = "" Then
            pOutReason = "Base URL/BigCommerce API path is blank"
            GoTo L1
        End If
        ' Normalises the base into the orders collection: the '/xml.php' suffix is dropped, a
        ' slash is added through SlashAdd, and 'orders' is appended when the path lacks '/orders'.
        pAPIURL = pAPIURL.Replace("/xml.php", "")
        pAPIURL = CommonM.SlashAdd(pAPIURL, "/")
        If pAPIURL.Contains("/orders") = False Then pAPIURL = pAPIURL & "orders"


        ' ParmSep tracks whether the next parameter opens the query ('?') or extends it ('&');
        ' every later addition relies on it being correct.
        If pAPIURL.Contains("?") Then
            ParmSep = "&"
        Else
            ParmSep = "?"

        End If

        ' Deleted orders are excluded unless the URL already sets is_deleted; after this ParmSep
        ' is '&', so every later parameter is joined with '&'.
        If pAPIURL.Contains("is_deleted") = False Then
            If pAPIURL.Contains("?") = False Then pAPIURL = CommonM.SlashAdd(pAPIURL, "/")
            pAPIURL = pAPIURL & ParmSep & "is_deleted=false"
            ParmSep = "&"
        End If
        If FormStores.txtOrderStatusCodesAccept(ThisStoreNdx).Text <> "" Then
        End If

        pURL = ""
        ' Filters from the download form go into Parms2Do rather than pAPIURL, because pAPIURL is
        ' reused as the base of every page URL; a stop signalled through retB 2 ends the call.
        If Not GetURLParms(Parms2Do, pAPIURL, OutPath, ParmSep, pOutReason) Then
            If retB = 2 Then GoTo L1
        End If
        Dim pStatusArr() As String = Nothing
        ' Only one status_id is sent: the first entry that is numeric, or the first name found in
        ' BigCommerceStatusAR, ends the loop. With 'Shipped,11', 'SHIPPED' is looked up first; if
        ' it is in the table its id is sent, otherwise the loop goes on and sends status_id=11.
        If FormStores.txtOrderStatusCodesAccept(ThisStoreNdx).Text <> "" Then 'from our screen
            pStatusArr = Split(FormStores.txtOrderStatusCodesAccept(ThisStoreNdx).Text, ",")
            If pStatusArr IsNot Nothing AndAlso pStatusArr.Length > 0 Then
                For Each BigStatus As String In pStatusArr
                    BigStatus = UCase(BigStatus)
                    If BigStatus <> "" Then
                        If IsNumeric(BigStatus) Then 'real status number 
                            Parms2Do = Parms2Do & ParmSep & "status_id=" & BigStatus
                            ParmSep = "&"
                            Exit For
                        Else
                            ' Array.IndexOf compares exactly, so the uppercased entry must match a
                            ' stored name character for character, spaces included; an entry with
                            ' no match is skipped.
                            Cnt = Array.IndexOf(BigCommerceStatusAR, BigStatus)
                            If Cnt > -1 Then 'first status we have the id for
                                Parms2Do = Parms2Do & ParmSep & "status_id=" & BigCommerceStatusIdAR(Cnt)
                                ParmSep = "&"
                                Exit For
                            End If
                        End If
                    End If
                Next
            End If
        End If
        x5 = ParmSep
        ' Dots are removed before Val, so '1.000' reads as 1000; zero, blank, negative or anything
        ' over 250 becomes 250, so '100' stays 100 and '' becomes 250.
        Dim LimitRecs As Integer = Val(Replace(FormWebDownload.txtLimitRecords(ThisStoreNdx).Text, ".", ""))  'limit=100 Limit amount returned each page.  50 is default.  Maximum is 250.
        If LimitRecs <= 0 OrElse LimitRecs > 250 Then LimitRecs = 250
        Dim MyStatus As String = ""
        cPageNumber = 1
        Do
            DoEvents()
            If bStop Then
                bStopIgnore = False
                GoTo L1
            End If
            ' Each page URL is rebuilt from the base, so only the page number changes between
            ' pages, e.g. the base, '?is_deleted=false', the filters, then '&page=3&limit=250'.
            pURL = pAPIURL
            LabelUpdate(FormWebDownload.lblMsg, "Doing download page=" & cPageNumber & " for store=" & StoreName)
            If FormWebDownload.optLastID(ThisStoreNdx).Checked = True OrElse
                        FormWebDownload.optLastOrder(ThisStoreNdx).Checked = True OrElse
                        FormWebDownload.optLastOrderDate(ThisStoreNdx).Checked = True OrElse
                        FormWebDownload.optDateRange(ThisStoreNdx).Checked = True Then
            End If
            pURL = pURL & Parms2Do
            ' MyStatus is only ever set to '' in this method, so the page parameter is always
            ' added.
            If MyStatus = "" Then
                pURL = pURL & ParmSep & "page=" & cPageNumber
                ParmSep = "&"
            End If
            If LimitRecs > 0 Then
                pURL = pURL & ParmSep & "limit=" & LimitRecs
                ParmSep = "&"
            End If
            Dim wc As New WebClient
            Dim Response As Stream = Nothing, responceDetail As Stream = Nothing
            Dim MyAuth As String

            Dim request As HttpWebRequest
            ' Credentials are rebuilt from the store form for every page rather than taken from
            ' APIUser and APIKey; MyAuth is also handed to GetSubNodes for the per-order requests.
            Dim MyUser As String = FormStores.txtCartID(ThisStoreNdx).Text
            Dim MyToken As String = GetAuthCode(FormStores.txtAuthCode(ThisStoreNdx).Text)
            Dim Mycredentials As String = MyUser & ":" & MyToken
            Dim postArray() As Byte = Encoding.ASCII.GetBytes(Mycredentials)

            V = Convert.ToBase64String(Encoding.ASCII.GetBytes(Mycredentials))
            MyAuth = Convert.ToBase64String(Encoding.ASCII.GetBytes(Mycredentials))
            fnDebug("Big Commerce Get Order Pages URL=" & pURL)

            request = HttpWebRequest.Create(pURL)
            request.Accept = "application/" & BCFormat
            request.Headers.Add("Authorization", "Basic " & MyAuth)
            request.ContentType = "application/" & BCFormat

            Dim httpResponse As Net.HttpWebResponse
            httpResponse = request.GetResponse
            Cnt = Cnt

            ' A 204 No Content is the normal end of paging and leaves quietly; any other non-OK
            ' success code ends paging with its status in pOutReason, and the function still
            ' returns True after the loop.
            If httpResponse.StatusCode <> Net.HttpStatusCode.OK OrElse httpResponse.StatusDescription <> "OK" Then
                httpResponse.Close()
                If httpResponse.StatusCode = Net.HttpStatusCode.NoContent Then
                    fnDebug("Big Commerce Get Order Pages nothing " & CInt(httpResponse.StatusCode) & " " & httpResponse.StatusDescription)
                    Exit Do
                Else
                    pOutReason = "Response error " & CInt(httpResponse.StatusCode) & " " & httpResponse.StatusDescription
                    Exit Do
                End If

            End If
            Cnt = HowMany(startstring, "<order>")
            Dim sr As StreamReader, strStream As Stream, myjobject As Object
            strStream = httpResponse.GetResponseStream
            Cnt = Cnt

            Dim Myjson As String = ""
            sr = New StreamReader(strStream)
            myjobject = sr.ReadToEnd()
            sr.Close()
            sr = Nothing
            ' Line breaks and tabs become spaces so the text can be searched and saved as one
            ' line.
            myjobject = Replace(Replace(Replace(Replace(myjobject, vbCrLf, " "), vbCr, " "), vbLf, " "), vbTab, " ")
            If MyTesting Then
                XMLDeb(myjobject,, "", Ztemp & "BigC." & BCFormat)
            End If
            If BCFormat = "xml" Then
                xd = New XmlDocument
                ' The page must be well-formed XML with a root 'orders' element; its child count
                ' sizes the id arrays, which get one spare slot because ReDim takes an upper
                ' bound.
                xd.LoadXml(CStr(myjobject))
                Dim xnBase As XmlNode = xd.SelectSingleNode("orders")
                Cnt = Cnt
                Dim MyOrderIDsAR() As String
                ReDim MyOrderIDsAR(xnBase.ChildNodes.Count)
                Dim MyCustIDsAR() As String
                ReDim MyCustIDsAR(xnBase.ChildNodes.Count)
                Dim MyJson1 As String = ""
                If pGetSubObjects Then
                    LabelUpdate(FormWebDownload.lblMsg,
                                "Doing download of sub nodes page=" & cPageNumber & " for store=" & StoreName)
                    ' GetSubNodes edits xd in place, so the InnerXml read below already holds the
                    ' products, addresses and coupons of every order; its False result is not
                    ' acted on here.
                    If GetSubNodes(xd, xnBase, OrderInBlockCnt, MyOrderIDsAR, MyCustIDsAR, CurOrderID, MyAuth, pOutReason) = False Then
                        Cnt = Cnt
                    End If
                    Cnt = HowMany(xd.InnerXml, "<order>")
                    If MyTesting Then
                        xd.Save(Ztemp & "BCPage" & cPageNumber & "." & BCFormat)
                    End If
                    LabelUpdate(FormWebDownload.lblMsg,
                           "Doing download of sub nodes complete page=" & cPageNumber & " for store=" & StoreName)
                End If
                ' The enriched document text replaces the raw reply, and the two markers tell the
                ' merge step where the order list starts and ends.
                myjobject = xd.InnerXml
                startstring = "<orders>"
                Endstring = "</orders>"
            Else
            End If
            ' First page: everything before '</orders>' is kept, including any XML declaration and
            ' the opening '<orders>'. Later pages: Mid starts just after '<orders>' and its length
            ' drops the trailing 9-character '</orders>', so only the order elements are appended.
            ' A first page '<orders><order>A</order></orders>' and a later page ending
            ' '<orders><order>B</order></orders>' leave
            ' '<orders><order>A</order><order>B</order>'.
            If EntireJsonResponse = "" Then
                Cnt = myjobject.IndexOf(Endstring)
                EntireJsonResponse = Left(myjobject, Cnt)
            Else
                If BCFormat = "xml" Then
                    ' The test needs Cnt above 0, so a later page whose '<orders>' sits at index 0
                    ' adds nothing to the buffer.
                    Cnt = myjobject.IndexOf(startstring)
                    If Cnt > 0 Then
                        EntireJsonResponse = EntireJsonResponse & Mid(myjobject, Cnt + Len(startstring) + 1,
                                                                      Len(myjobject) - (Cnt + Len(startstring) * 2 + 1)
                                                                      )
                    End If
                End If
            End If
            ' Every enriched page is written to ProdPath as '~', the cart profile, the page number
            ' and the run suffix, so the material of a run can be inspected afterwards.
            My.Computer.FileSystem.WriteAllText(ProdPath & "~" & CartProfile & "_" & cPageNumber & "_" & DateTime4FFn & "." & BCFormat, CStr(myjobject), False)
            cPageNumber = cPageNumber + 1
        Loop While cPageNumber <= 99999

        LabelUpdate(FormWebDownload.lblMsg,
                    "Doing download pages complete pages=" & cPageNumber & " for store=" & StoreName)
        If EntireJsonResponse <> "" Then
            ' In json mode the merged text is only saved under an '_All_' name.
            If BCFormat = "json" Then
                My.Computer.FileSystem.WriteAllText(ProdPath & "~" & CartProfile & "_All_" & DateTime4FFn & "." & BCFormat, EntireJsonResponse, False)
            Else
                ' The closing tag dropped from each page is restored once at the end, making the
                ' merged text a single orders document.
                If Not EntireJsonResponse.EndsWith("</orders>") Then EntireJsonResponse = EntireJsonResponse & "</orders>"
                pOutXMLResponseAll = EntireJsonResponse
            End If
            ' A combined copy is saved, and LoadXml below parses it so a malformed merge raises an
            ' error here, through L2.
            My.Computer.FileSystem.WriteAllText(ProdPath & "~" & CartProfile & "_All_" & DateTime4FFn & ".XML", pOutXMLResponseAll, False)

            xd = New XmlDocument
            xd.LoadXml(pOutXMLResponseAll)
            If MyTesting Then
                XMLDeb(xd.InnerXml)
            End If
        Else
            LabelUpdate(FormWebDownload.lblMsg, "Nothing received from " & CartProfile & " for store=" & StoreName)
        End If
        BigCommerceGetOrderPages = True
L1:
        fnDebug("Big Commerce Get Order Pages Exit " & BigCommerceGetOrderPages & " " & pOutReason)
        Exit Function
L2:
        ' The reason also carries the page URL being fetched; in testing mode the method returns
        ' False at once, otherwise the user chooses how to go on and the call exits through L1.
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "Big Commerce Get Order Pages  Err=" & Ern & " " & Erd & " " & WhereAT & " " & pURL
        If MyTesting Then
            Stop
            Return False
            Resume
        End If
        DoErrorsNoReturnCancelStop(pOutReason,
                                 "ERROR" & vbTab & vbTab & vbTab & vbTab & pOutReason,
                                 "Click YES to continue, NO to terminate, Cancel to STOP ")
        Resume L1

    End Function
    ''' <summary>
    ''' Walks the order elements of one page and, for each, follows the href on the first child of
    ''' its products, shipping_addresses and, when coupon_discount is not zero, coupons elements,
    ''' writing the fetched root's inner XML into the same element of pDoc. It also records each
    ''' order's id and customer_id in the caller's arrays. Returns True after the last order; a stop
    ''' returns False.
    ''' </summary>
    Private Function GetSubNodes(ByRef pDoc As XmlDocument, ByRef myNodeOrders As XmlNode, ByRef orderInBlockCnt As Integer,
                              ByRef myOrderIdsAR() As String, ByRef myCustomerIdsAR() As String, ByRef MyOrderIdsNdx As Integer,
                              ByVal myAuthEncoded As String, Optional ByRef pOutReason As String = "") As Boolean
        Dim Cnt As Integer
        Dim MyDoing As String
        Dim ffx, pp As String
        Dim sNS As String = ""

        On Error GoTo L2
        pOutReason = ""
        MyDoing = "Get Sub Nodes  "
        fnDebug(MyDoing)
        ' Both counters restart at zero for every page, matching the zero-based slots of the
        ' arrays the caller sized for this page.
        orderInBlockCnt = 0
        MyOrderIdsNdx = 0
        For Each xnordernode As XmlNode In myNodeOrders
            DoEvents()
            If bStop Then
                bStopIgnore = False
                GoTo L1
            End If
            Dim rNode As XmlElement = Nothing
            ffx = xnordernode.Name

            orderInBlockCnt += 1
            If xnordernode.Name = "" Then Cnt = Cnt

            ' Each order element must have 'id' and 'customer_id' children; a missing one throws
            ' and ends the page through L2.
            myOrderIdsAR(MyOrderIdsNdx) = xnordernode("id").InnerText
            myCustomerIdsAR(MyOrderIdsNdx) = xnordernode("customer_id").InnerText
            LabelUpdate(FormWebDownload.lblMsg,
                        "Doing downloads of sub nodes for order=" & myOrderIdsAR(MyOrderIdsNdx) & " for storename=" & StoreName)

            sAR = New String(0) {}

            'Online Store API orders/ORDER_ID/products
            Dim xdchild As XmlDocument = New XmlDocument
            sNS = "products"
            ' The sub-resource URL is the href attribute on the first child of the 'products'
            ' element; 'Basic ' is prefixed because GetXMLFromURL sends its auth argument as the
            ' whole header value.
            ffx = xnordernode.Item(sNS).FirstChild.Attributes("href").InnerText
            pp = GetXMLFromURL(ffx, "Basic " & myAuthEncoded, pOutReason)
            xdchild.LoadXml(pp)

            rNode = xdchild.DocumentElement

            ' The target is found by position: ChildNodes(1) is taken as the root orders element,
            ' which expects the XML declaration at ChildNodes(0), and orderInBlockCnt - 1 is the
            ' zero-based index of the current order, so the third order is ChildNodes(2). Its
            ' products element gets the children of the fetched document's root.
            pDoc.ChildNodes(1).ChildNodes(orderInBlockCnt - 1).SelectSingleNode(sNS).InnerXml = rNode.InnerXml
            If MyTesting Then
            End If

            sNS = "shipping_addresses"
            ffx = xnordernode.Item(sNS).FirstChild.Attributes("href").InnerText
            pp = GetXMLFromURL(ffx, "Basic " & myAuthEncoded, pOutReason)
            xdchild.LoadXml(pp)
            ffx = xdchild.GetElementsByTagName("addresses").Item(0).InnerXml
            'the first child will be addresses, underthat address,under that things we need.
            rNode = xdchild.DocumentElement

            ' Same positional replacement as for products, here for the order's shipping_addresses
            ' element.
            pDoc.ChildNodes(1).ChildNodes(orderInBlockCnt - 1).SelectSingleNode(sNS).InnerXml = rNode.InnerXml
            If MyTesting Then
            End If

            sNS = "coupons"
            'mostly unsed
            If Val(xnordernode("coupon_discount").InnerText) <> 0 Then
                ffx = xnordernode.Item(sNS).FirstChild.Attributes("href").InnerText
                pp = GetXMLFromURL(ffx, "Basic " & myAuthEncoded, pOutReason)
                If pp <> "" Then
                    xdchild.LoadXml(pp)
                    ffx = xdchild.GetElementsByTagName(sNS).Item(0).InnerXml
                    rNode = xdchild.DocumentElement

                    pDoc.ChildNodes(1).ChildNodes(orderInBlockCnt - 1).SelectSingleNode(sNS).InnerXml = rNode.InnerXml
                    If MyTesting Then
                    End If
                Else
                    Cnt = Cnt
                End If
            Else
                Cnt = Cnt
            End If

            ' Advances the shared index so the next order's id and customer id land in the next
            ' slot.
            MyOrderIdsNdx += 1
        Next
        GetSubNodes = True
L1:
        MyDoing = "Get Sub Nodes Exit " & GetSubNodes & " " & pOutReason
        fnDebug(MyDoing, 5)
        Exit Function
L2:
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "Get Sub Nodes Err=" & Ern & " " & Erd & " " & WhereAT

        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturnCancelStop(pOutReason,
                                   "ERROR" & vbTab & vbTab & vbTab & vbTab & pOutReason,
                                   "Click YES to continue, NO to terminate, Cancel to STOP ")
        Resume L1


    End Function
    ''' <summary>
    ''' Sends one request to pURL with pAuth as the complete Authorization header value and returns
    ''' the body as text, or '' when stopped or when an exception was reported to the user. Accept
    ''' and Content-Type follow BCFormat, so the same helper serves the status list and the order
    ''' sub-resources.
    ''' </summary>
    Private Function GetXMLFromURL(pURL As String, pAuth As String, Optional ByRef pOutReason As String = "") As String
        Dim Cnt As Integer
        GetXMLFromURL = ""
        On Error GoTo L1
        fnDebug("Get XML From URL Entered url=" & pURL)

        ' A pending stop is cleared unless bStopIgnore is set, retB becomes 2, and the call
        ' returns ''.
        If bStop Then
            bStop = Not bStopIgnore
            retB = 2
            GoTo L0
        End If

        Dim pURLDetail
        pURLDetail = FormStores.txtBaseURL(ThisStoreNdx).Text & "/customers/%id%/addresses"
        Dim request As HttpWebRequest
        Dim responseDetail As HttpWebResponse
        Dim myresponseDt As System.IO.Stream = Nothing, MyResponseFrom As Stream = Nothing, myrequestDt As Stream = Nothing

        Dim MyAuth As String
        Dim Mycredentials As String

        Mycredentials = FormStores.txtCartID(ThisStoreNdx).Text
        MyAuth = GetAuthCode(FormStores.txtAuthCode(ThisStoreNdx).Text)

        request = HttpWebRequest.Create(pURL)
        ' HttpWebRequest defaults to GET, so this helper only reads; an error status makes
        ' GetResponse throw and the user is asked how to go on.
        request.Headers.Add("Authorization", pAuth)
        request.Accept = "application/" & BCFormat
        request.ContentType = "application/" & BCFormat

        responseDetail = request.GetResponse
        Cnt = Cnt
        MyResponseFrom = responseDetail.GetResponseStream
        Dim MyDoing As String = ""
        Dim readerFrom As New StreamReader(MyResponseFrom)
        GetXMLFromURL = readerFrom.ReadToEnd()
        readerFrom.Close()
        readerFrom = Nothing
        If MyTesting Then
            XMLDeb(GetXMLFromURL,, "", Ztemp & "BigGetXMLFromURL." & BCFormat)
        End If

L0:
        fnDebug("Get XML From URL Exit " & GetXMLFromURL & " " & pOutReason)
        Exit Function
L1:
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "Get XML From URL  Err=" & Ern & " " & Erd & " " & WhereAT
        If MyTesting Then
            Stop
            Return False
            Resume
        End If
        DoErrorsNoReturnCancelStop(pOutReason,
                                   "ERROR" & vbTab & vbTab & vbTab & vbTab & pOutReason,
                                   "Click YES to continue, NO to terminate, Cancel to STOP ")

        Resume L0

    End Function
    ''' <summary>
    ''' Fetches the base URL plus '/customers/{id}/addresses' for each customer id and stores each
    ''' reply at the matching index of pOutXMLAR, which is resized to the input length; blank ids
    ''' leave their slot as Nothing. There is no On Error statement here, so a failed request throws
    ''' to the caller.
    ''' </summary>
    Private Function GetCustomersFromIDs(ByRef pCustomerIdsAR() As String, ByVal pAuth As String, ByRef pOutXMLAR() As String, Optional ByRef pOutReason As String = "") As Boolean
        Dim Cnt As Integer
        Dim Ms As String = ""
        Dim MyURL As Object = FormStores.txtBaseURL(ThisStoreNdx).Text & "/customers/%id%/addresses"
        Dim request As HttpWebRequest
        Dim responseDetail As HttpWebResponse
        Dim MyAuth As String
        Dim Mycredentials As String
        Dim Ndx As Integer
        ReDim pOutXMLAR(pCustomerIdsAR.Length - 1)
        For Ndx = 0 To pCustomerIdsAR.Length - 1
            If pCustomerIdsAR(Ndx) <> "" Then
                ' Replace swaps the %id% marker for the customer id, so id 42 gives a path ending
                ' '/customers/42/addresses'.
                Ms = Replace(MyURL, "%id%", pCustomerIdsAR(Ndx))
                Dim myresponseDt As Stream = Nothing, MyResponseFrom As Stream = Nothing, myrequestDt As Stream = Nothing
                Mycredentials = FormStores.txtCartID(ThisStoreNdx).Text
                MyAuth = GetAuthCode(FormStores.txtAuthCode(ThisStoreNdx).Text)

                request = HttpWebRequest.Create(Ms)
                request.Accept = "application/" & BCFormat
                request.Headers.Add("Authorization", "Basic " & pAuth)
                request.ContentType = "application/" & BCFormat

                responseDetail = request.GetResponse
                Cnt = Cnt
                MyResponseFrom = responseDetail.GetResponseStream
                Cnt = Cnt
                Dim MyDoing As String = ""
                Dim readerFrom As New StreamReader(MyResponseFrom)
                pOutXMLAR(Ndx) = readerFrom.ReadToEnd()
                readerFrom.Close()
                readerFrom = Nothing
                If MyTesting Then
                End If
            End If
        Next
        GetCustomersFromIDs = True
L0:
        fnDebug("Big Commerce API Get Exit " & GetCustomersFromIDs & " " & pOutReason)
        Exit Function
L1:
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "Get Customers From IDs  Err=" & Ern & " " & Erd & " " & WhereAT
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturnCancelStop(pOutReason,
                                   "ERROR" & vbTab & vbTab & vbTab & vbTab & pOutReason,
                                   "Click YES to continue, NO to terminate, Cancel to STOP ")
        Resume L0


    End Function

    ''' <summary>
    ''' Pages through the base URL plus '/catalog/products' with page size and page count both taken
    ''' from the Limit Records box, parsing the XML replies and handing each product node of the
    ''' list to GetSKUandIDFromSingleResponse to fill BigCProductDict. Returns the text 'True'
    ''' or 'False' from the final count test, since the Boolean is stored in a String; a failed
    ''' request jumps to the exit and returns ''.
    ''' </summary>
    Private Function BigCommerceGetAllProducts(pItem As String, Optional ByRef pOutResponse As String = "", Optional ByRef pOutReason As String = "") As String
        Dim Cnt As Integer
        Dim ProdCntMatches As String = ""
        Dim MyDoing As String = ""
        Dim rv As String = ""
        pOutReason = ""
        pOutResponse = ""
        Dim pOutXMLResponseProduct As String
        Dim pURL As String = FormStores.txtBaseURL(ThisStoreNdx).Text & "/catalog/products"
        Dim records, order1, order0 As XmlNode

        Dim x1Limit As Integer
        Dim x0, x2 As Integer

        x1Limit = Val(FormWebDownload.txtLimitRecords(ThisStoreNdx).Text)
        ' Val is applied without removing dots here; a blank or non-positive box becomes 250.
        If x1Limit <= 0 Then x1Limit = 250 'for our testing but not good long term
        Dim URLOld As String = pURL

        Try

            ' The cache is rebuilt from scratch on every call, discarding entries added earlier by
            ' the by-id and by-SKU lookups.
            BigCProductDict = New Generic.Dictionary(Of String, String)
            For x0 = 1 To x1Limit

                ' With a limit of 250 the URLs run from '?page=1&limit=250' to
                ' '?page=250&limit=250', so up to 250 × 250 = 62,500 products can be read; the
                ' loop has no early exit on an empty page.
                URLOld = pURL & "?page=" & x0 & "&limit=" & x1Limit
                If BigCommerceSendSimpleRequest("", URLOld, "GET", pOutResponse, pOutReason) = False Then
                    pOutReason = "Failed to get products from " & StoreName & "(" & CartProfile & ")"
                    GoTo L2
                End If
                If pOutResponse <> "" Then
                    If pOutResponse.StartsWith("<") Then
                        Dim ProductXML As New XmlDocument
                        ProductXML.LoadXml(pOutResponse)
                        For Each order0 In ProductXML.DocumentElement
                            'get the variants for this product
                            'then get the SKU and the ProductID
                            If GetSKUandIDFromSingleResponse(order0.OuterXml, ,, True, BigCProductDict, pOutReason) = False Then Cnt = Cnt
                        Next

                    End If
                End If
            Next
            rv = BigCProductDict.Count > 0
        Catch ex As Exception
            pOutReason = "Big Commerce Get All Products Err=" & ex.Message
            If ex.InnerException IsNot Nothing Then pOutReason = pOutReason & " " & ex.InnerException.Message
            If MyTesting Then Stop
        End Try
L2:
        ProdCntMatches = " Cnt=none"
        If BigCProductDict IsNot Nothing Then ProdCntMatches = " Cnt=" & BigCProductDict.Count
        fnDebug("Big Commerce Get All Products " & rv & " Reason=" & pOutReason)
        Return rv

    End Function

    ''' <summary>
    ''' Pushes a stock quantity for one item: it loads credentials, resolves a product id from the
    ''' SKU cache when pId is blank, then sends a form-encoded PUT to the 'editor/items/edit' path
    ''' next to the base URL, authenticated with X-Auth-User and X-Auth-Token headers. Success is
    ''' logged; failure shows a Yes/No dialog at pErrorLevelStr, and the result is True only when
    ''' the reply contains "result":"success".
    ''' </summary>
    Public Function BigCommerceDoUpload1ItemNewWhy(ByVal pId As String, Optional pItem As String = "", Optional pQtyStr As String = "", Optional pCostStr As String = "", Optional ByRef pOutResponse As String = "",
Optional ByRef pOutMessage As String = "", Optional ByVal pReportErr As Boolean = True,
Optional ByVal pErrorLevelStr As String = "INFO", Optional pClear As Boolean = True,
                              Optional pDoNow As Boolean = True, Optional ByRef pOutReason As String = "") As Boolean
        Dim MyMsg As String
        Dim MyAuth As String
        'TO update stock of all variants of the product
        Dim request As HttpWebRequest
        Dim Mycredentials As String
        On Error GoTo L2
        Dim myresponseDt As Stream = Nothing
        Dim responseDetail As HttpWebResponse = Nothing
        Dim Mypostdata As String = ""
        Dim Mybody As String = ""
        Dim mybytes() As Byte = Nothing
        Dim MyURL As String = ""
        Dim postArray() As Byte
        ' Sets APIUser and APIKey, which become the two auth headers below; the Base64 value
        ' written to MyAuth is replaced by the base URL a few lines later.
        If BigCommerceHouseKeeper(MyAuth, pOutReason) = False Then
            pOutReason = "Failed to initialize with " & CartProfile & " for " & StoreName
            GoTo L1
        End If
        ' With a blank pId the item must already be in BigCProductDict, filled by an earlier
        ' product listing, or the call ends with 'not found'; the body below is built from pItem.
        If pId = "" Then
            If pItem = "" Then
                pOutReason = "Item is blank "
                GoTo L1
            End If
            pId = BigCommerceGetProductID(pItem, , pOutReason)
            If pId = "" Then
                pOutReason = "Item (" & pItem & ") not found " & pOutReason
                GoTo L1
            End If
        End If
        MyAuth = Trim(FormStores.txtBaseURL(ThisStoreNdx).Text)
        If MyAuth = "" Then MyAuth = FormStores.txtBaseURL(ThisStoreNdx).Text
        ' The endpoint is derived from the base URL: '/orders' is replaced with '/' and
        ' 'editor/items/edit' appended, so a base ending in '/api/orders' becomes one ending in
        ' '/api/editor/items/edit'.
        MyURL = MyAuth.Replace("/orders", "/")
        MyURL = MyURL & "editor/items/edit"
        Mybody = "identifier=id,id=" & pItem & ",stock=" & pQtyStr
        ' Only this second assignment is sent: for item 'ABC' and quantity '5' the body is
        ' 'identifier=guid&stock=5&action=edit&guid=ABC', encoded as ASCII, with the values
        ' inserted as they are and not URL-encoded.
        Mybody = "identifier=guid&stock=" & pQtyStr & "&action=edit&guid=" & pItem

        postArray = Encoding.ASCII.GetBytes(Mybody)
        fnDebug("Big Commerce Do Update 1 Item URL=" & MyURL & " postdata=" & Mybody)
        request = HttpWebRequest.Create(MyURL)
        request.Method = "PUT"
        request.Headers.Add("X-Auth-User", APIUser)
        request.Headers.Add("X-Auth-Token", APIKey)
        request.ContentType = "application/x-www-form-urlencoded"
        request.ContentLength = postArray.Length
        ' ContentLength is set from the same byte array before the stream is opened, and the Using
        ' block closes the stream so the body is complete before GetResponse is called.
        Using dataStream As Object = request.GetRequestStream
            dataStream.Write(postArray, 0, postArray.Length)
        End Using
        responseDetail = request.GetResponse

        Dim Jsonstr As String = New StreamReader(responseDetail.GetResponseStream).ReadToEnd
        ' The first assignment is overwritten at once, so the outcome depends only on the success
        ' text; a reply containing neither 'failure' nor "result":"success" still counts as a
        ' failure.
        BigCommerceDoUpload1ItemNewWhy = Not Jsonstr.Contains("failure")
        BigCommerceDoUpload1ItemNewWhy = Jsonstr.Contains("""result"":""success""")
        If BigCommerceDoUpload1ItemNewWhy Then
            WriteLog("INFO" & vbTab & vbTab & pItem & vbTab & "item " & pItem & " successfully update Qty=" & pQtyStr, True)
        Else
            pOutReason = "Failed to update item=" & pItem & " " & Jsonstr
            LabelUpdate(FormWebUpload.lblMsg, pOutReason)
            DoErrorsNoReturn(pOutReason, pErrorLevelStr &
                      vbTab & vbTab & pItem & vbTab & pOutReason,
                      "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo)
        End If
L1:
        fnDebug("BigCommerce Do Updload 1 Item Exit " & BigCommerceDoUpload1ItemNewWhy & " " & pOutReason & " p#=" & TheDBProductID)
        Exit Function
L2:
        ' Errors, including 4xx and 5xx statuses thrown by GetResponse, are reported as CRITICAL
        ' in a Yes/No dialog, and the call leaves through L1 with the message in pOutReason.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "BigCommerce Do Upload 1 Item Err=" & Ern & " " & Erd & " for store " & FormMain.cboStoreCurrent.Text
        If MyTesting Then
            Stop
        End If
        pOutReason = Msg
        DoErrorsNoReturn(Msg,
                         "CRITICAL" & vbTab & vbTab & vbTab & Msg,
                         "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo)
        Resume L1
    End Function
    ''' <summary>
    ''' Same request, endpoint and success rule as BigCommerceDoUpload1ItemNewWhy; it differs only
    ''' in reporting: an initialisation failure is shown through LabelUpdateUp and keeps the
    ''' housekeeper's reason, and the error path writes its text straight into pOutReason.
    ''' </summary>
    Public Function BigCommerceDoUpload1Item(ByVal pId As String, Optional pItem As String = "", Optional pQtyStr As String = "", Optional pCostStr As String = "", Optional ByRef pOutResponse As String = "",
Optional ByRef pOutMessage As String = "", Optional ByVal pReportErr As Boolean = True,
Optional ByVal pErrorLevelStr As String = "INFO", Optional pClear As Boolean = True,
                              Optional pDoNow As Boolean = True, Optional ByRef pOutReason As String = "") As Boolean
        Dim MyMsg As String
        Dim MyAuth As String
        'TO update stock of all variants of the product
        Dim request As HttpWebRequest
        Dim Mycredentials As String
        On Error GoTo L2
        Dim myresponseDt As Stream = Nothing
        Dim responseDetail As HttpWebResponse = Nothing
        Dim Mypostdata As String = ""
        Dim Mybody As String = ""
        Dim mybytes() As Byte = Nothing
        Dim MyURL As String = ""
        Dim postArray() As Byte
        If BigCommerceHouseKeeper(MyAuth, pOutReason) = False Then
            LabelUpdateUp("Failed to initialize with " & CartProfile & " for " & StoreName)

            GoTo L1
        End If
        If pId = "" Then
            If pItem = "" Then
                pOutReason = "Item is blank "
                GoTo L1
            End If
            pId = BigCommerceGetProductID(pItem, , pOutReason)
            If pId = "" Then
                pOutReason = "Item (" & pItem & ") not found " & pOutReason
                GoTo L1
            End If
        End If
        MyAuth = Trim(FormStores.txtBaseURL(ThisStoreNdx).Text)
        If MyAuth = "" Then MyAuth = FormStores.txtBaseURL(ThisStoreNdx).Text
        MyURL = MyAuth.Replace("/orders", "/")
        MyURL = MyURL & "editor/items/edit"
        Mybody = "identifier=id,id=" & pItem & ",stock=" & pQtyStr
        ' As in the other upload method, only this body is sent, e.g.
        ' 'identifier=guid&stock=5&action=edit&guid=ABC'.
        Mybody = "identifier=guid&stock=" & pQtyStr & "&action=edit&guid=" & pItem

        postArray = Encoding.ASCII.GetBytes(Mybody)
        fnDebug("Big Commerce Do Update 1 Item URL=" & MyURL & " postdata=" & Mybody)
        request = HttpWebRequest.Create(MyURL)
        request.Method = "PUT"
        request.Headers.Add("X-Auth-User", APIUser)
        request.Headers.Add("X-Auth-Token", APIKey)
        request.ContentType = "application/x-www-form-urlencoded"
        request.ContentLength = postArray.Length
        Using dataStream As Object = request.GetRequestStream
            dataStream.Write(postArray, 0, postArray.Length)
        End Using
        responseDetail = request.GetResponse

        Dim Jsonstr As String = New StreamReader(responseDetail.GetResponseStream).ReadToEnd
        responseDetail.Close()
        BigCommerceDoUpload1Item = Not Jsonstr.Contains("failure")
        ' Only the "result":"success" test decides the result; the assignment before it has no
        ' effect on the outcome.
        BigCommerceDoUpload1Item = Jsonstr.Contains("""result"":""success""")
        If BigCommerceDoUpload1Item Then
            WriteLog("INFO" & vbTab & vbTab & pItem & vbTab & "item " & pItem & " successfully update Qty=" & pQtyStr, True)
        Else
            pOutReason = "Failed to update item=" & pItem & " " & Jsonstr
            LabelUpdate(FormWebUpload.lblMsg, pOutReason)
            DoErrorsNoReturn(pOutReason, pErrorLevelStr &
                      vbTab & vbTab & pItem & vbTab & pOutReason,
                      "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo)
        End If
L1:
        fnDebug("BigCommerce Do Updload 1 Item Exit " & BigCommerceDoUpload1Item & " " & pOutReason & " p#=" & TheDBProductID)
        Exit Function
L2:
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "BigCommerce Do Upload 1 Item Err=" & Ern & " " & Erd & " for store " & FormMain.cboStoreCurrent.Text
        If MyTesting Then
            Stop
        End If
        DoErrorsNoReturn(pOutReason,
                         "CRITICAL" & vbTab & vbTab & vbTab & pOutReason,
                         "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo)
        Resume L1

    End Function

    ''' <summary>
    ''' Looks pItem up in BigCProductDict, which the store's product listing
    ''' (BigCommerceGetAllProducts) fills when nothing has filled it yet, and returns the product id
    ''' stored for it, or '' when the cache is empty or lacks that key. Keys compare with the
    ''' default ordinal comparer, so 'abc' and 'ABC' are different items.
    ''' </summary>
    Private Function BigCommerceGetProductID(pItem As String, Optional pOutResponse As String = "", Optional ByRef pOutReason As String = "") As String
        Dim rv As String = ""

        Dim pURL As String = FormStores.txtBaseURL(ThisStoreNdx).Text & "/catalog/products/"
        pOutResponse = ""
        Try
            ' The cache is filled from the store's product list when nothing has filled it yet.
            If BigCProductDict Is Nothing Then BigCommerceGetAllProducts(pItem, , pOutReason)
            If BigCProductDict IsNot Nothing Then
                If BigCProductDict.Count > 0 Then
                    If BigCProductDict.ContainsKey(pItem) Then
                        rv = BigCProductDict(pItem)
                        GoTo L2
                    End If

                End If
            End If
        Catch ex As Exception
            pOutReason = "Big Commerce Get Product ID Err=" & ex.Message
            If ex.InnerException IsNot Nothing Then pOutReason = pOutReason & " " & ex.InnerException.Message
            If MyTesting Then Stop
        End Try
L2:
        Dim MyDoing As String = "Big Commerce Get Product ID Exit " & rv & " Reason=" & pOutReason
        fnDebug(MyDoing)
        Return rv

    End Function
    ''' <summary>
    ''' Requests the base URL plus '/catalog/products/{id}' through BigCommerceSendSimpleRequest and, on
    ''' success, records pOutSKU as the caller supplied it against pProductId in the cache. Returns
    ''' False for a blank id, a failed request or an exception; Dictionary.Add throws for a SKU
    ''' already cached, which the Catch turns into a reason and a False result.
    ''' </summary>
    Private Function BigCommerceGetProductByID(pProductId As String, ByRef pOutResponse As String, Optional ByRef pOutSKU As String = "", Optional ByRef pOutReason As String = "") As Boolean
        Dim Cnt As Integer
        Dim rv As Boolean
        Dim MyResponse As String = ""
        Dim MyDoing As String
        Dim pURL As String
        pOutReason = ""

        If pProductId = "" Then
            pOutReason = "Product Id is blank"
            GoTo L2
        End If

        pURL = FormStores.txtBaseURL(ThisStoreNdx).Text & "/catalog/products/" & pProductId
        Try
            If BigCommerceSendSimpleRequest("", pURL, "GET", MyResponse, pOutReason) = False Then

                pOutReason = "Big Commerce Get Product by ID=" & pProductId & " for " & StoreName & "(" & CartProfile & ")" & pOutReason
                GoTo L2
            End If
            Cnt = Cnt
            If BigCProductDict Is Nothing Then BigCProductDict = New Generic.Dictionary(Of String, String)
            BigCProductDict.Add(pOutSKU, pProductId)
            rv = True

        Catch ex As Exception
            pOutReason = "Big Commerce Get Product by ID err=" & ex.Message
            If ex.InnerException IsNot Nothing Then pOutReason = pOutReason & " " & ex.InnerException.Message
            If MyTesting Then Stop
        End Try
L2:
        MyDoing = "Big Commerce Get Product by ID " & rv & " Reason=" & pOutReason
        fnDebug(MyDoing)
        Return rv

    End Function
    ''' <summary>
    ''' Requires a SKU and credentials, queries the base URL with '?sku=' plus the SKU as given, and
    ''' on success caches psku against the pOutId value the caller passed in. Returns the text
    ''' 'True' on success and '' otherwise; a SKU already in the cache makes Add throw, which is
    ''' caught and reported.
    ''' </summary>
    Private Function BigCommerceGetProductBySKUFromInterface(psku As String, Optional ByRef pOutId As String = "", Optional ByRef pOutReason As String = "") As String
        Dim Cnt As Integer
        Dim pOutResponse As String = ""
        Dim rv As String = ""
        Dim MyDoing As String
        Dim pURL As String

        If psku = "" Then
            pOutReason = "psku Id is blank"
            GoTo L2
        End If
        ' Credentials are loaded only while APIKey is blank; pOutResponse receives the Base64
        ' value here and is then overwritten by the reply of the request below.
        If APIKey = "" Then
            If BigCommerceHouseKeeper(pOutResponse, pOutReason) = False Then GoTo L2
        End If

        pURL = FormStores.txtBaseURL(ThisStoreNdx).Text & "?sku=" & psku
        Try
            If BigCommerceSendSimpleRequest("", pURL, "GET", pOutResponse, pOutReason) = False Then

                pOutReason = "Failed to get product by sku=" & psku & " for " & StoreName & "(" & CartProfile & ")" & pOutReason
                GoTo L2
            End If
            Cnt = Cnt
            If BigCProductDict Is Nothing Then BigCProductDict = New Generic.Dictionary(Of String, String)
            BigCProductDict.Add(psku, pOutId)
            rv = True

        Catch ex As Exception
            pOutReason = "Big Commerce Get Product By SKU From Interface Err=" & ex.Message
            If ex.InnerException IsNot Nothing Then pOutReason = pOutReason & " " & ex.InnerException.Message
            If MyTesting Then Stop
            If pOutReason.Contains("404") Then
            End If
        End Try
L2:
        MyDoing = "Big Commerce Get Product By SKU From Interface exit " & rv & " Reason=" & pOutReason
        fnDebug(MyDoing)
        Return rv
    End Function
    ''' <summary>
    ''' When pProductResponse is XML, loads it and, for each product node, reads
    ''' 'sku' and 'product_id' from a variant into the ByRef outputs, adding the pair to the shared
    ''' BigCProductDict when pPutInDict is set. Returns True only when that branch completes; any
    ''' exception, including a duplicate SKU from Add, is caught and becomes the reason.
    ''' </summary>
    Private Function GetSKUandIDFromSingleResponse(Optional ByRef pProductResponse As String = "", Optional ByRef pOutSKU As String = "", Optional ByRef pOutProductID As String = "",
                                                   Optional pPutInDict As Boolean = True, Optional ByRef pDict As Generic.Dictionary(Of String, String) = Nothing, Optional ByRef pOutReason As String = "") As Boolean
        Dim ProdCntMatches As String = ""
        Dim MyDoing As String = ""
        pOutReason = ""
        Dim rv As Boolean

        Try
            If pPutInDict Then
                If BigCProductDict Is Nothing Then BigCProductDict = New Generic.Dictionary(Of String, String)
            End If
            If pProductResponse <> "" Then
                If pProductResponse.StartsWith("<") Then

                    Dim xd As New XmlDocument
                    xd.LoadXml(pProductResponse)
                    For Each Xn As XmlNode In xd
                        'Now get variants
                        For Each XnC As XmlNode In Xn("variants")
                            pOutSKU = XnC("sku").InnerText
                            pOutProductID = XnC("product_id").InnerText
                            If pPutInDict Then BigCProductDict.Add(pOutSKU, pOutProductID)
                        Next
                    Next
                    rv = True
                End If
            End If
        Catch ex As Exception
            pOutReason = "Big Commerce Get All Products Err=" & ex.Message
            If ex.InnerException IsNot Nothing Then pOutReason = pOutReason & " " & ex.InnerException.Message
            If MyTesting Then Stop
        End Try
        ProdCntMatches = " Cnt=none"
        If BigCProductDict IsNot Nothing Then ProdCntMatches = " Cnt=" & BigCProductDict.Count
        fnDebug("Get SKU and ID From Single Response " & rv & " Reason=" & pOutReason)
        Return rv
    End Function

End Module
