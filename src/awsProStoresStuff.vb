Imports Microsoft.VisualBasic.Compatibility
Imports VelmeLor.CommonM
Imports MSXML2
Imports Scripting

''' <summary>
''' The module keeps one store session in module-level fields, so every method here reads and writes
''' the same token, timestamp, signature, URLs and paging counters. Callers must run
''' ProStoresHouseKeeper, directly or through ProStoresGet, before any request is built.
''' </summary>
Module awsProStoresStuff

    ''' <summary>
    ''' Entry URL template. ProStoresGet puts the cart ID in place of %co% and uses the result as
    ''' ProStoresCoURL during the login steps, except when ItIsBok is set.
    ''' </summary>
    Private Const ProStoresEntryURLCon As String = "http://host/servlet/xte/rest/%co%/meta"
    Public Const ProStoresXMLModule As String = "XMLSoap2tdtNP.exe"
    ''' <summary>
    ''' Same template file name that ProStoresGet passes inside the conversion spec for the
    ''' downloaded invoice pages.
    ''' </summary>
    Public Const ProStoresTemplate As String = "ProStoresTemplate.xml"
    ''' <summary>
    ''' Set by ProStoreGetUserToken around its call to ProStoresGet, so that ProStoresGet returns as
    ''' soon as a token exists and runs no invoice query.
    ''' </summary>
    Dim DoingAuthOnly As Boolean
    Private Const x As String = ""
    ''' <summary>
    ''' Set to True by ProStoresHouseKeeper when the base URL's host part before ".com" lacks
    ''' "prostores", and back to False when it has it. PSRepl and ProStoresGet change
    ''' their URLs when it is True.
    ''' </summary>
    Private ItIsBok As Boolean
    ''' <summary>
    ''' XML filter fragment that ProStoresXMLReplace puts in place of %where%. ProStoresGet builds
    ''' it from the download option the user picked.
    ''' </summary>
    Private PSWhereStr As String
    'Vars and const for pro stores 
    Private PSRespMaxOrdersPer As Short 'pro stores provides these on each response - use them to control looping through response
    ''' <summary>
    ''' One-based record number of the current page. ProStoresXMLReplace formats it to four digits
    ''' for %start%, and ProStoresGet moves it forward by the page size after each page.
    ''' </summary>
    Private PSRespStartRec As Short
    ''' <summary>
    ''' Page count worked out by DoProStoresResponse as total divided by page size, plus one.
    ''' ProStoresGet starts it at 9999 so its page loop can start before any total is known.
    ''' </summary>
    Private PSNoOfPages As Short
    ''' <summary>
    ''' Total matching records, read from the QueryStats Total element of a query reply.
    ''' ProStoresGet stops paging once the start record passes it.
    ''' </summary>
    Private PSRespTotalCnt As Integer
    Private Const xx4 As String = "adf44af454200defeafe334343"
    ''' <summary>
    ''' Copied into ProStoresApplID by the housekeeper. It goes into every signed query string as
    ''' appid and into the Logon block of request XML.
    ''' </summary>
    Private Const AppID As String = "YOUR_PROSTORES_APP_ID"
    Private Const xx3 As String = "343daf4010efed00102f948"
    Private Const Name As String = "lorvetor"
    ''' <summary>
    ''' Placeholders that ProStoresXMLReplace swaps out. Each must appear exactly like this in
    ''' templates such as PSHdrCon and PSTransCon, or that field goes out unfilled.
    ''' </summary>
    Private Const PSTokenKW As String = "%token%"
    Private Const PSsigKW As String = "%sig%"
    Private Const PStsKW As String = "%timestamp%"
    Private Const PSAppIDKW As String = "%appid%"
    Private Const PSNameKW As String = "%name%"
    Private Const PSStartKW As String = "%start%"
    Private Const PSCountKW As String = "%count%"
    Private Const PSTrnsTypeKW As String = "%trnstype%"
    Private Const PSActionKW As String = "%action%"
    Private Const PSAction As String = "Query"
    'Holds value of ProStores Transaction type currently made so that we can manage page count of the legitimate type of response
    Private PSTrnsType As String
    Private Const PSTrnsTypeInvoiceCon As String = "Invoice"
    Private Const PSTrnsTypeCreditCon As String = "Credit"
    Private Const PSShortNameKW As String = "%shortname%"
    Private Const PSWhereKW As String = "%where%"
    Private Const WhereOpenCon As String = "<Where>"
    Private Const WhereCloseCon As String = "</Where>"
    ''' <summary>
    ''' Empty Where wrapper, which ProStoresXMLReplace strips from a request after the other
    ''' placeholders are filled.
    ''' </summary>
    Private Const PSWhereCon As String = "<Where>%where%</Where>"

    ''' <summary>
    ''' Placeholder for a transaction ID. ProStoresSendRequest fills it from pTransID and
    ''' ProStoresXMLReplace fills it from PSTransID.
    ''' </summary>
    Private Const ProStoresXMLKWTransID As String = "%transid%"
    Private Const XX As String = "847ddefe03934fefe"
    ''' <summary>
    ''' Copied into ProStoresSecret by the housekeeper. Every signature is the MD5 of this value
    ''' followed by "&amp;" and the query string, and a blank secret stops ProStoresGet and
    ''' ProStoreGetUserToken.
    ''' </summary>
    Private Const Secret As String = "YOUR_PROSTORES_SECRET"
    Private Const x2x As String = "34da230102fder"
    ''' <summary>
    ''' Mirrors MyTesting on each housekeeping run. Extra diagnostics run only when both are True.
    ''' </summary>
    Private PSDebug As Boolean '= True during testing if related to ProStores work
    Dim PSTransID As String
    Dim PSXML As String
    ''' <summary>
    ''' DT1970 is the start of 1970 as a local date literal. DT1970GMT is whatever GetCurrentGMTDate
    ''' returns at housekeeping time, which is the UTC clock at that moment because that function
    ''' ignores its date argument for the return value.
    ''' </summary>
    Private DT1970 As Date
    Private DT1970GMT As Date
    ''' <summary>
    ''' Last UTC time read by the timestamp and signature helpers.
    ''' </summary>
    Dim GMTDateNow As Date
    ''' <summary>
    ''' Current request step, written by ProStoresSendRequest and read by DoProStoresResponse. 0
    ''' asks for store meta info, 1 for a ticket, 2 opens the browser login, 3 and 4 ask for the
    ''' token, and 10 sends an XML data request.
    ''' </summary>
    Private WhereWeAt As Short
    ''' <summary>
    ''' URL and HTTP credentials handed to XMLHTTP.open by ProStoresSendRequest. MyUser gets a
    ''' default value when it is blank.
    ''' </summary>
    Private MyURL As String
    Private MyPW As String
    Private MyUser As String
    ''' <summary>
    ''' Paging values that DoProStoresResponse reads from page attributes in a reply. XMLAll
    ''' collects the joined pages, and EndPagePtrLng marks where the closing EndPageTag was found in
    ''' XMLAll.
    ''' </summary>
    Private PerPageLng As Integer
    Private PageNoLng As Integer
    Private PagesLng As Integer
    Private TotalCntLng As Integer
    Private XMLAll As String
    ''' <summary>
    ''' Page counter and cap. ProStoresSendRequest resets them to 1 and 200 before each send, and
    ''' DoProStoresResponse stops appending pages once the counter passes the cap.
    ''' </summary>
    Private MyPageCntLng As Integer
    Private MyPageMaxLng As Integer
    Private EndPagePtrLng As Integer
    ''' <summary>
    ''' Search markers used by DoProStoresResponse to find page, per-page, pages and total counts.
    ''' Each ends in an opening quote, so the number is read up to the next quote.
    ''' </summary>
    Private Const PageCon As String = "pageas string =""" 'page="1"
    Private Const PagesCon As String = "pagesas string =""" 'pages="1"
    Private Const PerPageCon As String = "per_pageas string =""" 'per_page="10"
    Private Const TotalCon As String = "totalas string =""" ' total="1"
    ''' <summary>
    ''' The closing tag marks where the next page is spliced onto XMLAll, and the opening tag marks
    ''' where a later page's records begin.
    ''' </summary>
    Private Const EndPageTag As String = "</invoices>"
    Private Const StartTag As String = "<invoice>"
    ''' <summary>
    ''' Values of the Response type attribute that DoProStoresParseResponse branches on to decide
    ''' which module array to refill.
    ''' </summary>
    Private Const ProStoresGetTicketWd As String = "getTicket"
    Private Const ProStoresGetTokenWd As String = "getToken"
    ''' <summary>
    ''' Session state shared by all the request methods. Token, ticket, timestamp and signature
    ''' change as the login steps run, and the URLs are rebuilt by every housekeeping run.
    ''' </summary>
    Private ProStoresToken As String
    Private ProStoresTimeStamp As String
    Private ProStoresTicket As String
    Private ProStoresApplID As String
    Private ProStoresSecret As String
    Private ProStoresSig As String
    Private ProStoresShortName As String
    Private ProStoresStoreGUID As String
    Private ProStoresURLAuthOnly As String 'Only old one left. Just does Token like the other method that uses cartid & pw 2/22/2018
    Private ProStoresURLAdmin As String
    Private ProStoresURLStorefront As String 'always of the form https://<my.ProStoresSite>/servlet/<MyStoreShortName>/Storefront
    Private ProStoresURLStore As String '11/5/2017 may not be needed in V2 of ProStores - left to test in V1
    'The 3 below should be all we use, now that we are using advanced login and AppID & Secret
    Private ProStoresURLAuthGetTicket As String 'Base version - Initial point of entry
    Private ProStoresURLAuthGetToken As String 'Another method of getting Token pw via API call
    Private ProStoresCoURL As String 'The first part of the PS URL of the form https://<my.ProStoresSite>  - It ends in (.com, .bok, whatever)
    ''' <summary>
    ''' Meta-info tag names and their values. The ProStoreGI...En constants below are the indexes
    ''' into both arrays, in the same order as the name list split in ProStoresHouseKeeper: index 0
    ''' is ApiLogon and index 7 is ScriptSuffix.
    ''' </summary>
    Dim ProStoreGITagAR() As String
    Dim ProStoreGIRespAR() As String
    Const ProStoreGIAPILoginEn As Short = 0
    Const ProStoreGIXmlApinEn As Short = 1
    Const ProStoreGIRestApiNonSecureEn As Short = 2
    Const ProStoreGIRestApiSecureEn As Short = 3
    Const ProStoreGIStorefrontEn As Short = 4
    Const ProStoreGIStoreTypeEn As Short = 5
    Const ProStoreGIMinimumXteVersionEn As Short = 6
    Const ProStoreGIScriptSuffixEn As Short = 7
    ''' <summary>
    ''' Tag names and parsed values for the ticket reply (Ticket, then Timestamp) and the token
    ''' reply (Token), indexed by the En constants that follow.
    ''' </summary>
    Private ProStoresTicketTagsAR() As String
    Private ProStoresTicketRespAR() As String
    Private Const ProStoresTicketTypeEn As Short = 0
    Private Const ProStoresTicketTSEn As Short = 1
    Private ProStoresTokenTagsAR() As String
    Private ProStoresTokenRespAR() As String
    Private Const ProStoresTokenTypeEn As Short = 0
    ''' <summary>
    ''' Permission names for the store API. The ticket login URL in ProStoresSendRequest spells out
    ''' its own list: order view, customer view, product view and product update, separated by %2C.
    ''' </summary>
    Private Const ProStoresACLCustView As String = "customer.mgr.view"
    Private Const ProStoresACLCustCredit As String = "customer.mgr.credit"
    Private Const ProStoresACLStore As String = "store.mgr.view"
    Private Const ProStoresACLDesign As String = "design.mgr.view"
    Private Const ProStoresACLOrderView As String = "order.mgr.view"
    Private Const ProStoresACLCustAuth As String = "order.mgr.auth"
    Private Const ProStoresACLReportNotifyView As String = "report.mgr.view"
    Private Const ProStoresACLProdNotifyView As String = "product.mgr.view"
    Private Const ProStoresACLProdNotifyUpdate As String = "product.mgr.update"
    Private Const ProStoresACLProdView As String = "product.mgr.view"
    Private Const ProStoresACLOrderEntry As String = "order.mgr.entry"
    Private Const ProStoresACLSalesNotifyView As String = "sales.mgr.view"
    Private Const ProStoresACLShippingView As String = "shipping.mgr.view"
    Private Const ProStoresACLSupportNotifyView As String = "support.mgr.view 'Support Manager"
    Private Const ProStoresACLSupportImpExp As String = "support.mgr.impexp"

    ''' <summary>
    ''' Start of every request document: the XML declaration, the client block and the Logon block
    ''' with placeholders. It leaves XTE unclosed, so a request body ending in &lt;/XTE&gt;, such as
    ''' PSProdQtyXMLCon or PSProdQueryCon, completes it.
    ''' </summary>
    Private Const PSHdrCon As String = "<?xml version=""1.0"" encoding=""UTF-8"" ?>" &
         " <XTE version=""3.0""><Client><Name>lorvetor</Name><Version>0.0</Version></Client>" &
        "<Logon><AppId>%appid%</AppId><Timestamp>%timestamp%</Timestamp><Token>%token%</Token>" &
        "<Signature>%sig%</Signature></Logon>"
    ''' <summary>
    ''' Full invoice query, used when ProStoresGet gets no XML and no TransQuery command file. start
    ''' and count drive paging and Where takes PSWhereStr. Fields with true inside are the detail
    ''' values the conversion step expects.
    ''' </summary>
    Private Const PSTransCon As String = "<?xml version=""1.0"" encoding=""UTF-8"" ?>" &
         " <XTE version=""3.0""><Client><Name>lorvetor</Name><Version>0.0</Version></Client>" &
        "<Logon><AppId>%appid%</AppId><Timestamp>%timestamp%</Timestamp>" &
        "<Token>%token%</Token><Signature>%sig%</Signature></Logon>" &
        "<Request type=""Invoice""><Action>Query</Action><Query start=""%start%"" count=""%count%"">" &
        "<Select><BillToCity/><BillToCompany/><BillToCountry/><BillToDistrict/><BillToPhone/><BillToPostalCode/>" &
        "<BillToState/><BillToStreet/><BillToStreet2/><Shipping/><ShipToCity/><ShipToCountry/><ShipToDistrict/>" &
        "<ShipToPhone/><ShipToPostalCode/><ShipToState/><ShipToStreet/><ShipToStreet2/><Status/><PaymentMethod/>" &
        "<PromotionCode/><PromotionDiscount/><InvoiceNumber/><EnterDate/><Customer/>" &
        "<eBayTax /><StoreTax /><Tax /><TotalCityTax /><TotalCountyTax /><TotalDistrictTax /><TotalShippingTax />" &
        "<TotalStateTax /> <Details>" &
        "<OrderNumber /><OrderDate/> <Quantity>true</Quantity><ProductAttribute/><Product>true</Product>" &
        "<LineItemPrice/></Details></Select><Where>%where%</Where></Query></Request></XTE>"

    ''' <summary>
    ''' Quantity update body. %productid% and %qtyoh% are not handled by ProStoresXMLReplace, so
    ''' ProStoresDoUpload1Item fills them itself.
    ''' </summary>
    Private Const PSProdQtyXMLCon As String = "<Request type=""Product""><Action>Update</Action>" &
        "<Product><ProductNumber>%productid%</ProductNumber>" &
        "<Quantity>%qtyoh%</Quantity></Product></Request></XTE>"
    ''' <summary>
    ''' Quantity template, read once from ProStoresQty.XML, or taken from PSProdQtyXMLCon when that
    ''' file is missing. It stays cached for the session once it is non-empty.
    ''' </summary>
    Private PSProdQtyXML As String
    ''' <summary>
    ''' Product lookup by SKU. count="2" is enough for a duplicate SKU to show up, and
    ''' ProStoresDoUpload1Item turns the reported Total into an ambiguity check.
    ''' </summary>
    Private Const PSProdQueryCon As String = "<Request type=""Product""><Action>Query</Action>" &
        "<Query start=""1"" count=""2"">" &
        "<Select><SKU /><ProductNumber /></Select>" &
        "<Where><SKU>%itemname%</SKU></Where></Query></Request></XTE>"

    ''' <summary>
    ''' Pushes one item's on-hand quantity to the store. It runs housekeeping in quantity mode,
    ''' reuses the saved token, resolves the store product number from the item's SKU (the number
    ''' an earlier item left in TheDBProductID is dropped first), then posts an Update request. It returns True only when the update request
    ''' succeeds; every failure leaves its text in pOutReason.
    ''' </summary>
    Public Function ProStoresDoUpload1Item(ByRef pItem As String,
                                   Optional ByRef pQtyStr As String = "",
                                   Optional ByRef pCostStr As String = "",
                                   Optional ByRef pOutResponse As String = "",
                                   Optional ByRef pOutMessage As String = "",
                                   Optional ByRef pOutReason As String = "") As Boolean
        ' Statics keep the test product number and the one-time debugger break across calls. Test
        ' mode therefore prompts only once until StepThruTestItem is cleared.
        Static StepThruTestItem As String
        Static DidItOnce As Boolean
        Dim CostToSendD As Double
        'From Here down copied from the Channel Advisors module 3/2/2016
        Dim DoingQty As Boolean
        Dim DoingCost As Boolean
        Dim DoingPrice As Boolean
        Dim ACost As Double
        Dim i2 As Integer
        Dim CostDStr As String
        Dim MyT As String
        Dim StoreSKU As String
        Dim MyCol As Collection
        Dim CostToSendDStr As String
        Dim TheQtyStr As String
        Dim MyURL As String
        Dim TheID As String
        Dim ConID As String
        On Error GoTo BAAD1
        Dim CntI As Integer

        DoingQty = True
        ' With DoingQty True, housekeeping also loads PSProdQtyXML. It rebuilds the URLs, tag
        ' arrays and page size from the current store settings on every call.
        If ProStoresHouseKeeper(DoingQty, pOutReason) = False Then GoTo ReturnPoint
        ' A blank token is reloaded from the saved auth code. No login sequence runs here, so an
        ' empty saved code means the requests below go out with an empty token.
        If ProStoresToken = "" Then
            ProStoresToken = GetAuthCode(FormStores.txtAuthCode(ThisStoreNdx).Text, -2, -4, "")
        End If
        MyURL = FormStores.txtBaseURL(ThisStoreNdx).Text

        Item = pItem
        TheDBProductID = ""
process:
        If MyTesting = True Then
        End If
        ' bStop is the shared stop flag. It is cleared and retB is set to 2 so callers can tell a
        ' user stop from a failure.
        If bStop = True Then
            bStop = False
            retB = 2
            GoTo ReturnPoint
        End If

        ' The lookup sends PSHdrCon plus the SKU query through step 10. DoProStoresResponse then
        ' sets TheDBProductID from the first ProductNumber in the reply, and the blank check
        ' further down relies on that side effect.
        If TheDBProductID = "" Then
            MyT = Replace(PSProdQueryCon, "%itemname%", System.Security.SecurityElement.Escape(Item))
            awsChannelAdvisorsStuff.XMLRequest = PSHdrCon & MyT
            WhereAT = "ProStoresProductQ  "
            StoreSKU = ""
            ' At step 10, ProStoresSendRequest builds its URL from the saved base URL and the
            ' signed query string. The fourth argument does not become part of that URL.
            If ProStoresSendRequest(10, awsChannelAdvisorsStuff.XMLRequest, StoreSKU, Replace(TheID, "%co%", ConID), "", True, "", pOutReason) = False Then
                Call fnDebug("Net Sol Get - Send RespoProStorese Failed " & awsChannelAdvisorsStuff.XMLRequest, 5, False, True, True, False, False, 100000, 10000000)
                pOutReason = "Get ProStores update Product failed " & pOutReason
                GoTo ReturnPoint
            End If

            ' StoreSKU is the raw reply with a line break between tags, so GetTagData reads plain
            ' text. A Total above 1 means several products share this SKU, and nothing is updated.
            TheID = GetTagData(StoreSKU, "<ProductNumber>", 1, "<", ">", 0, 0, 0)
            MyT = GetTagData(StoreSKU, "<Total>", 1, "<", ">", 0, 0, 0)
            If Val(MyT) > 1 Then
                pOutReason = "Multiple SKU returned from ProStores SKU=" & Item & " Count=" & MyT
                GoTo ReturnPoint
            End If

            ' TheDBProductID is still blank when the reply held no ProductNumber at all, meaning
            ' no store product carries this SKU.
            If TheDBProductID = "" Then
                CntI = CntI
                pOutReason = "Could not find Product " & Item
                GoTo ReturnPoint
            End If
        End If  'If TheDBProductID = "" Then
        ' DoEvents lets a Stop click set bStop between the lookup and the update.
        Application.DoEvents()
        If bStop = True Then GoTo UserStop

        If TheDBProductID <> "" Then
            ' Step-through mode. A product number the user types replaces the looked-up one. On a
            ' blank entry, Yes leaves test mode, No goes on with the looked-up number, and Cancel
            ' abandons the update.
            If frmMain.chkStepThru.CheckState = CheckState.Checked Then
                If StepThruTestItem = "" Then StepThruTestItem = InputBox("Test MODE - Enter ProductNumber to use", , "16759")
                If DidItOnce = False Then
                    If MyTesting = True Then
                        Debugger.Break()
                    End If
                    DidItOnce = True
                End If
                If StepThruTestItem <> "" Then
                    TheDBProductID = StepThruTestItem
                Else
                    retB = MsgBox("Product Number entered was blank - continue in normal mode (click on YES), or NO to stop and return", MsgBoxStyle.YesNoCancel)
                    If retB = MsgBoxResult.Yes Then
                        frmMain.chkStepThru.Checked = False
                        StepThruTestItem = ""
                    ElseIf retB = MsgBoxResult.Cancel Then
                        pOutReason = "User Cancelled from test mode"
                        GoTo ReturnPoint
                    End If
                End If
            Else
                StepThruTestItem = ""
            End If
            ' The quantity template has no header of its own, so PSHdrCon goes in front.
            ' ProStoresXMLReplace fills the Logon fields from the module values at this moment,
            ' then the product and quantity placeholders are filled here.
            MyT = PSHdrCon & PSProdQtyXML
            awsChannelAdvisorsStuff.XMLRequest = ProStoresXMLReplace(MyT)
            ' Example: pQtyStr "12" and product number "345" produce
            ' <ProductNumber>345</ProductNumber><Quantity>12</Quantity>. pQtyStr is sent exactly
            ' as given, so an empty string sends an empty Quantity element.
            awsChannelAdvisorsStuff.XMLRequest = Replace(Replace(awsChannelAdvisorsStuff.XMLRequest, "%qtyoh%", pQtyStr), "%productid%", TheDBProductID)
            WhereAT = "ProStoresIU, updated ProStores Product "
            If ProStoresSendRequest(10, awsChannelAdvisorsStuff.XMLRequest,
                     StoreSKU, Replace(TheID, "%co%", ConID), "", True, "", pOutReason) = False Then
                Call fnDebug("Net Sol Get - Send RespoProStorese Failed " & awsChannelAdvisorsStuff.XMLRequest, 5, False, True, True, False, False, 100000, 10000000)
                pOutReason = "Get ProStores update Product failed " & pOutReason
                GoTo ReturnPoint
            End If
        Else
            pOutReason = "The DB Product ID is blank for item=" & pItem
            GoTo ReturnPoint
        End If
        ThisItemNdx = -933
        ProStoresDoUpload1Item = True
        GoTo ReturnPoint
UserStop:
        bStop = False
        retB = 2
        frmWebUpload.lblMsg.Text = "Stopped by user (PSDUI000304)"
        frmMain.lblMsg.Text = frmWebUpload.lblMsg.Text

' Every exit, including errors resumed here, logs the result, the reason and the product number
' used.
ReturnPoint:

        Call fnDebug("ProStores Inventory Update Exit " & ProStoresDoUpload1Item & " " & pOutReason & " p#=" & TheDBProductID, 5, False, True, True, False, False, 100000, 10000000)
        Return ProStoresDoUpload1Item
' In testing, the handler breaks and Resume retries the failing line. Otherwise the error text
' becomes pOutReason, the error dialog is shown, and the function returns False through
' ReturnPoint.
BAAD1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Pro Stores XML Replace Err=" & Ern & " Hex(" & Hex(Ern) & ") " & Erd
        If MyTesting = True Then
            Debugger.Break()
            Resume
        End If
        pOutReason = Msg
        ErrorLogHandling.DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg,
                     "Click YES to continue, NO to terminate",
                     MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume ReturnPoint

    End Function
    ''' <summary>
    ''' Runs only the login part of ProStoresGet. DoingAuthOnly makes ProStoresGet stop once a token
    ''' exists, and it is cleared at ReturnPointL on both the normal and the error path. The outcome
    ''' is reported through pOutReason.
    ''' </summary>
    Public Function ProStoreGetUserToken(Optional ByRef pOutReason As String = "") As String
        On Error GoTo BAAD1
        Dim DoQty As Boolean
        Dim CntI As Integer
        DoQty = False

        Call fnDebug("Pro Stores Get User Token Entered ", 5, False, True, True, False, False, 100000, 10000000)
        DoQty = False

        If ProStoresHouseKeeper(DoQty, pOutReason) = False Then Exit Function

        ' Loads the saved token, so ProStoresGet skips every login step when one exists.
        ProStoresToken = GetAuthCode(FormStores.txtAuthCode(ThisStoreNdx).Text, -2, -4, "")

        ' The housekeeper copies the secret from a constant, and no signature can be built without
        ' it.
        If ProStoresSecret = "" Then
            Msg = "Failed to Initize ProStores, Secret is blank"
            ErrorLogHandling.DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg,
                    "Click YES to continue, NO to terminate",
                    MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            pOutReason = Msg
            Exit Function
        End If
        DoingAuthOnly = True
        If ProStoresGet("", pOutReason) = False Then
            CntI = CntI
        End If
