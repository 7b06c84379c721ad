Option Explicit On

Imports Newtonsoft.Json
Imports System.Security.Cryptography
Imports System.Text
Imports System.Math
Imports QBPOSXMLRPLib                                                                       'for QBPOS API

Partial Module awsChannelAdvisorsStuff

    Dim XMLTestingSwtCnt3 As Integer
    Dim CATestingDoneCnt2 As Integer
    Dim TestingDoneCnt2 As Integer
    Dim TestingSwtCnt12 As Integer
    Const chkUseFile As Short = 0
    Dim txtResponseHeaders As String
    Dim txtSent As String
    Dim txtResponse As String
    Public XMLRequest As String
    Public XMLResponse As String
    Dim SoapActionWord As String
    ''' <summary>
    ''' Ends in a slash, so an action name can be appended directly without adding a separator.
    ''' </summary>
    Const SoapActionBegin = "http://tempuri.org/CCWebServices/Order/"
    ''' <summary>
    ''' Creation and status-update dates and times are kept as separate strings, while each filter
    ''' marker below takes one combined value, so a date and its time must be joined before
    ''' substitution.
    ''' </summary>
    Public CACreateDateStart As String
    Public CACreateDateEnd As String
    Public CACreateTimeStart As String
    Public CACreateTimeEnd As String
    Public CAStatusUpdateDateStart As String
    Public CAStatusUpdateDateEnd As String
    Public CAStatusUpdateTimeStart As String
    Public CAStatusUpdateTimeEnd As String
    Public Const CAKeyWELVANIX = "YOUR_CA_DEVELOPER_KEY_1"
    ''' <summary>
    ''' XMLSoapHouseKeeper copies this key into CAMyAccnt.
    ''' </summary>
    Public Const CAKeyPOS = "YOUR_CA_DEVELOPER_KEY_2"
    Public CAMyAccnt As String
    Public CApswd As String
    Public CAAccnt As String
    Public Const SoapGetOrderBegin = ""
    Public Const GetOrderListTag = "web:GetOrderList"
    Public Const GetOrderListStartTag = "<web:GetOrderList>"
    ''' <summary>
    ''' Opens the envelope, writes the credential header and opens the body and GetOrderList with
    ''' the account ID. It stops there, so every request built from it needs the rest appended. The
    ''' %DevlKeyKW%, %DevlPwdKW% and %AccntIdKW% markers are literal text and must be replaced
    ''' before sending.
    ''' </summary>
    Public Const SoapChannelAdvisorGetOrderList1 = "<soapenv:Envelope" + vbCrLf +
                                                   "xmlns:soapenv = ""http://schemas.xmlsoap.org/soap/envelope/""" + vbCrLf +
                                                   "xmlns:web = ""http://api.channeladvisor.com/webservices/""" + vbCrLf +
                                                   "xmlns:ord=""http://api.channeladvisor.com/datacontracts/orders"">" + vbCrLf +
                                                   "<soapenv:Header> " + vbCrLf +
                                                   "<web:APICredentials> " + vbCrLf +
                                                   "<web:DeveloperKey>%DevlKeyKW%</web:DeveloperKey> " + vbCrLf +
                                                   "<web:Password>%DevlPwdKW%</web:Password> " + vbCrLf +
                                                   "</web:APICredentials> " + vbCrLf +
                                                   "</soapenv:Header>" + vbCrLf +
                                                   "<soapenv:Body>" + vbCrLf +
                                                   "<web:GetOrderList>" + vbCrLf +
                                                   "<web:accountID>%AccntIdKW%</web:accountID>" + vbCrLf
    ''' <summary>
    ''' %detailLevel% is the slot for a detail level such as the CADetailLevel default "Complete".
    ''' </summary>
    Public Const SoapGetOrderDetailLevel = "<ord:DetailLevel>%detailLevel%</ord:DetailLevel>" + vbCrLf
    ''' <summary>
    ''' The vbCrLf added between the pieces only inserts blank lines, which XML treats as whitespace
    ''' between elements.
    ''' </summary>
    Public Const SoapGetOrderListBeg = SoapChannelAdvisorGetOrderList1 + vbCrLf + SoapGetOrderDetailLevel + vbCrLf
    ''' <summary>
    ''' These single open and close tags let a filter element be built piece by piece when the
    ''' combined templates below do not fit.
    ''' </summary>
    Public Const SoapGetOrderFilterCreateTimeBeginStartTag = "<ord:OrderCreationFilterBeginTimeGMT>"
    Public Const SoapGetOrderFilterCreateTimeBeginEndTag = "</ord:OrderCreationFilterBeginTimeGMT>"
    Public Const SoapGetOrderFilterCreateTimeEndStartTag = "<ord:OrderCreationFilterEndTimeGMT>"
    Public Const SoapGetOrderFilterCreateTimeEndEndTag = "</ord:OrderCreationFilterEndTimeGMT>"
    Public Const SoapGetOrderFilterStatusUpdateTimeBeingStartTag = "<ord:StatusUpdateFilterBeginTimeGMT>"
    Public Const SoapGetOrderFilterStatusUpdateTimeBeginEndTag = "</ord:StatusUpdateFilterBeginTimeGMT>"
    Public Const SoapGetOrderFilterStatusUpdateTimeEndStartTag = "<ord:StatusUpdateFilterEndTimeGMT>"
    Public Const SoapGetOrderFilterStatusUpdateTimeEndEndTag = "</ord:StatusUpdateFilterEndTimeGMT>"
    ''' <summary>
    ''' Carries both creation bounds together, so substituting only one leaves the other marker as
    ''' literal text inside the request.
    ''' </summary>
    Public Const SoapGetOrderDateFilters = "<ord:OrderCreationFilterBeginTimeGMT>%createDateTimeBegin%</ord:OrderCreationFilterBeginTimeGMT>" + vbCrLf +
                                           "<ord:OrderCreationFilterEndTimeGMT>%createDateTimeEnd%</ord:OrderCreationFilterEndTimeGMT>" + vbCrLf
    ''' <summary>
    ''' Status-update window, filled from elements 0 and 1 of the caller's pStatusUpdateDatesAR.
    ''' </summary>
    Public Const SoapGetStatusUpdateFilters = "<ord:StatusUpdateFilterBeginTimeGMT>%statusUpdateTimeBegin%</ord:StatusUpdateFilterBeginTimeGMT>" + vbCrLf +
                                              "<ord:StatusUpdateFilterEndTimeGMT>%statusUpdateTimeEnd%</ord:StatusUpdateFilterEndTimeGMT>" + vbCrLf
    ''' <summary>
    ''' Order numbers go inside this list, each wrapped as an ord:int element, so two orders give
    ''' two ord:int elements between these tags.
    ''' </summary>
    Public Const SoapGetOrderStartTag = "<ord:OrderIDList>"
    Public Const SoapGetOrderEndTag = "</ord:OrderIDList>"
    Public Const SoapGetOrderNoEndTag = "</ord:int>"
    Public Const SoapGetOrderNoTag = "ord:int"
    ''' <summary>
    ''' The "%%" marker sits right after the opening list tag, so whatever replaces it lands inside
    ''' the list, ahead of the closing tag added by SoapGetOrderListEnd.
    ''' </summary>
    Public Const SoapGetOrderListOrders = SoapGetOrderStartTag + vbCrLf + "%%"
    ''' <summary>
    ''' Page number and page size markers for paging through a long result one request at a time.
    ''' </summary>
    Public Const SoapGetOrderPages = "<ord:PageNumberFilter>%pageNo%</ord:PageNumberFilter>" + vbCrLf +
                                     "<ord:PageSize>%pageSize%</ord:PageSize>" + vbCrLf
    ''' <summary>
    ''' The order state is fixed to Active here. Only the payment, checkout and shipping statuses
    ''' are substituted, using the CAPaymentStatusKW, CACheckoutStatusKW and CAShippingStatusKW
    ''' markers.
    ''' </summary>
    Public Const SoapGetOrderStatusFilters = "<ord:OrderStateFilter>Active</ord:OrderStateFilter>" + vbCrLf +
                                             "<ord:PaymentStatusFilter>%PaymentStatus%</ord:PaymentStatusFilter>" + vbCrLf +
                                             "<ord:CheckoutStatusFilter>%CheckoutStatus%</ord:CheckoutStatusFilter>" + vbCrLf +
                                             "<ord:ShippingStatusFilter>%CAShippingStatus%</ord:ShippingStatusFilter>" + vbCrLf
    Public Const XMLSoapGetOrderCriteriaTag = "web:orderCriteria"
    Public Const SoapGetOrderListEnd = SoapGetOrderEndTag + vbCrLf + GetOrderListEndTag + vbCrLf + "</soapenv:Body>" + vbCrLf + "</soapenv:Envelope>"
    ''' <summary>
    ''' The assembled order-list request, in this order: envelope, header, accountID, DetailLevel,
    ''' the open OrderIDList with its "%%" slot, then the closing list, GetOrderList, body and
    ''' envelope tags.
    ''' </summary>
    Public Const SoapGetOrderList = SoapGetOrderListBeg + SoapGetOrderListOrders + SoapGetOrderListEnd
    ''' <summary>
    ''' Three arrays used in parallel: the tag name, its value and whether it is required, all at
    ''' the same index. The Short constants that follow name those indices.
    ''' </summary>
    Public XMLSoapTagsValsAR() As String
    Public XMLSoapTagsReqBolAR() As Boolean
    Public XMLSoapTagsAR() As String
    ''' <summary>
    ''' The indices do not run one after another, so slots between named constants have no constant
    ''' of their own and stay at their default.
    ''' </summary>
    Public Const XMLSoapTagDevKeyEn As Short = 0
    Public Const XMLSoapTagPswdEn As Short = 1
    Public Const XMLSoapTagAccntEn As Short = 2
    Public Const XMLSoapTagDetailLevEn As Short = 10
    Public Const XMLSoapTagCreateDateStartEn As Short = 11
    Public Const XMLSoapTagCreateDateEndEn As Short = 12
    Public Const XMLSoapTagStatusUpdateEn As Short = 13
    Public Const XMLSoapTagOrderIdEn As Short = 15
    Public Const XMLSoapTagOrderStatusFilterEn As Short = 20
    Public Const XMLSoapTagPaymentStatusFilterEn As Short = 21
    Public Const XMLSoapTagCheckoutStatusFilterEn As Short = 22
    Public Const XMLSoapTagShippingStatusFilterEn As Short = 23
    Public Const XMLSoapTagPageNumberFilterEn As Short = 25
    Public Const XMLSoapTagPageSizeEn As Short = 26
    Public Const XMLSoapTagStatusUpdateStartEn As Short = 27
    Public Const XMLSoapTagStatusUpdateEndEn As Short = 28
    Public Const XMLStatusUpdateTimeStartEn As Short = 29
    Public Const XMLStatusUpdateTimeEndEn As Short = 30
    ''' <summary>
    ''' The highest named index, equal to XMLStatusUpdateTimeEndEn, so arrays sized with it hold
    ''' elements 0 to 30. A new index above 30 needs this raised as well.
    ''' </summary>
    Public Const XMLSoapMaxEn As Short = 30
    ''' <summary>
    ''' Opens an envelope under the soap: prefix. It must be closed with SoapEnd, not SoapEnvEnd,
    ''' because the closing tags have to carry the same prefix.
    ''' </summary>
    Public Const SoapBegin = "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body>"
    ''' <summary>
    ''' Fragments for building tags from names. For example, "&lt;" + "web:GetOrderList" + "&gt;"
    ''' gives the same text as GetOrderListStartTag, and "&lt;" + name + "/&gt;" gives an empty
    ''' element.
    ''' </summary>
    Public Const XMLSoapStartTag = "<"
    Public Const XMLSoapEndTag = ">"
    Public Const XMLSoapNilTag = "/>"
    Public Const XMLSOAPCADevKeyTagVal = "web:DeveloperKey"
    Public Const XMLSOAPCAPswdTagVal = "web:Password"
    Public Const XMLSOAPCAAccntTagVal = "web:accountID"
    Public Const SoapEnd = "</soap:Body></soap:Envelope>"
    ''' <summary>
    ''' Closes a soapenv: envelope, matching CAEndBodyEndCon and CAEndXML character for character.
    ''' </summary>
    Public Const SoapEnvEnd = "</soapenv:Body></soapenv:Envelope>"
    ''' <summary>
    ''' The customer request is built as SoapCustomerBegin, then SoapCustomerArrayBegin, then
    ''' SoapCustomerArrayEnd. %PaymentMethod% is the only marker; the other elements hold their own
    ''' names as literal content.
    ''' </summary>
    Public Const SoapCustomerBegin = "<CustomerManager xmlns=""http://tempuri.org/CCWebServices/Customer"">"
    ''' <summary>
    ''' The stock request runs Begin, one ProductStock entry per item, ArrayEnd and then End. The
    ''' entry template holds the literal words string and int as content rather than % markers.
    ''' </summary>
    Public Const SoapProductStockBegin = "<ProductStockLevel xmlns=""http://tempuri.org/CCWebServices/CCProduct""><StockArray>"
    Public Const SoapProductStockEnd = "</ProductStockLevel>"

#Region "ChannelAdvisorsAPI"

    'ChannelAdvisor constants

    'ChannelAdvisor variables
    Dim SKUsProductDataAR(,) As String
    Dim SKUsAttributeDataAR(,) As String
    Dim SKUsAttributeNdxAR() As Integer
    Dim SKUsAllAR(,) As String
    Dim SKUsAllNdxAR() As Integer
    Dim SKUsAll4StoreAR() As String

    Dim CAAttrsAR() As String

    Public Const QBInd = "{QBPOS}"
    ''' <summary>
    ''' CAReplaceKWs consults a store's order-flag-ignore checkbox only when ThisStoreNdx is below
    ''' this index.
    ''' </summary>
    Public Const QBIndStoreNdx As Integer = 20

    'ChannelAdvisor functions for SOAP API
    Const xx = ""

    Public Const ChannelAdvXMLModule = "XMLSoap2tdt.exe"
    Public Const ChannelAdvTemplate = "ChannelAdvisorsTemplate.xml"
    Public Const ChannelAdvTemplateMinDateStr = "2011-01-21"
    Public Const ChannelAdvTemplateMinVer = "0.0.0.6"
    ''' <summary>
    ''' Two codes for a filter decision: 0 accepts and 1 rejects.
    ''' </summary>
    Public Const CAFilterAcceptEn As Short = 0
    Public Const CAFilterRejectEn As Short = 1
    ''' <summary>
    ''' Differs from the default of CAExportState, which is "false" like CAExportFlagOffCon, so
    ''' these are separate value sets for the %exportstate% slot.
    ''' </summary>
    Public Const CAExportStateNotExported = "NotExported"

    ''' <summary>
    ''' Read once, when the module's fields are first initialised, so later changes to that form
    ''' control are not seen here. The form must already exist at that point. CInt rounds a
    ''' fractional control value to the nearest integer.
    ''' </summary>
    Dim DoSkuExistMax As Integer = CInt(aaaBase.FormCartDefaults.nupCADOItemsExist.Value)
    Dim XMLTestingDoneSwt3 As Boolean = False
    Dim XMLDebCnt3 As Long = 0
    Dim CATestingDoneSwt2 As Boolean = False
    Dim TestingDoneSwt2 As Boolean = False
    Dim TestingDoneSwt12 As Boolean = False
    Dim StoreName As String = ""
    ''' <summary>
    ''' A single request object created with the module and shared by every call that uses this
    ''' field, so calls through it cannot overlap.
    ''' </summary>
    Dim XMLHTTPobj As MSXML2.XMLHTTP = New MSXML2.XMLHTTP
    Public CADetailLevel As String = "Complete"
    ''' <summary>
    ''' Holds the same text as CAKeyPOS, but as a variable it can be reassigned, for example to
    ''' CAKeyWELVANIX.
    ''' </summary>
    Public CAKey As String = "YOUR_CA_DEVELOPER_KEY_2"
    Public ChannelAdvVersion As String = "v3"

    Public ChennelAvdVersionNo As Integer = 6
    ''' <summary>
    ''' Each pair is a counter and a text buffer at module level. Their values persist between calls
    ''' until code resets them to zero and empty.
    ''' </summary>
    Dim XMLItemsForItemQtyUpdateNdx As Integer = 0, XMLItemsForItemQtyUpdate As String = ""

    Dim XMLSyncUpdateNdx As Integer = 0, XMLSyncUpdate As String = ""
    Dim DoingFileIDs As Boolean = False

    ''' <summary>
    ''' Fills the %profileid% marker in the access-request and authorisation-list templates.
    ''' </summary>
    Dim ProfileID As String = ""
    Public CAExportState As String = "false"

    ''' <summary>
    ''' Declared with Dim, not Const, so it can be reassigned. Code that needs the %sku% and
    ''' %AccntIdKW% markers again must replace them in a copy, not store the result back here.
    ''' </summary>
    Dim CAItemAddXML As String = "<web:SynchInventoryItem> <web:accountID>%AccntIdKW%</web:accountID><web:item><web:Sku>%sku%</web:Sku></web:item></web:SynchInventoryItem>"

    Dim CASKULists As String = ""

    Public Const CAExportFlagOnCon = "true"
    Public Const CAExportFlagOffCon = "false"
    Public Const CAExportStateUnknownCon = "Unknown"

    'ChannelAdvisor V-6 API (SOAP)

    'ChannelAdvisor soap actions constants
    Const CAPingAction = "http://api.channeladvisor.com/webservices/Ping"

    'ChannelAdvisor soap constants
    ''' <summary>
    ''' SOAP envelope opening and credentials header only, with no Body and no closing tag. It must
    ''' be followed by CAGetAuthList, which closes the envelope. The credential placeholders are
    ''' filled later by CAReplaceKWs.
    ''' </summary>
    Public Const CAHeaderCon = "<soapenv:Envelope xmlns:soapenv = ""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:web = ""http://api.channeladvisor.com/webservices/""> <soapenv:Header>  " + vbCrLf +
                                "<web:APICredentials>  " + vbCrLf +
                                "<web:DeveloperKey>%DevlKeyKW%</web:DeveloperKey>  <web:Password>%DevlPwdKW%</web:Password>  </web:APICredentials>  " + vbCrLf +
                                "</soapenv:Header>" + vbCrLf

    ''' <summary>
    ''' One order ID per string element, the same text as CAOrderKWCon. Several orders need one copy
    ''' per ID.
    ''' </summary>
    Const CAResetCon = "<web:string>%OrderID%</web:string>"

    ''' <summary>
    ''' Invoice numbers kept with a separate count, so the count and not the array bounds marks how
    ''' many entries are filled.
    ''' </summary>
    Public CAInvoiceNoAR() As String
    Public CAInvoiceNoCnt As Long
    'for create & status update times
    Public CADoingStatus As Boolean
    Public CADoingStatuesUpdateDate As Boolean
    Public CAPaymentStatus As String
    Public CAShippingStatus As String
    Public CACheckOutStatus As String
    Public CADatesAR() As String
    'for V6 reset
    Const CAOrderKWCon = "<web:string>%OrderID%</web:string>"
    'V7 Constants
    Public Const CASoapHeaderCon = "<?xml version=""1.0"" encoding=""utf-8""?><soapenv:Envelope xmlns:soapenv = ""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:web = ""http://api.channeladvisor.com/webservices/""> <soapenv:Header>" + vbCrLf +
                              "<web:APICredentials>  " + vbCrLf +
                              "<web:DeveloperKey>%DevlKeyKW%</web:DeveloperKey>  <web:Password>%DevlPwdKW%</web:Password>  </web:APICredentials>  " + vbCrLf +
                              "</soapenv:Header>" + vbCrLf
    'V7 Oders Shipped
    Const CAV7TOKOrderIDXMLCon = "<web:int>%OrderID%</web:int>" + vbCrLf
    ''' <summary>
    ''' CAV7TOKOrderListXMLCon is exactly this order-ID list followed by the client-identifier list
    ''' in CAV7TOKClientIdentiferXMLCon.
    ''' </summary>
    Const CAV7TOKOrderIDListXMLCon = "<web:orderIDList><web:int>%OrderID%</web:int>" + vbCrLf + "</web:orderIDList>" + vbCrLf
    Const CAV7KWClientOrderIDXMLCon = "<web:string>%ClientMarketPlaceOrderId%</web:string>" + vbCrLf
    ''' <summary>
    ''' Taken out of a built request by an exact text match. If any character differs from the same
    ''' part of CAV7TOKCon, placeholders included, the removal silently changes nothing.
    ''' </summary>
    Const CAV7TOKClientIdentiferXMLCon = "<web:clientOrderIdentifierList><web:string>%ClientMarketPlaceOrderId%</web:string>" + vbCrLf +
                                        "</web:clientOrderIdentifierList>" + vbCrLf
    ''' <summary>
    ''' Covers both the order-ID list and the client identifier list. It is removed before
    ''' CAV7TOKClientIdentiferXMLCon, so when both lists are still intact they go out as one block.
    ''' </summary>
    Const CAV7TOKOrderListXMLCon = "<web:orderIDList><web:int>%OrderID%</web:int>" + vbCrLf + "</web:orderIDList>" + vbCrLf +
                                   "<web:clientOrderIdentifierList><web:string>%ClientMarketPlaceOrderId%</web:string>" + vbCrLf +
                                   "</web:clientOrderIdentifierList>" + vbCrLf
    ''' <summary>
    ''' A complete SetOrdersExportStatus request for one order. It fills both the numeric-ID list
    ''' and the client-identifier list and always sets markAsExported to true.
    ''' </summary>
    Public Const CAV7TOKCon = "<soapenv:Envelope xmlns:soapenv = ""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:web = ""http://api.channeladvisor.com/webservices/""> <soapenv:Header>" + vbCrLf +
                              "<web:APICredentials>  " + vbCrLf +
                              "<web:DeveloperKey>%DevlKeyKW%</web:DeveloperKey><web:Password>%DevlPwdKW%</web:Password></web:APICredentials>" + vbCrLf +
                              "</soapenv:Header>" + vbCrLf +
                              "<soapenv:Body>" + vbCrLf +
                              "<web:SetOrdersExportStatus>" + vbCrLf +
                              "<web:accountID>%AccntIdKW%</web:accountID>  " + vbCrLf +
                              "<web:orderIDList><web:int>%OrderID%</web:int>" + vbCrLf +
                              "</web:orderIDList>" + vbCrLf +
                               "<web:clientOrderIdentifierList><web:string>%ClientMarketPlaceOrderId%</web:string>" + vbCrLf +
                               "</web:clientOrderIdentifierList>" + vbCrLf +
                               vbCrLf +
                              "<web:markAsExported>true</web:markAsExported>" + vbCrLf +
                              "</web:SetOrdersExportStatus>" + vbCrLf +
                              "</soapenv:Body>" + vbCrLf +
                              "</soapenv:Envelope>"
    'for v4 reset
    ''' <summary>
    ''' Envelope used for versions below 7. Before each fill, the ID loop doubles its web:string
    ''' slot. For "A" and "B" the list becomes A,%OrderID%, then A,B,%OrderID%, and the spare slot
    ''' left at the end is stripped after the loop.
    ''' </summary>
    Public Const CATOKCon = "<soapenv:Envelope xmlns:soapenv = ""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:web = ""http://api.channeladvisor.com/webservices/""> <soapenv:Header>" + vbCrLf +
                              "<web:APICredentials>  " + vbCrLf +
                              "<web:DeveloperKey>%DevlKeyKW%</web:DeveloperKey><web:Password>%DevlPwdKW%</web:Password></web:APICredentials>" + vbCrLf +
                              "</soapenv:Header>" + vbCrLf +
                              "<soapenv:Body>" + vbCrLf +
                              "<web:SetOrdersExportStatus>" + vbCrLf +
                              "<web:accountID>%AccntIdKW%</web:accountID>  " + vbCrLf +
                              "<web:clientOrderIdentifiers><web:string>%OrderID%</web:string>" + vbCrLf +
                              "</web:clientOrderIdentifiers>" + vbCrLf +
                              "<web:markAsExported>true</web:markAsExported>" + vbCrLf +
                              "</web:SetOrdersExportStatus>" + vbCrLf +
                              "</soapenv:Body>" + vbCrLf +
                              "</soapenv:Envelope>"
    ''' <summary>
    ''' Closing text for templates that open the soapenv body.
    ''' </summary>
    Const CAEndBodyEndCon = "</soapenv:Body></soapenv:Envelope>"
    'V-5 update constants
    Const CAGetInventoryItemAttributeListCon = "<web:GetInventoryItemAttributeList>" + vbCrLf +
              "<web:accountID>%AccntIdKW%</web:accountID>" + vbCrLf +
              "<web:sku>%item%</web:sku></web:GetInventoryItemAttributeList>"
    ''' <summary>
    ''' Single-item quantity bodies start at the body, so a header template that opens the envelope,
    ''' such as CASoapHeaderCon, must come first. This one has a distribution centre and sends
    ''' Quantity before UpdateType.
    ''' </summary>
    Const CAUpdateQtyAndPriceBodyCon = vbCrLf + "<soapenv:Body>" + vbCrLf +
        "<web:UpdateInventoryItemQuantityAndPrice>" + vbCrLf +
        "<web:accountID>%AccntIdKW%</web:accountID>" + vbCrLf +
        "<web:itemQuantityAndPrice>" + vbCrLf +
        "<web:Sku>%item%</web:Sku>" + vbCrLf +
        "<web:DistributionCenterCode>%distcenter%</web:DistributionCenterCode>" + vbCrLf +
        "<web:Quantity>%qtyoh%</web:Quantity>" + vbCrLf +
        "<web:UpdateType>%QtyUpdateType%</web:UpdateType>" + vbCrLf +
        "</web:itemQuantityAndPrice>" + vbCrLf +
        "</web:UpdateInventoryItemQuantityAndPrice>" + vbCrLf +
        "</soapenv:Body></soapenv:Envelope>"
    ''' <summary>
    ''' Same request as above, but the amount goes in Total after UpdateType instead of in Quantity.
    ''' </summary>
    Const CAUpdateQtyAndPriceBodyConV6 = vbCrLf + "<soapenv:Body>" + vbCrLf +
        "<web:UpdateInventoryItemQuantityAndPrice>" + vbCrLf +
        "<web:accountID>%AccntIdKW%</web:accountID>" + vbCrLf +
        "<web:itemQuantityAndPrice>" + vbCrLf +
        "<web:Sku>%item%</web:Sku>" + vbCrLf +
        "<web:DistributionCenterCode>%distcenter%</web:DistributionCenterCode>" + vbCrLf +
        "<web:UpdateType>%QtyUpdateType%</web:UpdateType>" + vbCrLf +
        "<web:Total>%qtyoh%</web:Total>" + vbCrLf +
        "</web:itemQuantityAndPrice>" + vbCrLf +
        "</web:UpdateInventoryItemQuantityAndPrice>" + vbCrLf +
        "</soapenv:Body></soapenv:Envelope>"
    ''' <summary>
    ''' This one has no distribution centre and wraps UpdateType and Total in a QuantityInfo
    ''' element.
    ''' </summary>
    Const CAUpdateQtyAndPriceBodyConV4 = vbCrLf + "<soapenv:Body>" + vbCrLf +
        "<web:UpdateInventoryItemQuantityAndPrice>" + vbCrLf +
        "<web:accountID>%AccntIdKW%</web:accountID>" + vbCrLf +
        "<web:itemQuantityAndPrice>" + vbCrLf +
        "<web:Sku>%item%</web:Sku>" + vbCrLf +
        "<web:QuantityInfo>" + vbCrLf +
        "<web:UpdateType>%QtyUpdateType%</web:UpdateType>" + vbCrLf +
        "<web:Total>%qtyoh%</web:Total>" + vbCrLf +
        "</web:QuantityInfo>" + vbCrLf +
        "</web:itemQuantityAndPrice>" + vbCrLf +
        "</web:UpdateInventoryItemQuantityAndPrice>" + vbCrLf +
        "</soapenv:Body></soapenv:Envelope>"
    ''' <summary>
    ''' One list entry per item, repeated once for each SKU and placed inside
    ''' itemQuantityAndPriceList.
    ''' </summary>
    Const CAItemAndPriceCon = "<web:InventoryItemQuantityAndPrice>" + vbCrLf +
              "<web:Sku>%item%</web:Sku>" + vbCrLf +
              "<web:DistributionCenterCode>%distcenter%</web:DistributionCenterCode>" + vbCrLf +
              "<web:QuantityInfo>" + vbCrLf +
              "<web:UpdateType>%QtyUpdateType%</web:UpdateType>" + vbCrLf +
              "<web:Total>%qtyoh%</web:Total>" + vbCrLf +
              "</web:QuantityInfo>" + vbCrLf +
              "</web:InventoryItemQuantityAndPrice>" + vbCrLf
    Const CAUpdateQtyAndPriceListBodyCon = vbCrLf + "<soapenv:Body>" + vbCrLf +
                             "<web:UpdateInventoryItemQuantityAndPriceList>" + vbCrLf +
                             "<web:accountID>%AccntIdKW%</web:accountID>" + vbCrLf +
                             "<web:itemQuantityAndPriceList>" + vbCrLf +
                             "</web:itemQuantityAndPriceList>" + vbCrLf +
                             "</web:UpdateInventoryItemQuantityAndPriceList>" + vbCrLf +
                             "</soapenv:Body></soapenv:Envelope>"
    ''' <summary>
    ''' Identical in text to CAUpdateQtyAndPriceListBodyCon.
    ''' </summary>
    Const CAUpdateQtyAndPriceListBodyConV6 = vbCrLf + "<soapenv:Body>" + vbCrLf +
                             "<web:UpdateInventoryItemQuantityAndPriceList>" + vbCrLf +
                             "<web:accountID>%AccntIdKW%</web:accountID>" + vbCrLf +
                             "<web:itemQuantityAndPriceList>" + vbCrLf +
                             "</web:itemQuantityAndPriceList>" + vbCrLf +
                             "</web:UpdateInventoryItemQuantityAndPriceList>" + vbCrLf +
                             "</soapenv:Body></soapenv:Envelope>"
    ''' <summary>
    ''' %exportstate% takes values such as CAExportStateNotExported or the CAExportFlag constants.
    ''' </summary>
    Public Const SoapCAExportState = "<ord:ExportState>%exportstate%</ord:ExportState> " + vbCrLf

    ''' <summary>
    ''' Full requests with header and body; only the credentials and %profileid% need substituting.
    ''' </summary>
    Const CARequestAccessCon = "<?xml version=""1.0"" encoding=""utf-8""?><soapenv:Envelope xmlns:soapenv=""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:web=""http://api.channeladvisor.com/webservices/""><soapenv:Header><web:APICredentials><web:DeveloperKey>%DevlKeyKW%</web:DeveloperKey><web:Password>%DevlPwdKW%</web:Password></web:APICredentials></soapenv:Header><soapenv:Body><web:RequestAccess><web:localID>%profileid%</web:localID></web:RequestAccess></soapenv:Body></soapenv:Envelope>"
    ''' <summary>
    ''' Complete single-string request used by ChannelAdvisorGetAuthListByProfileID; its %profileid%
    ''' keyword is not replaced locally but left for CAReplaceKWs.
    ''' </summary>
    Const CAGetAuthListCon = "<?xml version=""1.0"" encoding=""utf-8""?><soapenv:Envelope xmlns:soapenv=""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:web=""http://api.channeladvisor.com/webservices/""><soapenv:Header><web:APICredentials><web:DeveloperKey>%DevlKeyKW%</web:DeveloperKey><web:Password>%DevlPwdKW%</web:Password></web:APICredentials></soapenv:Header><soapenv:Body><web:GetAuthorizationList><web:localID>%profileid%</web:localID></web:GetAuthorizationList></soapenv:Body></soapenv:Envelope>"
    Const kwxxx = "<web:string>%sku%</web:string>"
    Const kwSkuList = "<web:skuList>%skulist%</web:skuList>"
    Const CADoesSkuExistListXMLConNotUsed = "<web:DoesSkuExistList><web:accountID>%AccntIdKW%</web:accountID><web:skuList>%skulist%</web:skuList><web:DoesSkuExistList>"
    Const CAAccntIDCon = "<web:accountID>%AccntIdKW%</web:accountID>  "
    ''' <summary>
    ''' Body only, so it must follow a header template that opens the envelope.
    ''' </summary>
    Const CADoesSKUExistListBodyCon = "<soapenv:Body><web:DoesSkuExistList><web:accountID>%AccntIdKW%</web:accountID>  <web:skuList>%skulist%</web:skuList></web:DoesSkuExistList></soapenv:Body></soapenv:Envelope>"
    ''' <summary>
    ''' The SKU slot is already inside one string element here, unlike the DoesSkuExistList body, so
    ''' each substitution fills a single SKU.
    ''' </summary>
    Const CAGetInventoryInfoBody = "<soapenv:Body><web:GetInventoryItemList><web:accountID>%AccntIdKW%</web:accountID><web:skuList><web:string>%skulist%</web:string></web:skuList></web:GetInventoryItemList></soapenv:Body></soapenv:Envelope>"
    ''' <summary>
    ''' Uses %localid%, whereas CAGetAuthListCon uses %profileid% for the same field.
    ''' </summary>
    Const CAGetAuthList = "<soapenv:Body><web:GetAuthorizationList><web:localID>%localid%</web:localID></web:GetAuthorizationList></soapenv:Body></soapenv:Envelope>"
    Const CAEndXML = "</soapenv:Body></soapenv:Envelope>"
    ''' <summary>
    ''' Ping has no account ID, only the empty operation element inside a body.
    ''' </summary>
    Const CAPingXML = "<web:Ping/>"
    ''' <summary>
    ''' Needs only the account ID, plus the envelope header and CAEndXML around it.
    ''' </summary>
    Const CAGetDistributionCenterListXMLCon = "<web:GetDistributionCenterList>" + vbCrLf +
              "<web:accountID>%AccntIdKW%</web:accountID>  " + vbCrLf +
              "</web:GetDistributionCenterList>"

#End Region

End Module
