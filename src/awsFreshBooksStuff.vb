Imports System.IO
Imports System.Xml
Imports System.Data.Odbc
Imports System.Text
Imports System.Math

Partial Module awsFreshBooksStuff

''' <summary>
''' Holds the shared state and request text for sending customers, items, invoices and payments to
''' the invoicing service and reading them back over its XML API. The string constants are request
''' templates, and the %name% tokens in them stand for values to be filled in. The keyword constants
''' spell several of those tokens so they can be found as text. The index constants give fixed
''' positions in the transaction-summary and request-field arrays. The header and data arrays,
''' counters and pointers keep retrieved invoice and payment details and their IDs from one call to
''' the next, because every Dim here is module-level and lasts as long as the module.
''' </summary>
Const FndMarker As String = "~" 'in sImportExprtFile

    ''' <summary>
    ''' FBOrderStatusAR is the only Public array here, so code outside this module can read it and
    ''' replace its two-dimensional contents.
    ''' </summary>
    Public FBOrderStatusAR(,) As String
    Dim OutCnt As Integer
    Dim FBUserName As String
    Dim FBEmail As String
    Dim FBTable As String
    Dim DoPaidOnly As Boolean
    Dim DoPayments As Boolean
    Dim DoInvoices As Boolean
    Dim DoEstimates As Boolean
    Dim DoTimeEntries As Boolean
    Dim DoStaff As Boolean
    Dim DoProjects As Boolean
    Dim DoTasks As Boolean
    ''' <summary>
    ''' These pointers and PayIDsNdx are Short, so they cannot go past 32,767, and with default
    ''' overflow checking an increment beyond that throws. The Integer counters such as InvIDsInPNdx
    ''' can go much higher.
    ''' </summary>
    Dim PayInvIDPtr As Short
    Dim InvIDPtr As Short
    Dim InvIDsInPNdx As Integer
    Dim InvIDsInPymntsAR() As String
    Dim InvID2BRetrievedAR() As String
    Dim PayIDsAR() As String
    Dim PayIDsNdx As Short

    ''' <summary>
    ''' Each header array here is one-dimensional and each data array two-dimensional, so many data
    ''' rows share one list of tag columns. The invoice-only and payment-only buffers further down
    ''' follow the same shape.
    ''' </summary>
    Dim FBCombinedDetTagHdrAR() As String
    Dim FBCombinedDetTagDataAR(,) As String
    ''' <summary>
    ''' Row counts for the invoice and payment detail buffers are Short as well, so each buffer is
    ''' limited to 32,767 rows.
    ''' </summary>
    Dim FBInvoiceDetTagRows As Short
    Dim FBPaymentDetTagRows As Short

    Dim DoingTransDetailsRequest As String
    Dim DoingType As String
    Public FBDoPaymentFirstBol As Boolean
    ''' <summary>
    ''' Positions of the fields in one transaction-summary record, running from the transaction ID
    ''' at 0 to the notes at 9 with no gaps.
    ''' </summary>
    Const FBXMLTSrTransIDEn As Short = 0
    Const FBXMLTSrTypeEn As Short = 1
    Const FBXMLTSrPayerEn As Short = 2
    Const FBXMLTSrGrossAmtEn As Short = 3
    Const FBXMLTSrNetAmtEn As Short = 4
    Const FBXMLTSrFeeAmtEn As Short = 5
    Const FBXMLTSrTimeStampEn As Short = 6
    Const FBXMLTSrStatusEn As Short = 7
    Const FBXMLTSrPaymentIDEn As Short = 8
    Const FBXMLTSrNotesEn As Short = 9
    ''' <summary>
    ''' It equals FBXMLTSrNotesEn, the last position, so an array dimensioned with this upper bound
    ''' has ten slots, 0 through 9. A new field needs both a new index and a higher maximum.
    ''' </summary>
    Const FBXMLTSrMaxIDEn As Short = 9


    Dim FBXMLInvoiceDetTagHdrAR() As String
    Dim FBXMLInvoiceDetTagDataAR(,) As String
    Dim FBXMLInvoiceDetTagHdrNdx As Short 'To be able to find and populate the total taxes for previous order
    Dim ThisFBXMLInvoiceDetTagNdx As Short
    Dim FBXMLInvoiceListFndTagsAR() As String
    Dim FBXMLInvoiceListTagDataAR(,) As String
    Dim FBXMLInvoiceListTagNdx As Short
    Dim FBXMLPaymentDetTagHdrAR() As String
    Dim FBXMLPaymentDetTagDataAR(,) As String

    Dim FBXMLPaymentDetTagHdrNdx As Short
    Dim ThisFBXMLPaymentDetTagNdx As Short
    Dim FBXMLPaymentListFndTagsAR() As String
    Dim FBXMLPaymentListTagDataAR(,) As String
    Dim FBXMLPaymentListTagNdx As Short

    ''' <summary>
    ''' This start marker is typed as Date, unlike the string start and end dates kept for list
    ''' queries further down.
    ''' </summary>
    Dim XMLGenDetLastDateTime As Date
    Const txtSoapAction As String = ""
    Const chkUseFile As Int32 = 0

    Dim txtSent As String
    Dim txtResponseHeaders As String
    Dim txtResponse As String
    Dim GenExportState As String
    Dim GenDoingStatuesUpdateDate As Boolean
    Dim GenDoingStatus As Boolean
    Dim FBInvoiceNoCnt As Integer
    Dim FBInvoiceNoAR() As String
    Dim FBPaymentNoCnt As Integer
    Dim FBPaymentNoAR() As String
    Dim TheDatesAR() As String
    Dim OrderIDsTempAR() As String

    Dim GenShippingStatus As String
    Dim GenPaymentStatus As String
    Dim GenCheckOutStatus As String

    Dim GenXMLAccnt As String
    Dim GenXMLPswd As String
    ''' <summary>
    ''' The XMLGen index constants below can address each of these three arrays alike, giving a tag
    ''' name, its value and whether it is required.
    ''' </summary>
    Dim XMLGenTagsValsAR() As String
    Dim XMLGenTagsReqBolAR() As Boolean
    Dim XMLGenTagsAR() As String
    Const XMLGenTagDevKeyEn As Integer = 0 'These can be used as indexs into an array for the datafields that can be retrieved from the use interface.
    Const XMLGenTagPswdEn As Integer = 1
    Const XMLGenTagAccntEn As Integer = 2
    ''' <summary>
    ''' Also sets the starting PayIDsAR size: ReDim to 10 - 1 gives slots 0 to 9.
    ''' </summary>
    Const XMLGenTagCreateDateStartEn As Integer = 11
    Const XMLGenTagCreateDateEndEn As Integer = 12
    Const XMLGenTagStatusUpdateEn As Integer = 13
    ''' <summary>
    ''' Number of extra slots added each time PayIDsAR fills up.
    ''' </summary>
    Const XMLGenTagOrderStatusFilterEn As Integer = 20
    Const XMLGenTagPaymentStatusFilterEn As Integer = 21
    Const XMLGenTagCheckoutStatusFilterEn As Integer = 22
    Const XMLGenTagPageNumberFilterEn As Integer = 25
    Const XMLGenTagPageSizeEn As Integer = 26
    Const XMLGenTagStatusUpdateStartEn As Integer = 27
    Const XMLGenTagStatusUpdateEndEn As Integer = 28
    Const XMLGenStatusUpdateTimeStartEn As Integer = 29
    Const XMLGenStatusUpdateTimeEndEn As Integer = 30
    ''' <summary>
    ''' It equals the highest index, XMLGenStatusUpdateTimeEndEn, so dimensioning with it as the
    ''' upper bound gives 31 slots, 0 through 30.
    ''' </summary>
    Const XMLGenMaxEn As Integer = 30
    Const UTFNo As String = "8"
    Const FreshBooksTransIDKW As String = "%transid%"

    ''' <summary>
    ''' The same declaration text opens FBClientGetCon, FBClientCon, FBItemCon and
    ''' FBPaymentCreateCon. The list, get and transaction-create templates carry none of their own.
    ''' </summary>
    Const XMLGenStart As String = "<?xml version=""1.0"" encoding=""utf-8""?>"
    Const StatusKW As String = "%status%"
    Const FBStaff As String = "staff"
    Const FBProjects As String = "projects"
    Const FBTasks As String = "tasks"
    Const FBTimeEntries As String = "timeentries"
    Const FBClientFunKW As String = "%clientfunction%"
    Const FBItemFunctionKW As String = "%itemfunction%"
    Const FBRecurringIDCon As String = "<recurring_id>%recurringid%</recurring_id>"
    Const FBStatusCon As String = "<status>%trnstatus%</status>"
    ''' <summary>
    ''' A paged list query in which %transtype% picks the record type. Client, recurring ID, status,
    ''' start and end of the date range, page number and page size each have their own token.
    ''' </summary>
    Const FBTransListXML As String = "<request method=""%transtype%.list"">" & vbCrLf _
                                     & "<client_id>%custid%</client_id>" & vbCrLf _
                                     & "<recurring_id>%recurringid%</recurring_id>" _
                                     & "<status>%trnstatus%</status>" & vbCrLf _
                                     & "<date_from>%createDateTimeBegin%</date_from>" & vbCrLf _
                                     & "<date_to>%createDateTimeEnd%</date_to>" & vbCrLf _
                                     & "<page>%pageNo%</page>" & vbCrLf _
                                     & "<per_page>%pageSize%</per_page>" & vbCrLf _
                                     & "</request>"
    ''' <summary>
    ''' String holders for the date range, page number, page size and status values of a list query.
    ''' </summary>
    Dim XMLGenStartDate As String
    Dim XMLGenEndDate As String
    Dim XMLGenPageNo As String
    Dim XMLGenPageSize As String
    Dim XMLGenStatus As String
    ''' <summary>
    ''' Every %transtype% here must take the same value, since it names both the method and the ID
    ''' element. With FBInvoice the request becomes invoice.get around an invoice_id element holding
    ''' %OrderID%.
    ''' </summary>
    Const FBTransGetXML As String = "<request method=""%transtype%.get"">" & vbCrLf _
                                     & "<%transtype%_id>%OrderID%</%transtype%_id>" & vbCrLf _
                                     & "</request> "

    'These items are to extract the Client's ID for a given UserName
    Dim FBClientIDAR() As String
    ''' <summary>
    ''' These arrays sit with FBClientIDAR as the per-client data that the comment above describes.
    ''' FBCLientPtr2CustAR alone holds Integers, and FBClientIDNdx is Int32, the same type as
    ''' Integer.
    ''' </summary>
    Dim FBClientUserNameAR() As String
    Dim FBCLientDataAR() As String
    Dim FBClientEmailAR() As String
    Dim FBCLientPtr2CustAR() As Integer
    Dim FBClientIDNdx As Int32
    Dim ThisFBCLientID As Integer
    ''' <summary>
    ''' A complete one-line request that needs only %clientid% filled in to fetch one client.
    ''' </summary>
    Const FBClientGetCon As String = "<?xml version=""1.0"" encoding=""utf-8""?><request method=""client.get""><client_id>%clientid%</client_id></request>"

    ''' <summary>
    ''' Each keyword constant spells its token exactly as it must be searched for, including the
    ''' surrounding percent signs.
    ''' </summary>
    Const FBKWfname As String = "%fname%" 'KeyWord
    Const FBKWlname As String = "%lname%"
    Const FBKWorg As String = "%company%"
    Const FBKWemail As String = "%email%"
    Const FBKWuser As String = "%user%"
    Const FBKWpswd As String = "%pswd%"
    Const FBKWpaddr2 As String = "%baddr2%"
    Const FBKWBaddr3 As String = "%baddr3%"
    Const FBKWBcity As String = "%bcity%"
    Const FBKWBState As String = "%bstate%"
    Const FBKWBzip As String = "%bzip%"
    Const FBKWBcountry As String = "%bcountry%"
    Const FBKWSaddr2 As String = "%saddr2%"
    Const FBKWSaddr3 As String = "%saddr3%"
    Const FBKWScity As String = "%scity%"
    Const FBKWSState As String = "%sstate%"
    Const FBKWSzip As String = "%szip%"
    Const FBKWScountry As String = "%scountry%"
    ''' <summary>
    ''' FBClientFun and FBItemFun hold the word that replaces %clientfunction% and %itemfunction%.
    ''' In the client template that follows, a value of create gives client.create. That template
    ''' has tokens for one customer's name, company, login, phones, fax, notes, and billing and
    ''' shipping address.
    ''' </summary>
    Dim FBClientFun As String
    Dim FBItemFun As String
    'For the next ones we'll use "Get" method because we want to extract the Name and 
    'generate the CustDataAR so that if we get a response back from FreshBooks client.create
    'we can find the address and phone numbers in a FreshBooks response.

    ''' <summary>
    ''' Built-in client request. It is used only when no CustomerAdd XML file is found on disk.
    ''' Every %name% keyword must be replaced before sending.
    ''' </summary>
    Const FBClientCon As String = "<?xml version=""1.0"" encoding=""utf-8""?>" _
                                  & "<request method=""client.%clientfunction%"">" _
                                  & "<client>" _
                                  & "<first_name>%fname%</first_name>" _
                                  & "<last_name>%lname%</last_name>" _
                                  & "<organization>%company%</organization>" _
                                  & "<email>%email%</email>" _
                                  & "<username>%user%</username>" _
                                  & "<password>%pswd%</password>" _
                                  & "<work_phone>%phone%</work_phone>" _
                                  & "<home_phone>%phone2%</home_phone>" _
                                  & "<mobile>%phonem%</mobile>" _
                                  & "<fax>%fax%</fax>" _
                                  & "<notes>%custnotes%</notes>" _
                                  & "<p_street1>%baddr2%</p_street1>" _
                                  & "<p_street2>%baddr3%</p_street2>" _
                                  & "<p_city>%bcity%</p_city>" _
                                  & "<p_state>%bstate%</p_state>" _
                                  & "<p_country>%bcountry%</p_country>" _
                                  & "<p_code>%bzip%</p_code>" _
                                  & "<s_street1>%saddr2%</s_street1>" _
                                  & "<s_street2>%saddr3%</s_street2>" _
                                  & "<s_city>%scity%</s_city>" _
                                  & "<s_state>%sstate%</s_state>" _
                                  & "<s_country>%scountry%</s_country>" _
                                  & "<s_code>%szip%</s_code>" _
                                  & "</client>" _
                                  & "</request>"
    ''' <summary>
    ''' The transaction and payment create templates below carry a %transfunction% token in their
    ''' method name.
    ''' </summary>
    Dim FBTransactionFun As String
    Const FBKWItemDesc As String = "%desc%"
    Const FBKWItemPrice As String = "%price%"
    Const FBKWItemQty As String = "%qty%"
    Const FBKWItemInventory As String = "%iteminventory%"
    ''' <summary>
    ''' A full item request whose method is item.%itemfunction%. It wraps one item's name,
    ''' description, unit cost, quantity and inventory.
    ''' </summary>
    Const FBItemCon As String = "<?xml version=""1.0"" encoding=""utf-8""?>" _
                              & "<request method=""item.%itemfunction%"">" _
                              & "<item>" _
                              & "<name>%itemname%</name>" _
                              & "<description>%desc%</description>" _
                              & "<unit_cost>%price%</unit_cost>" _
                              & "<quantity>%qty%</quantity>" _
                              & "<inventory>%iteminventory%</inventory>" _
                              & "</item>" _
                              & "</request>"
    'For the next one we'll use "Create" because we want to just create a simple 
    'invoice and we won't start with details such as Notes, PO numbers etc.
    ''' <summary>
    ''' Built-in invoice or estimate request. %translines% marks where the per-line XML goes, and
    ''' one copy of the line template is inserted there for each transaction line.
    ''' </summary>
    Const FBTransCreateCon As String = "<request method=""%trnstype%.%transfunction%"">" _
                                  & "<%trnstype%>" _
                                  & "<client_id>%clientid%</client_id>" _
                                  & "<number>%refno%</number>" _
                                  & "<status>%trnstatus%</status>" _
                                  & "<date>%trnDate%</date>" _
                                  & "<po_number>%po%</po_number>" _
                                  & "<discount>%discpc%</discount>" _
                                  & "<notes>%trnsnotes%</notes>" _
                                  & "<terms>%terms%</terms>" _
                                  & "<first_name>%fname%</first_name>" _
                                  & "<last_name>%lname%</last_name>" _
                                  & "<organization>%company%</organization>" _
                                  & "<p_street1>%baddr1%</p_street1>" _
                                  & "<p_street2>%baddr2%</p_street2>" _
                                  & "<p_city>%bcity%</p_city>" _
                                  & "<p_state>%bstate%</p_state>" _
                                  & "<p_country>%bcountry%</p_country>" _
                                  & "<p_code>%bzip%</p_code>" _
                                  & "<lines>%translines%</lines>" _
                                  & "</%trnstype%>" _
                                  & "</request>"

    ''' <summary>
    ''' One invoice line with name, description, unit cost, quantity, and two tax names with their
    ''' percentages. Several such blocks joined together fill the %translines% slot inside the lines
    ''' element of the transaction-create template above. In that template, %trnstype% names both
    ''' the method and the element that opens and closes the record.
    ''' </summary>
    Const FBTransLineCreateCon As String = "<line>" _
                                                & "<name>%itemname%</name>" _
                                                & "<description>%desc%</description>" _
                                                & "<unit_cost>%price%</unit_cost>" _
                                                & "<quantity>%qty%</quantity>" _
                                                & "<tax1_name>%tax1code%</tax1_name>" _
                                                & "<tax2_name>%tax2code%</tax2_name>" _
                                                & "<tax1_percent>%tax1pc%</tax1_percent>" _
                                                & "<tax2_percent>%tax2pc%</tax2_percent>" _
                                         & "</line>"
    ''' <summary>
    ''' KWPaymentMethod matches the %paymethod% token in the type element of the payment template
    ''' below.
    ''' </summary>
    Const KWPaymentMethod As String = "%paymethod%"
    ''' <summary>
    ''' Links a payment to an invoice by putting %payingrefno% in invoice_id, alongside the client,
    ''' date, amount, method and notes.
    ''' </summary>
    Const FBPaymentCreateCon As String = "<?xml version=""1.0"" encoding=""utf-8""?>" _
                                  & "<request method=""payment.%transfunction%"">" _
                                  & "<payment>" _
                                  & "<client_id>%clientid%</client_id>" _
                                  & "<invoice_id>%payingrefno%</invoice_id>" _
                                  & "<date>%trnDate%</date>" _
                                  & "<amount>%amt%</amount>" _
                                  & "<type>%paymethod%</type>" _
                                  & "<notes>%trnsnotes%</notes>" _
                                  & "</payment>" _
                                  & "</request>"


End Module