ReturnPointL:
        DoingAuthOnly = False
        Call fnDebug("Pro Store Get User Token Exit  " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function
BAAD1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Pro Stores Get User Toekn Err=" & Ern & " Hex(" & Hex(Ern) & ") " & Erd
        If MyTesting = True Then
            Debugger.Break()
            Resume
        End If
        pOutReason = Msg
        ErrorLogHandling.DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg,
                    "Click YES to continue, NO to terminate",
                    MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume ReturnPointL

    End Function

    ''' <summary>
    ''' Fills the module-level placeholders in a request template from the current session values,
    ''' in three passes. An empty template returns an empty result. The cart ID replaces %co% last,
    ''' after the empty Where wrapper has been stripped.
    ''' </summary>
    Private Function ProStoresXMLReplace(ByRef pXML As String) As String
        On Error GoTo BAAD1
        If pXML = "" Then Exit Function
        ProStoresXMLReplace = Replace(Replace(Replace(Replace(Replace(Replace(Replace(pXML,
                    PSActionKW, PSAction), PSTrnsTypeKW, PSTrnsType),
                    PSTokenKW, ProStoresToken), PSsigKW, ProStoresSig),
                    PSAppIDKW, ProStoresApplID), PSNameKW, Name),
                        PStsKW, ProStoresTimeStamp)
        ' Start and count are zero-padded to four digits: start record 51 with page size 50
        ' becomes start="0051" count="0050". The "%%" removal must come after every named
        ' placeholder, as the existing note says.
        ProStoresXMLReplace = Replace(Replace(Replace(Replace(Replace(ProStoresXMLReplace,
                PSStartKW, VB6.Format(PSRespStartRec, "0000")),
                 PSCountKW, VB6.Format(PSRespMaxOrdersPer, "0000")),
                    ProStoresXMLKWTransID, PSTransID),
                PSWhereKW, PSWhereStr), "%%", "")
        'The line above removes any PSwhereKW that we missed - It has to be the last PS... keyword or it zeros the others out
        ProStoresXMLReplace = Replace(Replace(ProStoresXMLReplace, PSWhereCon, ""), "%co%", FormStores.txtCartID(ThisStoreNdx).Text)
        Return ProStoresXMLReplace
BAAD1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Pro Stores XML Replace Err=" & Ern & " Hex(" & Hex(Ern) & ") " & Erd
        If MyTesting = True Then
            Debugger.Break()
            Resume
        End If
        ErrorLogHandling.DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg,
                    "Click YES to continue, NO to terminate",
                    MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function
    ''' <summary>
    ''' Parses the store's meta-info reply against the GI tag list. DoProStoresParseResponse leaves
    ''' the values in ProStoreGIRespAR at the ProStoreGI...En indexes. The function is untyped, so
    ''' the caller receives the parse's Boolean as an Object.
    ''' </summary>
    Private Function DoProStoresLogin(ByRef pXMLResponse As String)
        Dim OutErr As String
        On Error GoTo BAAD1

        DoProStoresLogin = DoProStoresParseResponse(pXMLResponse, ProStoreGITagAR, ProStoreGIRespAR, OutErr)
ReturnPoint:
        Exit Function
BAAD1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do ProStores Login Err=" & Ern & " " & Erd
        If MyTesting = True Then
            Debugger.Break()
            Resume
        End If
        ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg,
                    "Click YES to continue, NO to terminate",
                    MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function
    ''' <summary>
    ''' Loads one reply into an MSXML DOM and checks it in order: the Outcome element, then the
    ''' Response element and its type attribute. It fills pOutResponsesAR for the requested tags,
    ''' then refills the module array that belongs to the reply type. For query replies it resets
    ''' the paging counters from QueryStats. It returns True only when every step passes.
    ''' </summary>
    Private Function DoProStoresParseResponse(ByRef pXMLResponse As String, ByRef pTagsAR() As String, ByRef pOutResponsesAR() As String,
                                            ByRef pOutErr As String) As Boolean
        Dim TempStr As String
        Dim MyNode As MSXML2.IXMLDOMNode
        Dim MyNodeClone As MSXML2.IXMLDOMNode
        Dim z As Integer
        Dim MyDoc As MSXML2.DOMDocument40
        Dim MyDoc2 As MSXML2.DOMDocument40
        Dim MyNodeList As MSXML2.IXMLDOMNodeList
        Dim x As Integer
        Dim MyNode2 As MSXML2.IXMLDOMNode
        Dim MyRespStr As String
        Dim MyRespType As String
        Dim MyPHPStuffAR() As String
        Dim MyRespAR() As String
        Dim DummyStrAR() As String
        Dim HoldStr As String
        On Error GoTo BAAD1

        MyDoc = New MSXML2.DOMDocument40
        ' Encoded tab entities become real tabs before parsing, so tab characters survive in the
        ' text values.
        TempStr = Replace(pXMLResponse, "&#9;", vbTab)
        MyDoc.async = False
        MyDoc.loadXML(TempStr)
        ' The output array is resized to match the tag list, so each tag index lines up with a
        ' value slot. Tags missing from the reply leave their slot empty.
        ReDim pOutResponsesAR(UBound(pTagsAR))
        ' A reply without Outcome is not store XML, for example an HTML error page from a wrong
        ' base URL. It fails with a reason and logs the whole reply.
        MyNode = MyDoc.getElementsByTagName("Outcome").item(0)
        If MyNode Is Nothing Then
            Msg = "Invalid return from ProStores - Outcome tag not found - base url may be incorrect "
            Call fnDebug("Do ProStores Parse Response " & Msg, 5, False, True, True, False, False, 100000, 10000000)
            Call fnDebug(pXMLResponse, 5, False, True, True, False, False, 100000, 10000000)
            pOutErr = Msg
            Return False
        End If
        TempStr = MyNode.text
        ' Any Outcome other than Success fails. Msg ends up holding the text of the last Errors
        ' element, and the dialog offers Cancel to stop as well as Yes and No.
        If MyNode.text <> "Success" Then
            MyNodeList = MyDoc.getElementsByTagName("Errors")
            Msg = ""
            For Each MyNode In MyNodeList
                Msg = MyNode.text & vbCrLf
            Next
            pOutErr = "Not Sucesss " & Replace(Msg, vbCrLf, " ")
            Msg = "Not Sucesss - error from Store=" & WhereWeAt & " " & Msg
            ErrorLogHandling.DoErrorsNoReturnCancelStop(Msg, "ERROR" & vbTab & Msg,
                "Click YES to continue, NO to terminate, Cancel to STOP ",
                MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            Return False
        End If

        ' The Response type attribute decides below which module array gets refilled. A reply
        ' without a Response element shows a message box and returns False.
        MyNode = MyDoc.getElementsByTagName("Response").item(0)
        If MyNode Is Nothing Then
            pOutErr = "No Response Type "
            MsgBox("No Response Type ")
            Exit Function
        End If
        MyRespType = MyNode.attributes.getNamedItem("type").text

        z = z
        ' Generic fill: tag x is read from its x-th occurrence. With the ticket list, Ticket comes
        ' from the first match and Timestamp from the second. When the caller passed the module's
        ' own array, the type blocks below replace these values with first-occurrence values.
        For x = 0 To UBound(pTagsAR)
            MyNode = MyDoc.getElementsByTagName(pTagsAR(x)).item(x)
            If Not MyNode Is Nothing Then
                pOutResponsesAR(x) = MyNode.text
            End If
        Next

        TempStr = "123"
        MyRespStr = "234"
        MyDoc2 = New MSXML2.DOMDocument40
        ' Branching on the reply type rather than on the caller's tag list means a meta reply
        ' fills ProStoreGIRespAR even when the caller passed the ticket arrays. The step-0 request
        ' relies on this, because its reply is handled under step 1.
        Select Case MyRespType
            Case "meta"
                MyPHPStuffAR = DirectCast(VB6.CopyArray(ProStoreGITagAR), String())
                ReDim DummyStrAR(UBound(MyPHPStuffAR))
                For x = 0 To UBound(MyPHPStuffAR)
                    MyNode = MyDoc.getElementsByTagName(MyPHPStuffAR(x)).item(0)
                    If Not MyNode Is Nothing Then
                        DummyStrAR(x) = MyNode.text
                    End If
                Next
                ProStoreGIRespAR = DirectCast(VB6.CopyArray(DummyStrAR), String())

            Case ProStoresGetTicketWd
                MyPHPStuffAR = DirectCast(VB6.CopyArray(ProStoresTicketTagsAR), String())
                ReDim DummyStrAR(UBound(MyPHPStuffAR))
                For x = 0 To UBound(MyPHPStuffAR)
                    MyNode = MyDoc.getElementsByTagName(MyPHPStuffAR(x)).item(0)
                    If Not MyNode Is Nothing Then
                        DummyStrAR(x) = MyNode.text
                    End If
                Next
                ProStoresTicketRespAR = DirectCast(VB6.CopyArray(DummyStrAR), String())

            Case ProStoresGetTokenWd
                MyPHPStuffAR = DirectCast(VB6.CopyArray(ProStoresTokenTagsAR), String())
                ReDim DummyStrAR(UBound(MyPHPStuffAR))
                For x = 0 To UBound(MyPHPStuffAR)
                    MyNode = MyDoc.getElementsByTagName(MyPHPStuffAR(x)).item(0)
                    If Not MyNode Is Nothing Then
                        DummyStrAR(x) = MyNode.text
                    End If
                Next
                ProStoresTokenRespAR = DirectCast(VB6.CopyArray(DummyStrAR), String())

            Case "Product"
                z = z
            Case MyRespStr
                z = z
            Case Else
                HoldStr = "50"
                ' Any other type is treated as a query reply. The page size starts from the first
                ' ";"-separated field of the limit box (default 50), then Total, Count and Start
                ' from QueryStats replace the counters. Example: Total 120, Count 50, Start 1
                ' leaves PSRespTotalCnt 120, PSRespMaxOrdersPer 50 and PSRespStartRec 1.
                sAR = Split(frmWebDownLoad.txtLimitRecords(ThisStoreNdx).Text, ";")
                sarCnt = UBound(sAR)
                If sarCnt >= 0 Then
                    HoldStr = sAR(0)
                End If

                PSRespTotalCnt = 0
                PSRespStartRec = 1
                PSRespMaxOrdersPer = Val(HoldStr)
                'Note - the request is not in a loop for this one - it is merely retrieving the start parms
                MyDoc2.async = False
                ' A reply without a QueryStats element makes item(0) Nothing, so this access
                ' raises. The handler shows the error and the function ends returning False.
                MyDoc2.loadXML(MyDoc.getElementsByTagName("QueryStats").item(0).xml)
                V = MyDoc2.getElementsByTagName("Total").item(0).text
                If Not IsDBNull(V) Then
                    PSRespTotalCnt = Val(V)
                End If
                V = MyDoc2.getElementsByTagName("Count").item(0).text
                If Not IsDBNull(V) Then
                    PSRespMaxOrdersPer = Val(V)
                End If
                V = MyDoc2.getElementsByTagName("Start").item(0).text
                If Not IsDBNull(V) Then
                    PSRespStartRec = Val(V)
                End If
                z = z

        End Select

        DoProStoresParseResponse = True

        Exit Function
' Outside testing, this handler shows the error, restores the cursor and lets the function end
' with its default value of False.
BAAD1:
        Ern = Err.Number
        Erd = Err.Description
        If Err.Number <> 0 Then MsgBox("Error " & Err.Number & ": " & Err.Description)
        System.Windows.Forms.Cursor.Current = Cursors.Default
        If MyTesting = True Then
            Debugger.Break()
            Resume
        End If
    End Function
    ''' <summary>
    ''' Prepares the session from the current store settings. It detects a non-standard host,
    ''' optionally loads the quantity template, sets the page size and the 1970 base dates, builds
    ''' every endpoint URL and resets the tag and value arrays. Every other entry point calls it
    ''' before building requests, and it returns True unless an error is raised.
    ''' </summary>
    Private Function ProStoresHouseKeeper(Optional ByRef pDoingQty As Boolean = False,
                                        Optional ByRef pOutReason As String = "") As Boolean
        'This proc was done first to get things set up 10/13/2016 and have the logic for other funtions be similar
        Dim i As Integer
        Dim i2 As Integer
        Dim i3 As Integer
        Dim i4 As Integer
        Dim i5 As Integer
        Dim TempStr As String
        Dim bokPos As Integer
        Dim ConTextStr As String
        Dim HoldStr As String
        Dim CntI As Integer

        On Error GoTo BAAD1

        PSDebug = MyTesting
        Call fnDebug("ProStores House Keeper Entered ", 5, False, True, True, False, False, 100000, 10000000)
        PSTrnsType = PSTrnsTypeInvoiceCon 'By default, usually  unless changed later

        ' Host check on the lowercased base URL. For a URL with ".com", the text up to and
        ' including the dot before "com" is searched for "prostores", and if it is absent ItIsBok
        ' becomes True. A URL without ".com" leaves ItIsBok as it was.
        TempStr = LCase(FormStores.txtBaseURL(ThisStoreNdx).Text)
        i = InStr(TempStr, ".com")
        If i > 0 Then
            ConTextStr = Left(TempStr, i)
            If InStr(ConTextStr, "prostores") = 0 Then
                'Not a prostores host - we need this for Test environ w/ the bok in the URL
                ItIsBok = True
            Else
                ItIsBok = False
            End If
        End If

        ' The quantity template is read only in quantity mode and only while PSProdQtyXML is
        ' empty. Editing ProStoresQty.XML therefore takes effect in a new session.
        If pDoingQty = True Then
            If PSProdQtyXML = "" Then
                TheFN = "ProStoresQty.XML"
                CommonM.TheFFN = CommonM.CMDPath & CommonM.TheFN
                If My.Computer.FileSystem.FileExists(TheFFN) = True Then
                    Call fnDebug("ProStores House Keeeper - reading Qty XML " & TheFFN, 5, False, True, True, False, False, 100000, 10000000)
                    Dim QtyFFN As TextStream
                    QtyFFN = SysFileObj.GetFile(TheFFN).OpenAsTextStream(IOMode.ForReading)
                    PSProdQtyXML = QtyFFN.ReadAll
                    QtyFFN.Close()
                Else
                    Call fnDebug("ProStores House Keeeper - no QTY XML " & TheFFN, 5, False, True, True, False, False, 100000, 10000000)
                    PSProdQtyXML = PSProdQtyXMLCon
                End If
            End If  'If PSProdQtyXML = "" Then
        End If  'If pDoingQty = True Then

        ' The page size is the first ";"-separated field of the limit box, clamped to 1 through
        ' 50. "25;x" gives 25, while "0", "80" or a non-number all give 50.
        HoldStr = "50"
        sAR = Split(frmWebDownLoad.txtLimitRecords(ThisStoreNdx).Text, ";")
        sarCnt = UBound(sAR)
        If sarCnt >= 0 Then
            HoldStr = sAR(0)
        End If

        PSRespStartRec = 1
        PSRespMaxOrdersPer = Val(HoldStr)
        If (PSRespMaxOrdersPer < 1) Or (PSRespMaxOrdersPer > 50) Then
            PSRespMaxOrdersPer = 50
        End If
        ' Both base dates are reset on every housekeeping run, so DT1970GMT always reflects the
        ' clock time of the latest run.
        DT1970 = "01/01/1970 00:00:00"
        DT1970GMT = GetCurrentGMTDate(DT1970)

        ' Endpoints follow the pattern base URL + /servlet/xte/rest/ + short name +
        ' /auth/getTicket or /auth/getToken. The admin meta URL keeps %shortname%, and PSRepl
        ' fills it when the request is sent.
        ProStoresCoURL = FormStores.txtBaseURL(ThisStoreNdx).Text
        ProStoresShortName = FormStores.txtCartPath(ThisStoreNdx).Text
        ProStoresApplID = AppID
        ProStoresSecret = Secret
        ProStoresURLStorefront = ProStoresCoURL & "/servlet/" & ProStoresShortName & "/StoreFront"
        ProStoresURLStore = ProStoresCoURL & "/servlet/admin/" & ProStoresShortName & "/StoreStatus"
        ProStoresURLAdmin = ProStoresCoURL & "/servlet/xte/rest/%shortname%/meta/getInfo"
        ProStoresURLAuthGetTicket = ProStoresCoURL & "/servlet/xte/rest/" & ProStoresShortName & "/auth/getTicket"
        ProStoresURLAuthGetToken = ProStoresCoURL & "/servlet/xte/rest/" & ProStoresShortName & "/auth/getToken"
        ProStoresURLAuthOnly = ProStoresCoURL & "/servlet/xte/rest/" & ProStoresShortName & "/auth/"

        ' The order of this list fixes the meaning of every ProStoreGIRespAR index: 0 ApiLogon, 1
        ' XmlApi, 2 RestApiNonSecure, and so on up to 7 ScriptSuffix. Reordering it breaks the
        ' ProStoreGI...En constants and the lookups in ProStoresSendRequest.
        ProStoreGITagAR = Split("ApiLogon,XmlApi,RestApiNonSecure,RestApiSecure,Storefront,StoreType,MinimumXteVersion,ScriptSuffix",
                                CommonM.Comma)
        ReDim ProStoreGIRespAR(UBound(ProStoreGITagAR))

        ' Ticket replies are read as Ticket then Timestamp, and token replies as Token alone.
        ' DoProStoresResponse reads index 0 and 1 of these arrays by position.
        ProStoresTicketTagsAR = Split("Ticket,Timestamp", CommonM.Comma)
        ReDim ProStoresTicketRespAR(UBound(ProStoresTicketTagsAR))
        ProStoresTokenTagsAR = Split("Token", CommonM.Comma)
        ReDim ProStoresTokenRespAR(UBound(ProStoresTokenTagsAR))
        TempStr = ProStoresXMLReplace(TheSQLString)

        ProStoresHouseKeeper = True
        Call fnDebug("Pro Stores House Keeper Exit " & ProStoresHouseKeeper & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)

        Exit Function
BAAD1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "ProStores House Keeping Err=" & Ern & " " & Erd
        If MyTesting = True Then
            Debugger.Break()
            Resume
        End If
        pOutReason = Msg
        ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg,
                   "Click YES to continue, NO to terminate",
                   MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function
    ''' <summary>
    ''' Turns a seconds count into a date. pTS seconds are added to DT1970, then the hour gap
    ''' between DT1970 and DT1970GMT is subtracted. Empty or non-numeric input exits before any
    ''' assignment and returns the default Date.
    ''' </summary>
    Private Function ProStoresGetDateFromTS(ByRef pTS As String) As Date
        Dim TempDate As Date
        Dim TempDBL As Double
        Dim IntegerInt As Integer
        On Error GoTo BAAD1
        TempDate = Now
        If pTS = "" Then Exit Function
        If IsNumeric(pTS) = False Then Exit Function
        'DT1970 is created as gmt date, converted to MACHINE date, DT1970GMT above
        'convert them to a new date time at gmt 0,0 & seconds for Unix
        D = DateDiff(DateInterval.Hour, DT1970, DT1970GMT)
        ' Example: with an hour gap D, pTS "86400" gives one day after DT1970, moved back D hours.
        D2 = pTS
        TempDate = DateAdd(DateInterval.Second, D2, DT1970)
        TempDate = DateAdd(DateInterval.Hour, -D, TempDate)
        ProStoresGetDateFromTS = CDate(CStr(TempDate))

        Exit Function
BAAD1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Pro Stores Get Date FromTS Err=" & Ern & " " & Erd
        If MyTesting = True Then
            Debugger.Break()
            Resume
        End If
        ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg,
                               "Click YES to continue, NO to terminate",
                               MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function

    ''' <summary>
    ''' Returns the seconds from DT1970 to the current UTC clock as a string, which is the Unix
    ''' timestamp form the store's signed URLs use. Example: a UTC clock exactly one day past DT1970
    ''' gives "86400". The date argument does not affect the result.
    ''' </summary>
    Private Function ProStoresMakeTS(Optional ByRef pDateTime As Date = Nothing) As String
        Dim SecsD As Double
        Dim mydate As Date
        Dim outgmtdate As String
        On Error GoTo BAAD1
        mydate = Now
        outgmtdate = ""
        GMTDateNow = GetCurrentGMTDate(mydate, outgmtdate)
        SecsD = DateDiff(DateInterval.Second, DT1970, GMTDateNow)
        ProStoresMakeTS = SecsD
        Exit Function
BAAD1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Pro Stroes Make TS Err=" & Ern & " " & Erd
        If MyTesting = True Then
            Debugger.Break()
            Resume
        End If
        ErrorLogHandling.DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg,
                   "Click YES to continue, NO to terminate",
                   MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function
    ''' <summary>
    ''' Builds a signature from a timestamp counted to the local clock rather than UTC. It stores
    ''' that timestamp in ProStoresTimeStamp and returns the MD5 of the secret, "&amp;appid=", the
    ''' app ID, "&amp;ts=" and the timestamp. The UTC comparison into D3 has no effect on the
    ''' result.
    ''' </summary>
    Private Function ProStoresMakeSig() As String
        Dim TS As String
        Dim strg As String
        Dim SIG As String
        Dim D1 As Date
        Dim D2stamp As Double
        Dim TSStamp As Double
        Dim Today As Double
        Dim GMTDate As Double
        Dim ts1 As String
        Dim h As Short
        On Error GoTo BAAD1
        D1 = DateAdd(DateInterval.Hour, -4, DT1970)
        GMTDateNow = GetCurrentGMTDate(Now)
        Today = DateDiff(DateInterval.Second, DT1970GMT, GMTDateNow)
        TSStamp = DateDiff(DateInterval.Second, DT1970, Now)
        GMTDate = ProStoresMakeTS()
        D3 = TSStamp - GMTDate
        If D3 <> 0 Then
            h = h
        End If
        ProStoresTimeStamp = TSStamp
        ts1 = TSStamp
        SIG = ProStoresGetDateFromTS(ts1)
        strg = ProStoresSecret & "&appid=" & ProStoresApplID & "&ts=" & ProStoresTimeStamp
        SIG = DoMD5(strg)
        h = h
        ProStoresMakeSig = SIG
        Exit Function
BAAD1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Pro Stores Make Sig Err=" & Ern & " " & Erd
        If MyTesting = True Then
            Debugger.Break()
            Resume
        End If
        ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg,
                   "Click YES to continue, NO to terminate",
                   MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function
    'ID Needed is TransID usually
    Private Function DoProStoresResponse(ByRef pResp As String, ByRef pIDOut As String, ByRef pBuildArray As Boolean,
                                         Optional ByRef pOutReason As String = "") As Boolean
        Dim i As Integer
        Dim i2 As Integer
        Dim i3 As Integer
        Dim i4 As Integer
        Dim i5 As Integer
        Dim StaticProStores As Boolean
        Dim RespStr As String
        Dim TempStr As String
        Dim TempStr2 As String
        Dim TempStr3 As String
        Dim ErrorMessage As String
        Dim Topl As Boolean
        Dim AddedStr As String
        Dim AllOK As Boolean
        Dim t As String
        Dim myfault As String
        Dim bIsSnot As Boolean
        Dim TempStr4 As String
        Dim xmlhttp As XMLHTTP = New XMLHTTP
        Dim CntI As Integer
        Dim strXML, url, pls As String

        On Error GoTo BAAD1

        ' Handles one reply that ProStoresSendRequest has stored in XMLResponse, according to the
        ' step in WhereWeAt. It parses login results into the session, extracts a product number
        ' and page count from data replies, joins multi-page XML, then checks for status="fail"
        ' and fault text. It returns True on success, and also when more pages are pending.
        pOutReason = ""
        With frmWebDownLoad
            RespStr = pResp
            Select Case RespStr
                Case RespStr
                    ' The step comes from the module field, not from the reply, so
                    ' ProStoresSendRequest must set WhereWeAt before the send.
                    Select Case WhereWeAt
                        Case 0 'Returns List of Categories
                            ' Step 0: the meta reply is parsed into ProStoreGIRespAR. Failure sets
                            ' retB to 2, which ProStoresGet treats like a stop and quits the login
                            ' loop.
                            If Not (DoProStoresLogin(awsChannelAdvisorsStuff.XMLResponse)) Then
                                If PSDebug = True Then
                                End If
                                retB = 2
                                pOutReason = "Login failed " & pOutReason
                                GoTo ReturnPointL
                            End If
                            If MyTesting = True And PSDebug = True Then
                            End If
                        Case 1 'Returns Ticket ID for Login
                            ' Step 1: the ticket reply. Index 0 becomes the ticket and index 1
                            ' becomes the server timestamp, which the step-2 signature reuses.
                            ' When the reply is really the meta reply, the GI array is still
                            ' filled by the type branch in the parser.
                            If DoProStoresParseResponse(awsChannelAdvisorsStuff.XMLResponse, ProStoresTicketTagsAR, ProStoresTicketRespAR, TempStr) = False Then
                                frmWebDownLoad.lblMsg.Text = TempStr
                                retB = 2
                                pOutReason = "Do ProS tores Parse Response failed " & TempStr
                                GoTo ReturnPointL
                            End If
                            ProStoresTicket = ProStoresTicketRespAR(0)
                            ProStoresTimeStamp = ProStoresTicketRespAR(1)
                            If MyTesting = True And PSDebug = True Then
                            End If
                            i3 = i3
                        Case 4 'Returns Token, later the URL for this store
                            ' Step 4 stops the login wait timer, stores the token in the auth code
                            ' box and runs DoAuthCodeValidate on it. It then sets the base URL to
                            ' ProStoreGIRespAR(1), the XmlApi endpoint, which later data requests
                            ' take from that box. The settings must be saved for the next session
                            ' to reuse them.
                            frmWebDownLoad.Timer1.Enabled = False
                            If DoProStoresParseResponse(awsChannelAdvisorsStuff.XMLResponse, ProStoresTokenTagsAR, ProStoresTokenRespAR, TempStr) = False Then
                                frmMain.lblMsg.Text = "Failed " & TempStr
                                pOutReason = frmMain.lblMsg.Text
                                GoTo ReturnPointL
                            End If
                            ProStoresToken = ProStoresTokenRespAR(0)
                            FormStores.txtAuthCode(ThisStoreNdx).Text = ProStoresToken
                            If DoAuthCodeValidate(ThisStoreNdx) = False Then
                                i3 = i3
                            End If
                            FormStores.txtBaseURL(ThisStoreNdx).Text = ProStoreGIRespAR(1)
                            frmMain.lblMsg.Text = "ProStores Token/URL set. Must Save Settings "
                            If MyTesting = True And PSDebug = True Then
                                CommonM.B = False
                                If CommonM.B = True Then
                                End If
                            End If
                        Case Else
                            ' Data replies (step 10) go through the parser with the ticket arrays.
                            ' A query reply refreshes the paging counters there, and a product
                            ' reply only passes the Outcome checks.
                            CommonM.B = DoProStoresParseResponse(awsChannelAdvisorsStuff.XMLResponse, ProStoresTicketTagsAR,
                                                           ProStoresTicketRespAR, TempStr)
                            If MyTesting = True And PSDebug = True Then
                                CommonM.B2 = False
                                If CommonM.B2 = True Then
                                End If
                            End If
                            If CommonM.B = False Then
                                frmWebDownLoad.lblMsg.Text = "Failed " & TempStr
                                pOutReason = frmWebDownLoad.lblMsg.Text
                                GoTo ReturnPointL
                            End If
                            ' The first ProductNumber's text becomes TheDBProductID. The search
                            ' runs on the raw reply, where every tag starts on its own line, so
                            ' the text ends at the next "<". A reply without the tag leaves the
                            ' old value in place.
                            i3 = InStr(awsChannelAdvisorsStuff.XMLResponse, "<ProductNumber>")
                            If i3 > 0 Then
                                i3 = i3 + Len("<ProductNumber>")
                                i2 = InStr(i3, awsChannelAdvisorsStuff.XMLResponse, "<")
                                If i2 > 0 Then
                                    TheDBProductID = Trim(Mid(awsChannelAdvisorsStuff.XMLResponse, i3, i2 - i3))
                                    If TheDBProductID = "" Then
                                        i3 = i3
                                    End If
                                Else
                                    i3 = i3
                                End If
                            End If
                            ' Example: total 120 with page size 50 gives 120 \ 50 + 1 = 3 pages.
                            ' An exact multiple such as 100 with 50 still gives 3, and a page size
                            ' of 0 leaves the count at 0.
                            PSNoOfPages = 0
                            If PSRespMaxOrdersPer > 0 Then
                                PSNoOfPages = (PSRespTotalCnt \ PSRespMaxOrdersPer) + 1
                            End If
                    End Select
            End Select
            ' When the page marker is present, the page numbers are read from the quoted values
            ' after each marker, and the page is joined onto XMLAll. While PageNoLng is below
            ' PagesLng the method returns early at ReturnPoint, skipping the status checks.
            i3 = InStr(RespStr, PageCon)
            If i3 > 0 Then
                If MyTesting = False Then
                    XMLDeb(RespStr, False, "", "", "")
                End If
                i3 = i3 + Len(PageCon)
                i2 = InStr(i3, RespStr, """")
                PageNoLng = Val(Mid(RespStr, i3, i2 - i3))
                i3 = InStr(i3, RespStr, PerPageCon)
                If i3 > 0 Then
                    i3 = i3 + Len(PerPageCon)
                    i2 = InStr(i3, RespStr, """")
                    PerPageLng = Val(Mid(RespStr, i3, i2 - i3))
                End If

                i3 = InStr(i3, RespStr, PagesCon)
                If i3 > 0 Then
                    i3 = i3 + Len(TotalCon)
                    i2 = InStr(i3, RespStr, """")
                    PagesLng = Val(Mid(RespStr, i3, i2 - i3))
                End If
                i3 = InStr(i3, RespStr, TotalCon)
                If i3 > 0 Then
                    i3 = i3 + Len(TotalCon)
                    i2 = InStr(i3, RespStr, """")
                    TotalCntLng = Val(Mid(RespStr, i3, i2 - i3))
                End If
                MyPageCntLng = MyPageCntLng + 1
                If MyPageCntLng > MyPageMaxLng Then
                    i3 = i3
                Else
                    ' The first page is taken whole. Each later page is cut to start at its first
                    ' record tag and appended to XMLAll, kept only up to the position where the
                    ' closing list tag was found. Pages past MyPageMaxLng are not appended.
                    If XMLAll = "" Then
                        XMLAll = Left(XMLAll, EndPagePtrLng) & RespStr
                        If EndPagePtrLng = 0 Then EndPagePtrLng = 1
                        EndPagePtrLng = InStr(EndPagePtrLng, XMLAll, EndPageTag)
                    Else
                        i3 = InStr(RespStr, StartTag)
                        If i3 > 0 Then
                            RespStr = Mid(RespStr, i3)
                        End If
                        XMLAll = Left(XMLAll, EndPagePtrLng) & RespStr
                        If EndPagePtrLng = 0 Then EndPagePtrLng = 1
                        EndPagePtrLng = InStr(EndPagePtrLng, XMLAll, EndPageTag)
                    End If
                    If PageNoLng < PagesLng Then
                        GoTo ReturnPoint
                    End If
                End If  'If MyPageCntLng > MyPageMaxLng Then
            End If  'If i3 > 0 Then 
            ' Replies over 65000 characters are shortened to the first 30000 and the last 1000,
            ' with a separator line, for the checks and the label below. The full reply is still
            ' logged next.
            If Len(RespStr) > 65000 Then
                TempStr2 = Left(RespStr, 30000) & vbCrLf &
                            "============================" & vbCrLf &
                            Right(RespStr, 1000)
                RespStr = TempStr2
            End If
            XMLDeb(awsChannelAdvisorsStuff.XMLResponse, False, pIDOut, "", "")
            i3 = InStr(RespStr, "status=")
            ' A status="fail" attribute anywhere in the reply fails the call. The rest of the
            ' reply after it, flattened to one line, goes into the label and pOutReason.
            If InStr(RespStr, "status=""fail") > 0 Then
                TempStr4 = Replace(Replace(Replace(Mid(RespStr, i3 + Len("status=""fail")), vbCrLf, " "), vbCr, " "), vbLf, " ")
                .lblMsg.Text = "Failed " & ErrorMessage & " fault=" & TempStr4
                System.Windows.Forms.Cursor.Current = Cursors.Default
                pOutReason = .lblMsg.Text
                GoTo ReturnPointL
            End If
            TempStr3 = ""
            If myfault <> "" Then
                TempStr3 = " but err=" & myfault & " " & ErrorMessage
            End If
            .lblMsg.Text = "Success " & TempStr3
            ' A faultstring element is appended to the Success label as an extra note. It does not
            ' change the result.
            i3 = InStr(RespStr, "<faultstring>")
            If i3 > 0 Then
                i2 = InStr(i3, RespStr, "</faultstring>")
                If i2 > 0 Then
                    .lblMsg.Text = .lblMsg.Text & Mid(RespStr, i3, i2 - i3)
                End If
            End If
            If pBuildArray = True Then
            End If
            DoProStoresResponse = True
' Replies that still have pages pending jump here, so they count as success without the status
' checks.
ReturnPoint:
            DoProStoresResponse = True
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End With
ReturnPointL:

        Call fnDebug("Do Pro Stores Response Exit " & DoProStoresResponse & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function
BAAD1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Pro Stores Response Err=" & Ern & " " & Erd
        If MyTesting = True Then
            Debugger.Break()
            Resume
        End If
        ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg,
                "Click YES to continue, NO to terminate",
                MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        pOutReason = Msg
        Resume ReturnPointL
    End Function
    'This function returns GMT Time and date as machine would view it and retuns it as date in MachineTime
    'pOutGMTDateStr is the GMT date & time in String format
    Private Function GetCurrentGMTDateOldNotUsed(Optional ByRef pDT As Date = Nothing, Optional ByRef pOutGMTDateStr As String = "") As Date
        Dim InputDate As Date
        Dim i As Integer
        Dim GMTDate As Date
        Dim GMTStr As String
        Dim OutMCTime As TIME_ZONE_INFORMATION
        On Error GoTo BAAD1

        ' A missing or default date falls back to the current local time.
        If IsMissing(pDT) = True Or pDT = Nothing Then
            InputDate = Now
        Else
            InputDate = pDT
        End If
        ' Windows returns 2 in daylight time. The offset in minutes is the base bias plus the
        ' daylight or standard bias, and adding it to local time gives UTC. Example: bias 300 and
        ' daylight bias -60 turn local 12:00 into 16:00.
        i = GetTimeZoneInformation(OutMCTime)
        Select Case i
            Case 2 'TIME_ZONE_ID_DAYLIGHT
                i = OutMCTime.bias + OutMCTime.DaylightBias
            Case Else   'TIME_ZONE_ID_UNKNOWN, TIME_ZONE_ID_STANDARD
                i = OutMCTime.bias + OutMCTime.StandardBias
        End Select
        GMTDate = DateAdd(DateInterval.Minute, i, InputDate)  ' work straight out from GMT


        GMTStr = VB6.Format(GMTDate, "dddd mmm dd, yyyy hh:mm:ss am/pm")
        If Not IsMissing(pOutGMTDateStr) Then
            pOutGMTDateStr = GMTStr
        End If

        GetCurrentGMTDateOldNotUsed = GMTDate
        Exit Function
BAAD1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Current GMT Date Err=" & Ern & " " & Erd
        If MyTesting = True Then
            Debugger.Break()
            Resume
        End If
        ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg,
                   "Click YES to continue, NO to terminate",
                   MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function

    Private Sub ACLDoc()

    End Sub
    'The request is automatically added to the beginning of the pXML if the pXML arg is not ""
    Private Function ProStoresSendRequest(ByRef pWhereWeAt As Short, ByRef pXML As String, ByRef pResponse As String,
                                       ByRef pSoapAction As String,
                                       Optional ByRef pTransID As String = "",
                                       Optional ByRef pBuildArray As Boolean = True,
                                       Optional ByRef pIDOut As String = "",
                                       Optional ByRef pOutReason As String = "") As Boolean
        ' Call counter for the status label. The D counter numbers the test log files and is
        ' capped at 20, so later requests overwrite the last file.
        Static ThisWasIDNdx As Integer
        Static ThisWasIDNdxD As Integer
        Dim i As Integer
        Dim i2 As Integer
        Dim i3 As Integer
        Dim i4 As Integer
        Dim i5 As Integer
        Dim StaticProStores As Boolean
        Dim MyURL2 As String
        Dim TempStr As String
        Dim ErrorMessage As String
        Dim Topl As Boolean
        Dim AddedStr As String
        Dim AllOK As Boolean
        Dim t As String
        Dim t2 As String
        Dim HoldStr As String
        Dim myfault As String
        Dim bIsSnot As Boolean
        Dim TempStr4 As String
        Dim xmlhttp As XMLHTTP = New XMLHTTP
        Dim CntI As Integer
        Dim strXML, url, pls As String
        Dim GMTDate As Date
        Dim TSStamp As Double
        Dim DateNow As Date
        Dim TSOffset As Double
        Dim ProStoresMakeTSD As Double
        Dim XMLDocD As MSXML2.DOMDocument40
        Dim TempStrD As String
        Dim TokenStrD As String
        Dim MaskedToken As String
        Dim PageText As String
        Static FormWasVisible As Boolean
        Dim AddD As Boolean
        Dim ParinfoARD() As String
        Dim ParCntD As Short
        Dim Va As String
        Dim WasAuth As Boolean

        ' Sends one request to the store and hands the reply to DoProStoresResponse. A non-empty
        ' pXML makes it a signed XML POST to the saved XmlApi URL at step 10. An empty pXML makes
        ' it one login step chosen by pWhereWeAt. pResponse always receives the last stored reply,
        ' including on failure.
        WhereWeAt = pWhereWeAt
        On Error Resume Next
        ThisWasIDNdx = ThisWasIDNdx + 1
        On Error GoTo BAAD1
        WhereWeAt = pWhereWeAt
        pResponse = ""
        XMLDocD = New MSXML2.DOMDocument40
        With frmWebDownLoad
            .lblMsg.Text = "Starting XML SOAP Send " & ThisWasIDNdx
            WhereWeAt = pWhereWeAt
            TempStr4 = ""
            MyURL2 = ProStoresURLAdmin
            t = ProStoresCoURL & "/xte/rest/" & ProStoresShortName & "/meta/" & TempStr4
            TempStr = "<?xml version=""1.0"" encoding=""utf-8""?>" & vbCrLf
            TempStr = TempStr & "<soapenv:Envelope" & vbCrLf &
"xmlns:soapenv = ""http://schemas.xmlsoap.org/soap/envelope/""" & vbCrLf &
"xmlns:web = ""http://api.channeladvisor.com/webservices/""" & vbCrLf &
"xmlns:ord=""http://api.channeladvisor.com/datacontracts/orders"">" & vbCrLf &
"<soapenv:Header> " & vbCrLf &
"<web:APICredentials> " & vbCrLf &
"<web:DeveloperKey>%DevlKeyKW%</web:DeveloperKey> " & vbCrLf &
"<web:Password>%DevlPwdKW%</web:Password> " & vbCrLf &
"</web:APICredentials> " & vbCrLf &
"</soapenv:Header>" & vbCrLf &
"<soapenv:Body>" & vbCrLf &
"<web:GetOrderList>" & vbCrLf &
"<web:accountID>%AccntIdKW%</web:accountID>" & vbCrLf & vbCrLf &
"<ord:DetailLevel>%detailLevel%</ord:DetailLevel>" & vbCrLf & vbCrLf &
"<ord:OrderIDList>" & vbCrLf & "%%</ord:OrderIDList>" & vbCrLf &
"</soapenv:Body>" & vbCrLf &
"</soapenv:Envelope>"
            ' The shared XMLRequest decides GET or POST further down, and it is rebuilt from pXML
            ' before the body is sent.
            awsChannelAdvisorsStuff.XMLRequest = pXML
            If awsChannelAdvisorsStuff.XMLRequest <> "" Then
            End If


            MyURL = pSoapAction 'ProStores
            MyPW = "-x"

            'Authorization Token is good for 12 hours Get new one after 11 hrs
            GMTDateNow = GetCurrentGMTDate(Now)
            DateNow = Now
            TSStamp = DateDiff(DateInterval.Second, DT1970GMT, DateNow)
            t = DT1970GMT
            GMTDate = DT1970GMT
            D2 = DateDiff(DateInterval.Second, GMTDate, DateNow)
            i = DateDiff(DateInterval.Hour, DT1970, DT1970GMT) 'Ts Includes this offset at start - sub from final
            If GMTITmeDif = Nothing Then GMTITmeDif = 5
            ' Timestamp for most steps: seconds from DT1970 to the current UTC clock. Example: a
            ' UTC clock one day past DT1970 gives 86400.
            ProStoresMakeTSD = DateDiff(DateInterval.Second, DT1970, GMTDateNow)

            D3 = D2 - ProStoresMakeTSD
            TSStamp = ProStoresMakeTS()
            TSStamp = ProStoresMakeTS()
            D3 = ProStoresMakeTSD - TSStamp
            If D3 <> 0 Then
                i = i
            End If
            D3 = TSOffset - TSStamp
            If D3 <> 0 Then
                i = i
            End If
            ' Base signature: MD5 of the secret, "&appid=", the app ID, "&ts=" and the timestamp.
            ' The data path and the ticket and token steps each recompute it over their own query
            ' string.
            ProStoresTimeStamp = ProStoresMakeTSD
            t = ProStoresSecret & "&appid=" & ProStoresApplID & "&ts=" & ProStoresTimeStamp
            t2 = ProStoresGetDateFromTS(ProStoresTimeStamp)
            ProStoresSig = DoMD5(t)

            ' Data requests are signed over appid, ts and token. Example: app ID A, timestamp 100
            ' and token K sign the secret followed by "&appid=A&ts=100&token=K", and the URL
            ' becomes the XmlApi URL with that query string plus "&sig=".
            If awsChannelAdvisorsStuff.XMLRequest <> "" Then
                'necessary override of normal max order count for the time being since the reponse currently returns 50 max regardless
                HoldStr = "50"
                sAR = Split(frmWebDownLoad.txtLimitRecords(ThisStoreNdx).Text, ";")
                sarCnt = UBound(sAR)
                If sarCnt >= 0 Then
                    HoldStr = sAR(0)
                End If

                PSRespMaxOrdersPer = Val(HoldStr)
                t = "appid=" & ProStoresApplID & "&ts=" & ProStoresTimeStamp
                t = t & "&token=" & ProStoresToken
                t2 = ProStoresSecret & "&" & t
                ProStoresSig = DoMD5(t2)
                ' With a saved auth code, the saved base URL with any query string removed becomes
                ' ProStoreGIRespAR(1). Step 4 saved the XmlApi address there, so data requests
                ' skip the meta step.
                If FormStores.txtAuthCode(ThisStoreNdx).Text <> "" Then
                    t2 = FormStores.txtBaseURL(ThisStoreNdx).Text
                    i = InStr(t2, "?")
                    If i > 0 Then t2 = Left(t2, i - 1)
                    ProStoreGIRespAR(1) = t2
                Else
                    'Required if no URL is returned or Token expired. Save and return off of page to set up
                End If  'if FormStores.txtAuthCode(ThisStoreNdx).Text <> "" Then
                MyURL = ProStoreGIRespAR(1) & "?" & t & "&sig=" & ProStoresSig

                If MyTesting = True And PSDebug = True Then
                    B = False
                    If B = True Then
                    End If
                    XMLDeb(ProStoresTimeStamp, False, "", "Z:\Temp\PSTS" & ThisWasIDNdxD & ".txt", "")
                End If
                ' Step 10 tells DoProStoresResponse to treat the reply as a data reply.
                WhereWeAt = 10
            Else
                If ProStoresToken <> "" Then
                    i = i
                End If
                Select Case WhereWeAt
                    Case 0
                        ' Step 0 asks for store meta info. WhereWeAt is moved to 1 before the
                        ' send, so the reply is handled under step 1. The type branch in the
                        ' parser still stores the meta values.
                        MyURL = PSRepl(ProStoresURLAdmin) & "?appid=" & ProStoresApplID & "&ts=" & ProStoresTimeStamp & "&sig=" & ProStoresSig

                        WhereWeAt = WhereWeAt + 1
                        i = i
                        B = False
                        If B = True And MyTesting = True And PSDebug = True Then
                        End If
                    Case 1
                        ' Step 1 asks for a ticket, signed with the same appid and ts as the base
                        ' signature.
                        MyURL = PSRepl(ProStoresURLAuthGetTicket) & "?appid=" & ProStoresApplID & "&ts=" & ProStoresTimeStamp & "&sig=" & ProStoresSig
                        B = False
                        If B = True And MyTesting = True And PSDebug = True Then
                        End If
                        i = i

                    Case 2
                        'need to redo sig here 4 that URL
                        t = "appid=" & ProStoresApplID & "&ts=" & ProStoresTicketRespAR(1)
                        ' The login URL is signed over appid, the server timestamp from the ticket
                        ' reply, the permission list and the ticket. These must be in the same
                        ' order in both the signed string and the URL.
                        t = t & "&acl=order.mgr.view%2Ccustomer.mgr.view%2Cproduct.mgr.view%2Cproduct.mgr.update"
                        t = t & "&ticket=" & ProStoresTicketRespAR(0)
                        t2 = ProStoresSecret & "&" & t
                        ProStoresSig = DoMD5(t2)
                        TempStrD = ProStoreGIRespAR(2) & ProStoreGIRespAR(7) & "meta"
                        If Right(TempStrD, 1) = "/" Then TempStrD = Left(TempStrD, Len(TempStrD) - 1)

                        ' ProStoreGIRespAR(0) is the ApiLogon address from the meta reply, so step
                        ' 0 must have run in this session first.
                        MyURL = ProStoreGIRespAR(0) & "?" & t & "&sig=" & ProStoresSig
                        B = False
                        If B = True And MyTesting = True And PSDebug = True Then
                        End If
                        ' The download form is shown if it was hidden, so the user can finish the
                        ' login in its browser. The token step puts the old visibility back.
                        FormWasVisible = .Visible
                        If .Visible = False Then
                            frmWebDownLoad.Visible = True
                        End If
                        frmWebDownLoad.txtURL.Text = MyURL
                        frmWebDownLoad.txtURL.Refresh()
                        frmWebDownLoad.WB.Navigate(New Uri(MyURL))
                        frmWebDownLoad.WB.Visible = True
                        frmWebDownLoad.ssTabWebs.Visible = False
                        ' Waits up to 60 polls of 500 ms, about 30 seconds, for the page to finish
                        ' loading. A page that is still loading after that is read as it stands.
                        For i = 1 To 60
                            If frmWebDownLoad.WB.ReadyState = WebBrowserReadyState.Complete Then Exit For
                            Application.DoEvents()
                            Sleep(500)
                            frmWebDownLoad.lblMsg.Text = "Waiting for Login READY_State 4 now=" & CInt(frmWebDownLoad.WB.ReadyState) & " Count=" & i
                            frmWebDownLoad.Refresh()
                        Next
                        i = i
                        PageText = frmWebDownLoad.WB.Document.DomDocument.Body.innertext
                        WasAuth = True
                        ' Keystrokes go to whichever control has focus: Tab to the second field,
                        ' the decoded stored password, Shift+Tab back, then the cart ID. The page
                        ' layout and focus decide where they land.
                        System.Windows.Forms.SendKeys.SendWait("{TAB}")
                        Sleep(300)
                        t = DecodePSWD(FormStores.txtPW(ThisStoreNdx).Text)
                        System.Windows.Forms.SendKeys.SendWait(t)
                        Sleep(300)
                        System.Windows.Forms.SendKeys.SendWait("+({TAB})")
                        Sleep(100)
                        System.Windows.Forms.SendKeys.SendWait(FormStores.txtCartID(ThisStoreNdx).Text)
                        AddD = False

                        ' The page text is searched for an Outcome element. A Failure outcome adds
                        ' the Error text to the label. This step never sets the result to True,
                        ' and ProStoresGet treats that False as the signal to wait for the user.
                        i = InStr(PageText, "<Outcome>")
                        If i = 0 Then
                            frmWebDownLoad.lblMsg.Text = "No Outcome"
                            pOutReason = frmWebDownLoad.lblMsg.Text
                            Exit Function
                        End If
                        i = i + Len("<Outcome>")
                        i2 = InStr(i, PageText, "</Outcome>")
                        If i2 = 0 Then
                            If MyTesting = True Then Debugger.Break()
                            pOutReason = "i2 = 0 cannot find outcome end "
                            GoTo ReturnPoint
                        End If
                        t = Mid(PageText, i, i2 - i)
                        If t = "Failure" Then
                            frmWebDownLoad.lblMsg.Text = t
                            i = InStr(PageText, "<Error>")
                            If i = 0 Then
                                If MyTesting = True Then Debugger.Break()
                                pOutReason = "Cannot find Error tag "
                                GoTo ReturnPoint
                            End If
                            i = i + Len("<Error>")
                            i2 = InStr(i, PageText, "</Error>")
                            If i2 = 0 Then
                                If MyTesting = True Then Debugger.Break()
                                pOutReason = "Cannot find Eorror End Tag"
                                GoTo ReturnPoint
                            End If
                            t = Mid(PageText, i, i2 - i)
                            frmWebDownLoad.lblMsg.Text = frmWebDownLoad.lblMsg.Text & " " & t
                        Else
                        End If
                        GoTo ReturnPoint

                    Case Else
                        'We have Ticket and need Token
                        frmWebDownLoad.Visible = FormWasVisible
                        ' Token step (3 or 4): the timestamp comes from ProStoresMakeTS, the UTC
                        ' form, and the signed query is appid, ts and ticket. The ticket must come
                        ' from an earlier step-1 reply.
                        ProStoresMakeTSD = DateDiff(DateInterval.Second, DT1970, DateNow)
                        ProStoresMakeTSD = ProStoresMakeTSD + 14400
                        ProStoresTimeStamp = ProStoresMakeTS()
                        i = i
                        Va = "appid=" & ProStoresApplID
                        Va = Va & "&ts=" & ProStoresTimeStamp
                        Va = Va & "&ticket=" & ProStoresTicket
                        t = ProStoresSecret & "&" & Va
                        ProStoresSig = DoMD5(t)
                        ' The signature is computed with two MD5 helpers. When they differ, the
                        ' OSCommon result is used.
                        t2 = OSCommon.getMD5Hash(t)
                        If ProStoresSig <> t2 Then
                            ProStoresSig = t2
                        Else
                            i = i
                        End If
                        MyURL2 = ProStoresURLAuthGetToken
                        ' The script suffix from meta index 7 is appended to the getToken URL, and
                        ' one trailing slash is dropped. An empty suffix leaves the URL as built
                        ' by the housekeeper.
                        TokenStrD = ProStoresURLAuthGetToken & ProStoreGIRespAR(7)
                        If Right(TokenStrD, 1) = "/" Then TokenStrD = Left(TokenStrD, Len(TokenStrD) - 1)
                        MyURL = TokenStrD & "?" & Va & "&sig=" & ProStoresSig
                        ParinfoARD = Split(Va, "&")
                        ParCntD = UBound(ParinfoARD)
                        i = i
                        B = False
                        If B = True And MyTesting = True And PSDebug = True Then
                        End If
                        i = i
                End Select
            End If  'If awsChannelAdvisorsStuff.XMLRequest <> "" Then
            ' Paging state is reset before every send, so a multi-page join in DoProStoresResponse
            ' covers only the pages of this one call.
            XMLAll = ""

            MyPageCntLng = 1
            MyPageMaxLng = 200
            EndPagePtrLng = 1
            If bStop = True Then GoTo UserStop

            ' A blank URL is shown to the user and returns False without sending.
            If MyURL = "" Then
                MsgBox("URL is blank")
                GoTo ReturnPoint
            End If
            ' PSRepl fills %co% and %shortname% and, for non-standard hosts, changes the path.
            MyURL = PSRepl(MyURL)

            ' HTTP credentials go to XMLHTTP.open on every request. The user defaults when blank
            ' and the password is fixed.
            If MyUser = "" Then
                MyUser = "YOUR_PROSTORES_HTTP_USER"
            End If
            ' Test logs hold the URL and only the first four characters of the token.
            If MyTesting = True Then
                XMLDeb(MyURL, False, "", "", "PSUrl" & ThisWasIDNdxD & ".txt")
                MaskedToken = If(Len(ProStoresToken) > 4, Left(ProStoresToken, 4) & "****", "****")
                XMLDeb(MaskedToken, False, "", "", "PSToken" & ThisWasIDNdxD & ".txt")
                If ThisWasIDNdxD < 20 Then ThisWasIDNdxD = ThisWasIDNdxD + 1
            End If
            ' Login steps send GET with an empty body, and data requests send POST with the XML
            ' body.
            If awsChannelAdvisorsStuff.XMLRequest = "" Then
                xmlhttp.open("GET", MyURL, False, MyUser, MyPW)
            Else
                xmlhttp.open("POST", MyURL, False, MyUser, MyPW)
            End If

            xmlhttp.setRequestHeader("Content-Type", "text/xml")
            xmlhttp.setRequestHeader("Connection", "close")
            ' The body is rebuilt from pXML. Then the transaction ID, the page number (always 1
            ' here, since MyPageCntLng was just reset) and the placeholders are filled, line
            ' breaks are stripped, and placeholders are filled again.
            awsChannelAdvisorsStuff.XMLRequest = pXML
            If pTransID <> "" Then
                awsChannelAdvisorsStuff.XMLRequest =
                    Replace(awsChannelAdvisorsStuff.XMLRequest, ProStoresXMLKWTransID, pTransID)
            End If
            AddedStr = Replace(awsChannelAdvisorsStuff.XMLRequest, "%page%", MyPageCntLng)
            If AddedStr <> "" Then
                AddedStr = ProStoresXMLReplace(AddedStr)

                If MyTesting = True And PSDebug = True Then
                End If
            End If
            AddedStr = Trim(Replace(Replace(Replace(AddedStr, vbCrLf, ""), vbCr, ""), vbLf, ""))
            If AddedStr <> "" Then
                AddedStr = ProStoresXMLReplace(AddedStr)
            End If

            If bStop = True Then GoTo UserStop

            If (MyTesting = True) Then
                XMLDeb(AddedStr, False, "", "", "PSReq" & ThisWasIDNdxD - 1 & ".txt")
                XMLDeb(AddedStr, False, "", "", "PSReq" & ThisWasIDNdxD - 1 & ".xml")
            End If
            System.Windows.Forms.Application.DoEvents()
            If bStop = True Then GoTo UserStop

            ' The send is synchronous, because open was called with async False, so responseText
            ' is complete on the next line.
            xmlhttp.send(AddedStr)
            .lblMsg.Text = "Doing Prostores login sequence " & WhereWeAt
            .lblMsg.Refresh()
            awsChannelAdvisorsStuff.XMLResponse = xmlhttp.responseText
            ' A line break is put between every pair of tags. The string searches in
            ' DoProStoresResponse and ProStoresDoUpload1Item depend on tag text ending at the next
            ' "<".
            awsChannelAdvisorsStuff.XMLResponse = Replace(awsChannelAdvisorsStuff.XMLResponse, "><", ">" & vbCrLf & "<")
            ' True only when the reply passes DoProStoresResponse and no stop was requested during
            ' it.
            If DoProStoresResponse(awsChannelAdvisorsStuff.XMLResponse, pIDOut, pBuildArray, pOutReason) = False Then
                pOutReason = "Do Pro Stores Response failed " & pOutReason
                If MyTesting = True Then Debugger.Break()
            Else
                If bStop = True Then GoTo UserStop
                ProStoresSendRequest = True
            End If
        End With
        GoTo ReturnPoint
UserStop:
        bStop = False
        retB = 2
' pResponse receives the stored reply on every exit, so a caller can read a failed reply too.
ReturnPoint:
        pResponse = awsChannelAdvisorsStuff.XMLResponse
        Call fnDebug("Pro Stores Send Request Exit " & ProStoresSendRequest & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function
BAAD1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Pro Stores Send Request Err=" & Ern & " " & Erd
        If MyTesting = True Then
            Debugger.Break()
            Resume
        End If
        ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg,
                 "Click YES to continue, NO to terminate",
                 MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        pOutReason = Msg
        Resume ReturnPoint

    End Function
    ''' <summary>
    ''' Downloads invoices and builds the import file. It loads the token, runs the login steps if
    ''' needed, builds the filter, then queries page by page and writes each reply to a numbered XML
    ''' file. It writes the list of those files and converts them with XMLSoap2tdtSub. When the
    ''' browser login is needed it returns early, and ProStoresTimerPostBack calls it again once the
    ''' user is done.
    ''' </summary>
    Public Function ProStoresGet(Optional ByRef pXML As String = "", Optional ByRef pOutReason As String = "") As Boolean
        Dim ConID As String
        Dim CHeck2 As String
        Dim Req As String
        Dim CurStaffNo As String
        Dim i As Integer
        Dim i2 As Integer
        Dim i3 As Integer
        Dim i4 As Integer
        Dim i5 As Integer
        Dim Done As Boolean
        Dim TheURL As String
        Dim TempStr As String
        Dim WebPathForImg As String
        Dim iotype As String
        Dim TranTypeNo As Short
        Dim sql As String
        Dim PSLoginMessage As String
        Dim IDAr() As String
        Dim NotOpenStr As String
        Dim PSEntryURLCon As String
        Dim PSStartAt As Short 'here in main proc we have to start either at Meta or query in loop
        Dim DatStr As String = ""
        Dim AOK As Boolean
        Dim IgnoreNextOne As Boolean
        Dim PSTrnsDetailRS As ADODB.Recordset
        Dim V6S As String
        Dim sfat As String
        Dim SiteName As String
        Dim HalfDate As Date
        Dim TheBehindURL As String
        Dim PSSQLSelectStoreOrderIDs As String
        Dim PSSQLSubSelectNotInStr As String
        Dim TempStrOrderID As String
        Dim SetDateTo As String
        Dim SetToYrMo As String
        Dim UpdatedBy As String
        Dim TransUpdateDate As String
        Dim FileUpdDate As String
        Dim SalesDetailChar As String
        Dim PSTransRs As ADODB.Recordset
        Dim TestLng As Integer
        Dim ResponseType As String
        Dim FoundDateTransRs As ADODB.Recordset
        Dim SQLCustStr As String
        Dim SQLCustNdxStr As String
        Dim sNotSign As String
        Dim YrMo As String
        Dim TsvAllStrArr(,) As String
        Dim SODQTYCOL As Short
        Dim WebOrdStatStr As String
        Dim WebPayStatStr As String
        Dim PayStr As String
        Dim LogonNoGood As Boolean
        Dim FirstTime As Date
        Dim CurDate As Date
        Dim DiffSec As Double
        Dim MySS As Integer
        Dim partII As String
        Dim sR2 As String
        Dim CmdPathAndName As String
        Dim CurrentOrderUnixTS As Double
        Dim CurrBehndUnixTSD As Double
        Dim hCustStr As String
        Dim RetPointNo As Short 'set up to figure out where we are at the time of bombing 5/24/2017

        Dim ARespResultset As ADODB.Recordset
        Dim aRespFoundNdx As Boolean
        Dim ARespTranRsID As Long

        Dim MyARD() As String
        Dim MyPS() As String
        Dim PSProdRetOrig As String
        Dim MyStr As String
        Dim TmpStr As String
        Dim Z As Short
        Dim WaitC As Short
        Dim s As String
        Dim PSPrevousURLAdmin As String
        Dim t2 As String
        Dim AllIsWell As Boolean
        Dim stuff As String
        Dim bPDebug As Boolean
        Dim TodayDate As Date
        Dim RetOK As Boolean, CntI As Short
        Dim MyWhereSQL As String
        Dim StoreSet As String
        Dim TSStart As Double
        Dim TSWait As Double
        Dim TSDone As Double
        Dim TSWhere As Double
        Dim ReCnt As Integer
        Dim ItemLng As Integer
        Dim Cnt As Long
        Dim ProStoresStaticNoCalls As Boolean

        Dim SaveTheFFN As String
        Dim SaveTherN As String
        Dim DoReLogin As Short
        Dim QtyFFN As Scripting.TextStream

        Dim ProStoresQBOrdIDStr As String
        Dim ProStoresItemLng As Integer
        Dim PSIDStr As String
        Dim SaveStoreQBOrdIDStr As String
        Dim SaveWOIDSQLWhere As String
        Dim TWOrderID As String
        Dim FirstRSList As ADODB.Recordset
        Dim FinalSQLwhere As String
        Dim TransRs As ADODB.Recordset
        Dim BuiltListStr As String
        Dim DoMore As String
        Dim MyRsList As ADODB.Recordset
        Dim TestCnt As Integer
        Dim ResponseColWc As Collection
        Dim SearchStr2Str As String
        Dim tmp2string As String
        Dim PSIDColStr As String
        Dim TranRspRS As ADODB.Recordset
        Dim QBPOSTranNo As Double
        Dim SaveStoreTranID As String
        Dim SaveWCOrderNo As String
        Dim PaymentStatus As String
        Dim OrderStatus As String
        Dim OrderDate As String
        Dim Notes As String
        Dim PSDoQuery As Boolean
        Dim GetPromoCode As String
        Dim j As Integer
        Dim PSProdSKU As String
        Dim PSProdQBID As String
        Dim PSCustNo As String 'New form 11/26/2016
        Dim PSOrderNo As String
        Dim PSOrderID As String
        Dim PSOrderListIdStr As String
        Dim WCOpoenRecSet As ADODB.Recordset
        Dim PSWCDelItemNumberIDStr As String
        Dim laDiff As Double
        Dim sAR3() As String
        Dim s3 As String
        Dim PSMainAPIURL As String
        Dim PSAdminEntryURL As String
        Dim serviceUrl As String
        Dim resp As Object
        Dim respov As Object
        Dim Params(-1) As Object
        Dim MyStrArr() As String
        Dim bput As Boolean
        Dim MyT As String
        Dim mystr2 As String
        Dim TempDateStr As String
        Dim D2 As Date
        Dim MyURL As String
        Dim ClientId As String
        Dim CurrentTran As String
        Dim StartPageNo As Short
        Dim HoldStr As String
        Dim HoldTheFileNamesAARec() As String
        Dim PrimaryMergeFN As String


        On Error GoTo BAAD1
        Call fnDebug("Pro Stores Get Entered ", 5, False, True, True, False, False, 100000, 10000000)

        ' CurrentTran names both the file list and the merge file, so it must match what the
        ' conversion step reads.
        CurrentTran = "LorveTorDownload" & FormStores.cboStoreCurrent.Text & CartProfile
        ClientId = FormStores.txtCartID(ThisStoreNdx).Text 'This is the client ID
        MyURL = FormStores.txtBaseURL(ThisStoreNdx).Text
        StartPageNo = 0
        ' The saved token is loaded first. When it is present, every login step is skipped.
        ProStoresToken = GetAuthCode(FormStores.txtAuthCode(ThisStoreNdx).Text, -2, -4, "")

        ' A blank secret means housekeeping has not run in this session. Housekeeping is run, and
        ' the token is reloaded after it.
        If ProStoresSecret = "" Then
            If ProStoresHouseKeeper(False, pOutReason) = False Then
                pOutReason = "House Keeper Failed " & pOutReason
                GoTo ReturnPoint
            End If

            ProStoresToken = GetAuthCode(FormStores.txtAuthCode(ThisStoreNdx).Text, -2, -4, "")
        Else
            ' Second pass after a browser login: a ticket exists but no token yet, so the loop
            ' starts at step 4 to fetch the token only.
            If ProStoresToken = "" And ProStoresTicket <> "" Then
                StartPageNo = 4
            End If
        End If

        If ProStoresSecret = "" Then
            Msg = "Failed to Initize ProStores, Secret is blank"
            ErrorLogHandling.DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg,
                        "Click YES to continue, NO to terminate",
                        MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            pOutReason = Msg
            GoTo ReturnPoint
        End If

        PSWhereStr = ""

        ' Login steps run in order, 0 meta, 1 ticket, 2 browser login, 3 and 4 token, each through
        ' ProStoresSendRequest with an empty body.
        If ProStoresToken = "" Then
            For CntI = StartPageNo To 4
                awsChannelAdvisorsStuff.XMLRequest = ""
                iotype = ""
                ConID = FormStores.txtCartID(ThisStoreNdx).Text 'Set up in advanced setup for Pro Stores
                HoldStr = ProStoresCoURL
                ' Except on non-standard hosts, ProStoresCoURL is put back after the loop from
                ' HoldStr.
                If ItIsBok = True Then
                Else
                    ProStoresCoURL = Replace(ProStoresEntryURLCon, "%co%", FormStores.txtCartID(ThisStoreNdx).Text)
                End If

                ' Step 2 always returns False. With no token yet, the branch below starts the
                ' one-second timer and returns "Login please", leaving the user to finish the
                ' login in the browser. retB 2 means the user stopped.
                If ProStoresSendRequest(CntI, "", DatStr, Replace(MyURL, "%co%", ConID), "", True, "", pOutReason) = False Then
                    If retB = 2 Then
                        GoTo ReturnPoint
                    End If
                    For i2 = 0 To 100
                        If (ProStoresToken = "") Then
                            Application.DoEvents()
                            frmWebDownLoad.lblMsg.Text = "Login to ProStores please. Enter user/password. Hit Continue then Agree and Continue"
                            frmWebDownLoad.Refresh()
                            frmWebDownLoad.Timer1.Interval = 1000
                            If MyTesting = False Then
                                i = i
                            Else
                                i = i
                            End If
                            'Start the login page and let the user enter pw
                            frmWebDownLoad.Timer1.Enabled = True
                            WebDownTimerQuitDbl = 100
                            pOutReason = "Login please"
                            Exit Function
                        End If  ' If ProStoresToken= "" Then
                    Next    'For i2 = 0 to 100
                Else
                    i = i
                End If
            Next    'For CntI = StartPageNo To 4

            If HoldStr <> "" Then
                ProStoresCoURL = HoldStr
            End If
        End If
        frmWebDownLoad.Timer1.Enabled = False
        ' In auth-only mode the function reports success once login is done, without querying.
        If DoingAuthOnly = True Then
            Done = True
            GoTo ReturnPoint
        End If

        ' The default filter takes every invoice number from 0 up. Each download option below
        ' replaces it, except the last-order-date option, which adds a date condition in front of
        ' it.
        CurStaffNo = "InvoiceNumber"
        NotOpenStr = "<" & CurStaffNo & " operator=""&gt;="">0</" & CurStaffNo & ">"
        i = i

        PSWhereStr = NotOpenStr
        If (frmWebDownLoad.optLastOrder(ThisStoreNdx).Checked = True) Then
            TempStrOrderID = frmWebDownLoad.txtLastOrder(ThisStoreNdx).Text
            PSWhereStr = "<InvoiceNumber operator=""&gt;"">" & System.Security.SecurityElement.Escape(TempStrOrderID) & "</InvoiceNumber>"
        ElseIf frmWebDownLoad.optIDRange(ThisStoreNdx).Checked = True Then
            TempStrOrderID = frmWebDownLoad.txtFromOrderID(ThisStoreNdx).Text
            BuiltListStr = frmWebDownLoad.txtToOrderID(ThisStoreNdx).Text
            PSWhereStr = "<InvoiceNumber operator=""&gt;="">" & System.Security.SecurityElement.Escape(TempStrOrderID) & "</InvoiceNumber>" &
                        "<InvoiceNumber operator=""&lt;="">" & System.Security.SecurityElement.Escape(BuiltListStr) & "</InvoiceNumber>"
        ElseIf frmWebDownLoad.optOrderRange(ThisStoreNdx).Checked = True Then
            TempStrOrderID = frmWebDownLoad.txtFromOrder(ThisStoreNdx).Text
            BuiltListStr = frmWebDownLoad.txtToOrder(ThisStoreNdx).Text
            PSWhereStr = "<InvoiceNumber operator=""&gt;="">" & System.Security.SecurityElement.Escape(TempStrOrderID) & "</InvoiceNumber>" &
                        "<InvoiceNumber operator=""&lt;="">" & System.Security.SecurityElement.Escape(BuiltListStr) & "</InvoiceNumber>"
        ElseIf frmWebDownLoad.optNoParms(ThisStoreNdx).Checked = True Then
            i = i
        ElseIf frmWebDownLoad.optDateRange(ThisStoreNdx).Checked = True Then
            ' Date range: the from date's day part gets T00:00:00 and the to date's day part gets
            ' T23:59:59. Both EnterDate bounds go into the filter, plus invoice number above 0.
            TempDateStr = CommonM.GetDateTimeDBFormat(frmWebDownLoad.dtpFrom(ThisStoreNdx).Value, Nothing, " ")
            i = InStr(TempDateStr, " ")
            If i > 0 Then
                TempDateStr = Trim(Left(TempDateStr, i - 1))
            End If 'If i > 0 Then
            DatStr = TempDateStr & "T00:00:00"
            PSWhereStr = "<EnterDate operator=""&gt;="">" & DatStr & "</EnterDate>"
            TempDateStr = CommonM.GetDateTimeDBFormat(frmWebDownLoad.dtpTo(ThisStoreNdx).Value, Nothing, " ")
            i = InStr(TempDateStr, " ")
            If i > 0 Then
                TempDateStr = Trim(Left(TempDateStr, i - 1))
            End If 'If i > 0 Then
            DatStr = TempDateStr & "T23:59:59"
            PSWhereStr = PSWhereStr & "<EnterDate operator=""&lt;="">" & DatStr & "</EnterDate>"
            PSWhereStr = PSWhereStr & "<InvoiceNumber operator=""&gt;"">0</InvoiceNumber>"
        ElseIf frmWebDownLoad.optLastOrderDate(ThisStoreNdx).Checked = True Then
            ' Last order date: the picked date and time are turned into store time, GMT-aware when
            ' either GMT box is checked. They are rejoined with "T", and the result becomes a
            ' lower bound on EnterDate in front of the default filter.
            TempStrOrderID = frmWebDownLoad.dtpFromLast(ThisStoreNdx).Value & " " & frmWebDownLoad.dtpFromLastTime(ThisStoreNdx).Value
            DT1 = CDate(TempStrOrderID)

            B = frmWebDownLoad.chkLastDateIsGMT(ThisStoreNdx).CheckState = CheckState.Checked Or
                                        frmStoresAdvanced.chkStoreTimeIsGMT(ThisStoreNdx).CheckState = CheckState.Checked
            TempDateStr = VB6.Format(GetStoreTime(DT1, B), "yyyy-MM-dd HH:mm:ss")
            ConID = ""
            i = InStr(TempDateStr, " ")
            If i > 0 Then
                ConID = Trim(Mid(TempDateStr, i + 1))
                TempDateStr = Trim(Left(TempDateStr, i - 1))
            End If
            D2 = CDate(TempDateStr)
            HalfDate = CDate(ConID)
            TempDateStr = CommonM.GetDateTimeDBFormat(D2, HalfDate, "T")
            ConID = CStr(HalfDate)
            DatStr = TempDateStr
            PSWhereStr = "<EnterDate operator=""&gt;="">" & DatStr & "</EnterDate>" & PSWhereStr
            i = i
        End If
        ' Earlier page files are deleted. Errors are ignored because Kill raises when no file
        ' matches.
        On Error Resume Next
        Kill(OSCommon.ProdPath & "LorveTorDownloadProStores*.xml")
        On Error GoTo BAAD1
        ' Any start value above 0 works here: the first reply sets the real page count through
        ' DoProStoresResponse.
        PSNoOfPages = 9999 'This may be an ineffective thing with ProSTores, but it has to have some value > 0
        PSRespStartRec = 1
        If PSNoOfPages < 1 Then
            pOutReason = "No of pages(2) < 1 "
            GoTo ReturnPoint
        End If

        TheFN = CurrentTran & "FileNames.dat"
        CommonM.TheFFN = CommonM.Pth & CommonM.TheFN
        L = FreeFile()
        SaveTherN = CommonM.TheFFN
        ReDim HoldTheFileNamesAARec(20)

        awsChannelAdvisorsStuff.XMLRequest = pXML
        'First call for token to send back list of categories
        MyStr = pXML

        frmWebDownLoad.Timer1.Enabled = False

        ' The invoice query is the built-in PSTransCon unless GetCmdName names a TransQuery
        ' command file. That file's content is used with line breaks and tabs removed.
        If MyStr = "" Then
            MyStr = PSTransCon
            If MyTesting = True Then
                i = i
            End If
            sql = GetCmdName("TransQuery", "XML", SalesDetailChar)
            If sql <> "" Then
                GenTextStr = SysFileObj.GetFile(sql).OpenAsTextStream(IOMode.ForReading)
                DatStr = Replace(Replace(Replace(Replace(GenTextStr.ReadAll, vbCrLf, ""), vbCr, ""), vbLf, ""), vbTab, "")
                GenTextStr.Close()
                GenTextStr = Nothing
                MyStr = DatStr
                Call fnDebug("Pro Stores Get - using file XTE " & DatStr & vbCrLf & DatStr, 5, False, True, True, False, False, 100000, 10000000)
            End If 'If sql <> "" Then
        End If

        ' One request per page. The filter, start and count are filled at send time from
        ' PSWhereStr, PSRespStartRec and PSRespMaxOrdersPer.
        For CntI = 1 To PSNoOfPages
            awsChannelAdvisorsStuff.XMLRequest = MyStr
            If PSWhereStr <> "" Then
            End If
            ConID = FormStores.txtCartID(ThisStoreNdx).Text
            sfat = awsChannelAdvisorsStuff.XMLRequest

            frmWebDownLoad.lblMsg.Text = "Sending XML/XTE " & CntI & " to " & CartProfile
            frmWebDownLoad.lblMsg.Refresh()
            System.Windows.Forms.Application.DoEvents()
            If bStop = True Then
                bStop = False
                retB = 2
                frmMain.lblMsg.Text = "User Canceled (PSG001684)"
                pOutReason = frmMain.lblMsg.Text
                GoTo ReturnPoint
            End If

            If ProStoresSendRequest(10, awsChannelAdvisorsStuff.XMLRequest, DatStr, Replace(sql, "%co%", ConID), "", True, "", pOutReason) = False Then
                pOutReason = "Send Request Failed " & pOutReason
                GoTo ReturnPoint
            End If

            If PSNoOfPages < 1 Then
                pOutReason = "Pages < 1"
                GoTo ReturnPoint
            End If

            ' Example: total 120, page size 50. Page 1 starts at 1, page 2 at 51 and page 3 at
            ' 101. The start then moves to 151, which is past 120, and the page count of 3 is
            ' reached too.
            PSRespStartRec = PSRespStartRec + PSRespMaxOrdersPer
            ' The file name array is resized once, after the first reply has set the real page
            ' count.
            If CntI = 1 Then ReDim Preserve HoldTheFileNamesAARec(PSNoOfPages)
            TempStr = ""
            ' Each page goes to ProdPath as LorveTorDownloadProStores001.XML, 002 and so on, with
            ' null characters removed.
            CommonM.TheFN = "LorveTorDownloadProStores" & VB6.Format(CntI, "000") & TempStr & ".XML"
            CommonM.TheFFN = OSCommon.ProdPath & CommonM.TheFN
            HoldTheFileNamesAARec(CntI) = CommonM.TheFFN
            FileOpen(77, CommonM.TheFFN, OpenMode.Output)
            PrintLine(77, Replace(awsChannelAdvisorsStuff.XMLResponse, vbNullChar, ""))
            FileClose(77)
            frmWebDownLoad.lblMsg.Text = "Writing file " & CommonM.TheFN
            If CntI >= PSNoOfPages Then Exit For
            i = i

            If PSRespStartRec > PSRespTotalCnt Then Exit For

        Next
        frmWebDownLoad.Timer1.Enabled = False

        ' FileToImport is the .tdt file that the conversion is expected to produce. It is cleared
        ' again when the conversion fails.
        CmdPathAndName = OSCommon.ProdPath & "LorveTorDownload" & frmMain.cboStoreCurrent.Text & ".tdt"
        DatStr = OSCommon.ProdPath & "LorveTorDownload" & frmMain.cboStoreCurrent.Text

        FileToImport = DatStr & ".tdt"
        frmWebDownLoad.lblMsg.Text = "Convert XTE format to tdt for File To Import=" & FileToImport
        frmWebDownLoad.WB.Visible = False
        frmWebDownLoad.ssTabWebs.Visible = True

        TheFN = SaveTherN
        CommonM.TheFFN = SaveTherN
        FileNamesFFn = CommonM.TheFFN

        L = FreeFile()
        SaveTherN = CommonM.TheFFN

        ' The list file gets every non-blank page file name, one per line.
        FileOpen(L, SaveTherN, OpenMode.Output)
        For i = 0 To UBound(HoldTheFileNamesAARec)
            If HoldTheFileNamesAARec(i) <> "" Then
                PrintLine(L, HoldTheFileNamesAARec(i))
            End If
        Next
        FileClose(L)

        frmWebDownLoad.Timer1.Enabled = False
        Application.DoEvents()
        If bStop = True Then
            bStop = False
            retB = 2
            GoTo ReturnPoint
        End If

        TempStr = ",InvoiceDetail,,T,,,,,,ProStoresTemplate.xml,,T,Invoice"


        RetOK = True
        PrimaryMergeFN = CommonM.Pth & CurrentTran & ".XML"

        ' Conversion failure leaves FileToImport blank and Done False. Success reports the total
        ' record count from the last reply.
        If XMLSoapM.XMLSoap2tdtSub(PrimaryMergeFN, -33, TempStr, "XMLSoap2TdtNP", "", False, "", "") = False Then
            FileToImport = ""
            Call frmWebDownLoad.SetCtls(True)
            If retB = 2 Then
                GoTo ReturnPoint
            End If
        Else
            Call frmWebDownLoad.SetCtls(True)
            Call fnDebug("Web Download XML pages complete File To Import=" & FileToImport, 5, False, True, True, False, False, 100000, 10000000)
            Call frmWebDownLoad.SetCtls(True)
            OutWebCntLng = PSRespTotalCnt
            WebHaveSome = True
            Done = True
        End If

' The browser is hidden on every exit so the tabbed view shows again.
ReturnPoint:
        frmWebDownLoad.WB.Visible = False
        frmWebDownLoad.ssTabWebs.Visible = True
ReturnPointL:
        Call fnDebug("Pro Stores Get Exit " & Done & " " & pOutReason & " file to import=" & FileToImport, 5, False, True, True, False, False, 100000, 10000000)
        ProStoresGet = Done
        Exit Function
BAAD1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Pro Stores Get Err=" & Ern & " " & Erd
        If MyTesting = True Then
            Debugger.Break()
            Resume ReturnPoint
            Resume
        End If
        pOutReason = Msg
        ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg,
                        "Click YES to continue, NO to terminate",
                        MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume ReturnPoint

    End Function
    ''' <summary>
    ''' Called once the login wait ends. A found login disables the timer and reruns ProStoresGet,
    ''' which resumes at the token step when a ticket exists. Otherwise it reports a login time-out.
    ''' </summary>
    Public Function ProStoresTimerPostBack(ByRef pS As String, ByRef pFound As Boolean, ByRef pStopped As Boolean,
                                        Optional ByRef pOutReason As String = "") As Boolean
        Dim MyStr As String
        Dim i As Integer
        MyStr = pS
        pOutReason = ""
        If pFound = True Then
            frmWebDownLoad.Timer1.Enabled = False
            ProStoresTimerPostBack = ProStoresGet("", pOutReason)
            i = i
        Else
            frmWebDownLoad.lblMsg.Text = "Time Out waiting for user Login "
            pOutReason = frmWebDownLoad.lblMsg.Text
            ErrorLogHandling.DoErrorsNoReturn(frmWebDownLoad.lblMsg.Text, "ERROR" & vbTab & frmWebDownLoad.lblMsg.Text,
                   "Click YES to continue, NO to terminate",
                   MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, False, Nothing)


        End If
        Call fnDebug("Pro Stores Timer Post Back Exit " & ProStoresTimerPostBack & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)

    End Function

    ''' <summary>
    ''' Fills %co% with the cart ID and %shortname% with the short name. For non-standard hosts it
    ''' also appends ".bok" to the end of the whole string when absent and drops every "servlet/".
    ''' Example: a path ending servlet/xte/rest/shop/meta/getInfo becomes
    ''' xte/rest/shop/meta/getInfo.bok.
    ''' </summary>
    Private Function PSRepl(ByRef pS As String) As String 'webpath pruposes only 9/14/2017
        Dim i As Short
        Dim IsBok As Boolean = ItIsBok

        PSRepl = Replace(Replace(pS, "%co%", FormStores.txtCartID(ThisStoreNdx).Text), PSShortNameKW, ProStoresShortName)
        If IsBok = True Then
            If InStr(LCase(PSRepl), ".bok") = 0 Then
                i = i
                PSRepl = PSRepl & ".bok"
            End If
            PSRepl = Replace(PSRepl, "servlet/", "")
        End If

    End Function
    ' return a date time in the GMT time zone, in the proper DateTimeKind
    Public Function GetCurrentGMTDate(Optional ByRef pDT As Date = Nothing, Optional ByRef pOutGMTDateStr As String = "",
                                    Optional ByRef pOutHrDif As Long = 0) As Date
        Dim InputDate As Date
        Dim GMTDate As Date
        On Error GoTo BAAD1

        ' pDT only feeds the hour difference. The returned date is always the current UTC clock,
        ' whatever date is passed.
        If pDT = Nothing Then
            InputDate = Now
        Else
            InputDate = pDT
        End If
        GMTDate = DateTime.UtcNow
        ' Hour gap between the input time and the UTC clock, returned through pOutHrDif. Example:
        ' local 08:00 with UTC 13:00 gives 5.
        pOutHrDif = DateDiff(DateInterval.Hour, InputDate, GMTDate)
        pOutGMTDateStr = Format(DateTime.UtcNow, "dddd mmm dd, yyyy hh:mm:ss am/pm")

ReturnPoint:
        Return GMTDate
BAAD1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Current GMT Date Err=" & Ern & " " & Erd
        If MyTesting = True Then
            Debugger.Break()
            Resume
        End If
        ErrorLogHandling.DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg,
                   "Click YES to continue, NO to terminate",
                   MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume ReturnPoint
    End Function
End Module
