Imports System.Web
Imports System.Net
Imports System.IO
Imports System.Xml
''' <summary>
''' Every function here shares the module-level fields below, so only one download or update can run
''' at a time. CheckRequirementsProductCart fills the payment and shipping filters and
''' GetDownloadParms fills the range filters; doXMLReplaces reads both when it builds each page
''' request. If CheckRequirementsProductCart has not run, the PayStatus and ShipStatus elements are
''' sent empty.
''' </summary>
Module ProductCartSupport
    '6/08/2014 rev 06/09/2014
    Public Const ProductCartULRCon As String = "https://[YourStoreURL].com/store/includes/apps/pcQuickBooks/gateway.asp"
    ''' <summary>
    ''' Holds the store index used by the last download. Starting at -4 means the first
    ''' ProductCartGetOrders call sees a different ThisStoreNdx, unless that index is also -4, and
    ''' so runs housekeeping before anything is sent.
    ''' </summary>
    Private ThisStoreNdxSave As Integer = -4
    ''' <summary>
    ''' GetURLSingle's error handler retries only when the error description contains this exact
    ''' text.
    ''' </summary>
    Private RateLimitExcededErr As String = "xxxx"
    ''' <summary>
    ''' Sleep and retry limit for that retry. With RateLimitRetryMax at 0, the first increment makes
    ''' RetryCnt 1, and 1 &lt; 0 is false, so the handler goes straight on to report the error.
    ''' </summary>
    Private RateLimitExceededSleepMS As Int32 = 0
    Private RateLimitRetryMax As Int32 = 0
    Private RateLimitSleepAfterEachRequestMS As Int32 = 1000
    ''' <summary>
    ''' Counts calls to GetURLSingle, failed ones included. ProductCartGetOrders resets it at the
    ''' start of each download and shows it in frmMain.lblMsg when it finishes.
    ''' </summary>
    Private RequestCnt As Long
    ''' <summary>
    ''' Format for DownloadStartDate and DownloadEndDate: month and day without leading zeros, a
    ''' 12-hour clock, and the culture's AM/PM designator. A 14:05:09 time is written as 02:05:09
    ''' followed by the PM designator.
    ''' </summary>
    Const ThisDateFormat As String = "M/d/yyyy hh:mm:ss tt"
    Public ProductCartOrderPaymentCol As Collection

    ''' <summary>
    ''' Numeric range filters. GetDownloadParms resets them to -3 before each run, but only their
    ''' string twins below reach the request.
    ''' </summary>
    Private OrderIdFrom As Integer
    Private OrderIDTo As Integer
    Private OrderNoFrom As Integer
    Private OrderNoTo As Integer
    Private DateFromStr As String = ""
    Private DateToStr As String = ""
    Private DateTo As DateTime
    Private DateFrom As DateTime
    ''' <summary>
    ''' Day count sent as NumberOfDays. Only the date-range option recalculates it; otherwise it
    ''' keeps its last value, starting at 999.
    ''' </summary>
    Private NoOfDays As Integer = 999
    ''' <summary>
    ''' String forms of the filters. An empty string tells doXMLReplaces to drop the whole matching
    ''' element from the request, so "" means "no filter" and not "filter on blank".
    ''' </summary>
    Private OrderIdFromStr As String = ""
    Private OrderIdToStr As String = ""
    Private OrderNoFromStr As String = ""
    Private OrderNoToStr As String = ""

    ''' <summary>
    ''' GetDownloadParms sets this to -3 before every download, so the page loop's early exit only
    ''' fires if it is positive when the loop runs.
    ''' </summary>
    Private RecordLimitOverride As Integer

    ''' <summary>
    ''' Module field initialisers read the forms the first time the module is touched.
    ''' ProductCartHouseKeeper reads them again, so always run housekeeping after the current store
    ''' changes.
    ''' </summary>
    Private StoreName As String = FormMain.cboStoreCurrent.Text
    ''' <summary>
    ''' Page size written into PageSize. ProductCartHouseKeeper uses 1000 when the box holds nothing
    ''' positive. GetDownloadParms, which runs after housekeeping, reads the box again and applies
    ''' the same default.
    ''' </summary>
    Private RecordLimit As Integer
    Private Const ProductCartStatusTypesCon As String = "PAYMENT,SHIP"
    ''' <summary>
    ''' Gives {"PAYMENT", "SHIP"}, the only keywords CheckRequirementsProductCart accepts before an
    ''' "=" sign.
    ''' </summary>
    Private ProductCartStatusTypesAR() As String = ProductCartStatusTypesCon.Split(CChar(","))

    ''' <summary>
    ''' Comma-joined status codes built by CheckRequirementsProductCart and written as they stand
    ''' into ShipStatus and PayStatus.
    ''' </summary>
    Private theShippedStatus As String = ""
    Private thePayStatus As String = ""
    ''' <summary>
    ''' Gateway credentials, used both for HTTP Basic authentication and for the %user% and
    ''' %password% tokens in the base URL.
    ''' </summary>
    Private theUsername As String = FormStores.txtCartID(ThisStoreNdx).Text
    Private thePassword As String = DecodePSWD(FormStores.txtPW(ThisStoreNdx).Text)

    ' Note: do not change the Order of these!!!
    Public Const ProductCartOrderPaymentStatusesCon As String = "PENDING,AUTHORIZED,PAID,REFUNDED,VOIDED"
    ''' <summary>
    ''' Array.IndexOf matches these entries exactly, so a status code is accepted only if it is
    ''' uppercase and spelled with the same spaces. CheckRequirementsProductCart uppercases its
    ''' input for this reason.
    ''' </summary>
    Public ProductCartOrderPaymentStatusesAR() As String = Split(ProductCartOrderPaymentStatusesCon, ",")
    ' Note: do not change the Order of these!!!
    Public Const ProductCartOrderShipStatusesCon As String = "PENDING,PROCESSED,PARTIALIAL SHIP,SHIPPING,SHIPPED,PARTIALLY RETURNED,RETURNED,INCOMPLETE,CANCELLED"
    Public ProductCartOrderShipStatusesAR() As String = Split(ProductCartOrderShipStatusesCon, ",")

    Private Const x As String = ""

    ''' <summary>
    ''' Each fragment is one element of ProductCartGetOrdersXMLCon, copied with its placeholder
    ''' still in it. doXMLReplaces removes an element by replacing the whole fragment with "". That
    ''' works only while the template text still matches character for character, so the template
    ''' and its fragments must be edited together, and a removal must happen before that element's
    ''' placeholder is filled.
    ''' </summary>
    Private Const ProductCartNoOfDaysXMLCon As String = "<NumberOfDays>%noofdays%</NumberOfDays>"
    Private Const ProductCartOrderStartNumXMLCon As String = "<OrderStartNumber>%OrderID%</OrderStartNumber>"
    Private Const ProductCartOrderEndNumXMLCon As String = "<OrderEndNumber>%orderidto%</OrderEndNumber>"
    Private Const ProductCartRefStarNumXMLCon As String = "<RefStartNumber>%orderno%</RefStartNumber>"
    Private Const ProductCartRefEndNumXMLCon As String = "<RefEndNumber>%ordernoto%</RefEndNumber>"
    Private Const ProductCartDateStartXMLCon As String = "<DownloadStartDate>%datefrom%</DownloadStartDate>"
    Private Const ProductCartDateEndXMLCon As String = "<DownloadEndDate>%dateto%</DownloadEndDate>"
    Private Const ProductCartPayStatusXMLCon As String = "<PayStatus>%paymentstatus%</PayStatus>"
    Private Const ProductCartShipStatusXMLCon As String = "<ShipStatus>%shippedstatus%</ShipStatus>"
    Private Const ProductCartIncludeExportedXMLCon As String = "<IncludeExportedOrders>%flag%</IncludeExportedOrders>"
    Private Const ProductCartCustomerEmailXMLCon As String = "<CustomerEmail>%custemail%</CustomerEmail>"
    Private Const ProductCartCustomerIdXMLCon As String = "<CustomerId>%custid%</CustomerId>"
    ''' <summary>
    ''' Page request template. The %tokens% are filled by doXMLReplaces, and %flag% by
    ''' ProductCartGetOrders, once per page.
    ''' </summary>
    Private Const ProductCartGetOrdersXMLCon As String = "<?xml version=""1.0""?><GetOrders><Command>GetOrders</Command><PageNumber>%pageNo%</PageNumber><PageSize>%pageSize%</PageSize><OrderStartNumber>%OrderID%</OrderStartNumber><OrderEndNumber>%orderidto%</OrderEndNumber><RefStartNumber>%orderno%</RefStartNumber><RefEndNumber>%ordernoto%</RefEndNumber><PayStatus>%paymentstatus%</PayStatus><ShipStatus>%shippedstatus%</ShipStatus><DownloadStartDate>%datefrom%</DownloadStartDate><DownloadEndDate>%dateto%</DownloadEndDate><NumberOfDays>%noofdays%</NumberOfDays><CustomerEmail>%custemail%</CustomerEmail><CustomerId>%custid%</CustomerId><IncludeExportedOrders>%flag%</IncludeExportedOrders></GetOrders>"
    Private Const ProductCartGetOrdersXMLConx As String = "<?xml version=""1.0""?><GetOrders><Command>GetOrders</Command><Status>all</Status><LimitOrderCount>25</LimitOrderCount><OrderStartNumber>0</OrderStartNumber><NumberOfDays>9999</NumberOfDays><DownloadStartDate>4/8/2014 04:02:33AM</DownloadStartDate></GetOrders>"
    Private Const ProductCartGetOrdersXMLCon2 As String = "<?xml version=""1.0""?><GetOrders><Command>GetOrders</Command><Status>all</Status><LimitOrderCount>25</LimitOrderCount><OrderStartNumber>0</OrderStartNumber></GetOrders>"
    Private Const ProductCartGetOrdersXMLCon3 As String = "<?xml version=""1.0""?><GetOrders><Command>GetOrders</Command><Status>all</Status><LimitOrderCount>25</LimitOrderCount><NumberOfDays>9999</NumberOfDays><DownloadStartDate>4/8/2014 04:02:33AM</DownloadStartDate></GetOrders>"
    ''' <summary>
    ''' Stock update request keyed by item code, filled by ProductCartUpdate1Item.
    ''' </summary>
    Private Const ProductCartInventoryUpdateXMLCon As String = "<?xml version=""1.0""?><REQUEST><Command>UpdateInventory</Command><Items><Item><ItemCode>%itemname%</ItemCode><QtyOH>%qtyoh%</QtyOH></Item></Items></REQUEST>"
    Private Const ProductCartInventoryUpdateByIdXMLCon As String = "<?xml version=""1.0""?><REQUEST><Command>UpdateInventory</Command><Items><Item><ItemId>%itemname%</ItemId><QtyOH>%qtyoh%</QtyOH></Item></Items></REQUEST>"
    ''' <summary>
    ''' Request sent by ProductCartFlagOrder. Only %OrderID% is substituted.
    ''' </summary>
    Private Const ProductCartMarkOrderExportedXMLCon As String = "<?xml version=""1.0""?><REQUEST><Command>MarkOrderExported</Command><OrderID>%OrderID%</OrderID></REQUEST>"

    ''' <summary>
    ''' Collects the order pages of one download into a single RESPONSE document, which is later
    ''' passed through the style sheet.
    ''' </summary>
    Private EntireXMLResponse As String = ""
    ''' <summary>
    ''' Placeholders filled from theCustomerId and theCustomerEmail, which stay empty unless the
    ''' store's cart path holds a valid Customer= filter.
    ''' </summary>
    Private Const KWCustID As String = "%custid%"
    Private Const KWCustEmail As String = "%custemail%"

    ''' <summary>
    ''' Reads the download option checked for the store at ThisStoreNdx and turns it into the module
    ''' filter fields. Results leave only through those fields, pOutReason, and the retB and bStop
    ''' globals. Every validation failure jumps to Done with success still False.
    ''' ProductCartGetOrders ends the run after a False result.
    ''' </summary>
    Private Function GetDownloadParms(ByRef Parms2Add As String, ByRef pURL As String, ByRef OutPath As String, Optional ByRef pParmSep As String = "?", Optional ByVal pURLSep As String = "", Optional ByVal pDoing As String = "", Optional ByRef pOutReason As String = "") As Boolean

        Dim success As Boolean
        Dim retc As String = ""
        Dim aString As String = ""
        Dim bString As String = ""
        Dim theList As String
        Dim workList As String
        Dim theStatTypes As String
        Dim GroupFilter As String

        On Error GoTo L2

        Dim DateLastDownloadString As String = "created_at"

        ' Clears the customer filters first, so a filter read for a previous store cannot reach
        ' this store's requests.
        theCustomerEmail = ""
        theCustomerId = ""

        ' Resets every range string to empty, so any option that does not set a filter leaves its
        ' elements out of the request.
        DateFromStr = ""
        DateToStr = ""
        OrderIdFromStr = ""
        OrderIdToStr = ""
        OrderIdFrom = -3
        OrderIDTo = -3
        OrderNoFromStr = ""
        OrderNoToStr = ""

        RecordLimitOverride = -3

        ' Val of blank or non-numeric text is 0, so an empty limit box falls back to 1000, as in
        ' housekeeping.
        RecordLimit = CInt(Val(FormWebDownload.txtLimitRecords(ThisStoreNdx).Text))
        If RecordLimit <= 0 Then
            RecordLimit = 1000
        End If

        ' Chooses "?" as the query separator, or "&" when the URL already contains a query string.
        If pURLSep = "" OrElse pURLSep = " " Then
            pURLSep = "?"
        End If

        If pURL <> "" Then
            If pURL.Contains("?") Then
                pURLSep = "&"
            End If
        End If

        ' The option buttons are tested in order and the first checked one wins. With optNoParms
        ' checked, or none of them, every filter stays empty and the request carries no range or
        ' date elements.
        If FormWebDownload.optNoParms(ThisStoreNdx).Checked = True Then

            ' no parms have been requested

        Else

            ' Continues after the last order id handled: a stored 1500 gives OrderIdFrom 1501, so
            ' order 1500 is not fetched again. CInt on a value above the Integer range raises an
            ' error and goes to L2.
            If FormWebDownload.optLastID(ThisStoreNdx).Checked = True Then

                ' the last order Id previously processed is used as starting point
                FormWebDownload.txtLastOrderID(ThisStoreNdx).Text = Trim(FormWebDownload.txtLastOrderID(ThisStoreNdx).Text)
                If IsNumeric(FormWebDownload.txtLastOrderID(ThisStoreNdx).Text) = False Then
                    pOutReason = "Last Order Id is not numeric "
                    GoTo Done
                End If
                OrderIdFrom = CInt(FormWebDownload.txtLastOrderID(ThisStoreNdx).Text) + 1
                OrderIdFromStr = CStr(OrderIdFrom)

            ElseIf FormWebDownload.optIDRange(ThisStoreNdx).Checked = True Then

                ' check for both from order id and to order id are numeric
                FormWebDownload.txtFromOrderID(ThisStoreNdx).Text = Trim(FormWebDownload.txtFromOrderID(ThisStoreNdx).Text)
                FormWebDownload.txtToOrderID(ThisStoreNdx).Text = Trim(FormWebDownload.txtToOrderID(ThisStoreNdx).Text)

                ' Both ends must be numeric before they are compared. Val compares them as
                ' numbers, so from "9" and to "10" passes, where a text comparison would call "9"
                ' the larger.
                aString = FormWebDownload.txtFromOrderID(ThisStoreNdx).Text
                bString = FormWebDownload.txtToOrderID(ThisStoreNdx).Text
                If IsNumeric(aString) = False OrElse IsNumeric(bString) = False Then
                    pOutReason = "Order Id values are not numeric "
                    GoTo Done
                End If
                If Val(aString) > Val(bString) Then
                    pOutReason = "ID from (" & aString & ") > to " & bString & ")"
                    LabelUpdate(FormWebDownload.lblMsg, pOutReason, True, False, 5)
                    GoTo Done
                End If
                OrderIdFrom = CInt(aString)
                OrderIDTo = CInt(bString)
                OrderIdFromStr = CStr(OrderIdFrom)
                OrderIdToStr = CStr(OrderIDTo)

            ElseIf FormWebDownload.optLastOrder(ThisStoreNdx).Checked = True Then

                ' Same as the last-id case, but for order reference numbers, which are sent as
                ' RefStartNumber.
                FormWebDownload.txtLastOrder(ThisStoreNdx).Text = Trim(FormWebDownload.txtLastOrder(ThisStoreNdx).Text)
                If IsNumeric(FormWebDownload.txtLastOrder(ThisStoreNdx).Text) = False Then
                    pOutReason = "Last Order Number is not numeric "
                    GoTo Done
                End If
                OrderNoFrom = CInt(FormWebDownload.txtLastOrder(ThisStoreNdx).Text) + 1
                OrderNoFromStr = CStr(OrderNoFrom)

            ElseIf FormWebDownload.optOrderRange(ThisStoreNdx).Checked = True Then

                ' check for both from order number and to order number are numeric
                FormWebDownload.txtFromOrder(ThisStoreNdx).Text = Trim(FormWebDownload.txtFromOrder(ThisStoreNdx).Text)
                FormWebDownload.txtToOrder(ThisStoreNdx).Text = Trim(FormWebDownload.txtToOrder(ThisStoreNdx).Text)

                aString = FormWebDownload.txtFromOrder(ThisStoreNdx).Text
                bString = FormWebDownload.txtToOrder(ThisStoreNdx).Text
                If IsNumeric(aString) = False OrElse IsNumeric(bString) = False Then
                    pOutReason = "Order Number values are not numeric "
                    GoTo Done
                End If
                OrderNoFrom = CInt(aString)
                OrderNoTo = CInt(bString)
                ' Compared after CInt, so leading zeros or spaces do not affect the order check.
                If OrderNoFrom > OrderNoTo Then
                    pOutReason = "Order Number from (" & aString & ") > to " & bString & ")"
                    LabelUpdate(FormWebDownload.lblMsg, pOutReason, True, False, 5)
                    GoTo Done
                End If

                OrderNoFromStr = CStr(OrderNoFrom)
                OrderNoToStr = CStr(OrderNoTo)

            ElseIf FormWebDownload.optLastOrderDate(ThisStoreNdx).Checked = True Then

                ' start from the given date (should be last download date)

                Dim gmtChecked As Boolean = FormWebDownload.chkLastDateIsGMT(ThisStoreNdx).Checked OrElse frmStoresAdvanced.chkStoreTimeIsGMT(ThisStoreNdx).Checked
                ' Builds one DateTime from the date part of dtpFromLast and the time of day from
                ' dtpFromLastTime, without passing through culture-dependent text.
                DT1 = FormWebDownload.dtpFromLast(ThisStoreNdx).Value.Date.Add(New TimeSpan(FormWebDownload.dtpFromLastTime(ThisStoreNdx).Value.Hour, FormWebDownload.dtpFromLastTime(ThisStoreNdx).Value.Minute, FormWebDownload.dtpFromLastTime(ThisStoreNdx).Value.Second))
                ' The end of the range is local midnight at the start of tomorrow, so orders
                ' placed up to now today fall inside the range.
                DT2 = DateAdd(DateInterval.Day, 1, Today)
                ' The start is converted from local time to UTC unless it is already GMT, and the
                ' end is always converted, so the gateway receives UTC times.
                If gmtChecked Then
                    DateFromStr = Format(DT1, ThisDateFormat)
                Else
                    DateFromStr = Format(DT1.ToUniversalTime, ThisDateFormat)
                End If
                DateTo = DT2.ToUniversalTime
                DateToStr = Format(DateTo, ThisDateFormat)

            ElseIf FormWebDownload.optDateRange(ThisStoreNdx).Checked = True Then

                ' get the from and to date
                DT1 = CDate(Format(FormWebDownload.dtpFrom(ThisStoreNdx).Value, "yyyy-MM-ddT00:00:00")).ToUniversalTime
                DateFrom = DT1
                ' Both pickers are cut to local midnight and then converted to UTC.
                DT2 = CDate(Format(FormWebDownload.dtpTo(ThisStoreNdx).Value, "yyyy-MM-ddT00:00:00")).ToUniversalTime

                ' Equal dates are widened to one whole day. For a from and to of the same day, DT2
                ' becomes that day's 00:00:00 plus one day minus one second, which is 23:59:59.
                If DT1 = DT2 Then
                    DT2 = DateAdd(DateInterval.Day, 1, DT1)
                    DT2 = DateAdd(DateInterval.Second, -1, DT2)
                ElseIf DT1 > DT2 Then
                    pOutReason = "From Date (" & CStr(FormWebDownload.dtpFrom(ThisStoreNdx).Value) & ") > to date (" & CStr(FormWebDownload.dtpTo(ThisStoreNdx).Value) & ")"
                    DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    ' retB = 2 together with bStop makes ProductCartGetOrders stop right after
                    ' this call returns.
                    retB = 2
                    bStop = True
                    GoTo Done
                End If
                ' DateFromStr is formatted from DateFrom, which holds the UTC value of DT1.
                DateTo = DT2
                DateToStr = Format(DateTo, ThisDateFormat)
                DateFromStr = Format(DateFrom, ThisDateFormat)
                ' Whole days between the two ends. A range from the 1st to the 4th gives 3, and
                ' the widened single day gives 0, because 23:59:59 is under one day.
                NoOfDays = CInt(DateDiff(DateInterval.Day, DateFrom, DateTo))

            Else
                ' no parms have been requested
            End If
        End If

        ' The cart path field may hold a "Customer=" filter, and the prefix is matched in any
        ' case. Mid from position 10 skips the nine characters of "CUSTOMER=": "customer=1234"
        ' leaves "1234", which becomes the customer id. Text that is not numeric is used as the
        ' customer email if it passes IsEmailValid.
        If Trim(FormStores.txtCartPath(ThisStoreNdx).Text) <> "" Then
            retc = Trim(FormStores.txtCartPath(ThisStoreNdx).Text)
            If retc.ToUpper.StartsWith("CUSTOMER=") Then
                retc = Mid(retc, 10)
                If IsNumeric(retc) Then
                    theCustomerId = retc
                Else
                    If IsEmailValid(retc) Then
                        theCustomerEmail = retc
                    Else
                        pOutReason = "Invalid Customer= filter " & retc
                        DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & vbTab & vbTab & pOutReason, "YES to continue without the customer filter,NO to terminate, CANCEL to abort download", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                        ' Only a YES answer continues without the customer filter. Any other
                        ' answer ends the call with success False.
                        If retB <> MsgBoxResult.Yes Then
                            GoTo Done
                        End If
                    End If
                End If
            End If
        End If

        ' Status codes are split on ";" if the text holds any, and on "," otherwise.
        ' CheckRequirementsProductCart splits the same text only on ";".
        theList = FormStores.txtOrderStatusCodesAccept(ThisStoreNdx).Text
        workList = UCase(theList)
        If InStr(workList, ";") > 0 Then
            sAR = Split(workList, ";")
        Else
            sAR = Split(workList, ",")
        End If
        theStatTypes = ""
        GroupFilter = ""

        If theStatTypes <> "" Then
            ' special Order Downloading instructions (other than status codes)
        End If

        ' Reached only when no check jumped to Done, so this is the only place success becomes
        ' True.
        success = True
Done:

        Dim sss As String = "Product Cart Get URL Parms Exit " & success & " " & pOutReason & " data=" & Parms2Add
        fnDebug(sss, 5, False, True, True, False, False, 100000, 10000000)
        Return success
' Under MyTesting, execution stops and Resume runs the failing line again. Otherwise the user is
' told, and the function returns with success still False.
L2:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get URL Parms Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturnCancelStop(Msg, "CRITICAL", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume Done
    End Function

    ''' <summary>
    ''' Fills the page request template for one page from the module filter fields. The order of the
    ''' steps matters: an element is removed by matching its whole fragment (see the fragment
    ''' constants), so each removal must come before that element's placeholder is replaced. For
    ''' example, in last-id mode ("1501" and ""), OrderEndNumber is removed first, and then
    ''' %OrderID% turns the remaining element into OrderStartNumber 1501.
    ''' </summary>
    Private Function doXMLReplaces(ByVal pXMLRequest As String, ByVal myPageNo As Integer) As String
        Dim x As String
        Dim xR As String

        x = pXMLRequest
        If OrderIdFrom > 0 Then
        End If
        If MyTesting Then
            My.Computer.FileSystem.WriteAllText(Ztemp & "ProductCartRequest_ReplaceStart.xml", x, False)
        End If
        ' Page number and page size are always filled.
        xR = Replace(Replace(x, "%pageNo%", CStr(myPageNo)), "%pageSize%", CStr(RecordLimit))
        xR = Replace(xR, "%status%", "all")
        xR = Replace(xR, KWCustID, theCustomerId)
        xR = Replace(xR, KWCustEmail, theCustomerEmail)

        If OrderIdFromStr = "" AndAlso DateFromStr = "" AndAlso DateToStr = "" Then
            ' no parms have been requested
        End If
        ' A to-date fills DownloadEndDate and drops NumberOfDays. With no to-date, all three date
        ' elements are removed.
        If DateToStr = "" Then
            xR = Replace(xR, ProductCartDateStartXMLCon, "")
            xR = Replace(xR, ProductCartDateEndXMLCon, "")
            xR = Replace(xR, ProductCartNoOfDaysXMLCon, "")
        Else
            xR = Replace(xR, "%dateto%", DateToStr)
            xR = Replace(xR, ProductCartNoOfDaysXMLCon, "")
        End If

        ' With no from-date, the same three fragments are removed. Removing a fragment that is
        ' already gone does nothing, so the two branches can overlap.
        If DateFromStr <> "" Then
            xR = Replace(xR, "%datefrom%", DateFromStr)
            xR = Replace(xR, "%noofdays%", CStr(NoOfDays))
        Else
            xR = Replace(xR, ProductCartNoOfDaysXMLCon, "")
            xR = Replace(xR, ProductCartDateStartXMLCon, "")
            xR = Replace(xR, ProductCartDateEndXMLCon, "")
        End If

        ' An empty id bound drops its element, and a filled one is written into its placeholder.
        ' Because an empty element is already gone, filling placeholders with "" afterwards has no
        ' effect.
        If OrderIdFromStr = "" Then
            xR = Replace(xR, ProductCartOrderStartNumXMLCon, "")
        End If
        If OrderIdToStr = "" Then
            xR = Replace(xR, ProductCartOrderEndNumXMLCon, "")
        End If
        xR = Replace(xR, "%orderidto%", OrderIdToStr)
        xR = Replace(xR, "%OrderID%", OrderIdFromStr)
        If OrderNoFromStr = "" Then
            xR = Replace(xR, ProductCartRefStarNumXMLCon, "")
        End If
        If OrderNoToStr = "" Then
            xR = Replace(xR, ProductCartRefEndNumXMLCon, "")
        End If
        xR = Replace(xR, "%orderno%", OrderNoFromStr)
        xR = Replace(xR, "%ordernoto%", OrderNoToStr)
        ' By this point %OrderID% has either been filled or its element has been removed, so this
        ' branch repeats work already done.
        If OrderIdFromStr <> "" Then
            xR = Replace(xR, "%OrderID%", OrderIdFromStr)
        Else
            xR = Replace(xR, ProductCartOrderStartNumXMLCon, "")
        End If

        ' Status filters have no removal step. When CheckRequirementsProductCart set nothing, the
        ' elements are sent with empty content.
        xR = Replace(xR, "%shippedstatus%", theShippedStatus)
        xR = Replace(xR, "%paymentstatus%", thePayStatus)

        If MyTesting Then
            My.Computer.FileSystem.WriteAllText(Ztemp & "ProductCartRequest_Replaced.xml", xR, False)
        End If
        Return xR
    End Function

    ''' <summary>
    ''' Runs one complete order download for the current store. After housekeeping and
    ''' GetDownloadParms, it requests pages in a loop, checks each reply's status, rewrites bundled
    ''' items, and joins the pages into EntireXMLResponse. It stops on the last page, on an error or
    ''' a user stop, or at 9999 pages, and then transforms the joined XML into FileToImport with the
    ''' CartProfile style sheet. It returns True only when that transform finishes. Many failure
    ''' paths clear FileToImport, so there is nothing to import.
    ''' </summary>
    Public Function ProductCartGetOrders(Optional ByRef pOutReason As String = "") As Boolean
        Dim retOK As Boolean
        Dim n As Integer
        Dim i As Integer
        Dim EC As String = ""
        Dim ED As String = ""
        Dim ItemBit As String
        Dim ItemSaveTotal As Integer = 0
        Dim savedXML As String
        Dim do1Parms As String = ""
        Dim do1URL As String = ""
        Dim do1Path As String = ""

        On Error GoTo L2

        ' Clears any stop left over from an earlier run, so this download is not cancelled before
        ' its first page.
        bStop = False

        ' Each run writes to a new file name, for example
        ' LorveTorDownload_<store>_20240101_120000.tdt. Under MyTesting the suffix is empty, so
        ' every run overwrites the same file.
        Dim pSfx As String = "_" & Format(Now(), "yyyyMMdd_HHmmss")
        If MyTesting Then
            pSfx = ""
        End If
        FileToImport = DataPath & "LorveTorDownload_" & StoreName & pSfx & ".tdt"

        ' Housekeeping runs again whenever the store index differs from the last download, or when
        ' no username has been loaded yet.
        If theUsername = "" OrElse ThisStoreNdxSave <> ThisStoreNdx Then
            ' initalize for first time processing
            If ProductCartHouseKeeper(pOutReason) = False Then
                pOutReason = "Product Cart housekeeping failed " & pOutReason
                DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                GoTo Done
            End If
        End If
        ' Remembers this store, and starts the combined XML and the request count empty for this
        ' run.
        ThisStoreNdxSave = ThisStoreNdx
        EntireXMLResponse = ""
        RequestCnt = 0

        Dim urlBase As String = "&expand=items,payments,shipments,custom_fields"

        ' The store's base URL can hold %user%, %password% and %pageNo% tokens. The credentials
        ' are filled once here, and the page number is filled on every pass through the loop.
        Dim searchString As String = FormStores.txtBaseURL(ThisStoreNdx).Text
        Dim actualURL As String = ""

        ' replace keys with actual params
        searchString = Replace(Replace(searchString, "%user%", theUsername), "%password%", thePassword)

        ' searchString has %page% and %pagesize% and other information.

        If GetDownloadParms(do1Parms, do1URL, do1Path, "?", "", "", pOutReason) = False Then
            ' A failed parameter read clears FileToImport and ends the run here.
            FileToImport = ""
            GoTo Done
        End If

        ' Pages are numbered from 1.
        Dim pageNumber As Integer = 1

        Dim searchResultsXML As String
        Dim ProductCartGetOrdersXMLSent As String
        Dim totalPages As String
        Dim totalItems As String
        ' The loop ends only by Exit While (last page, early-exit flag, page cap, or a gateway
        ' error the user chose to continue past) or by GoTo Done (a stop, an empty or no-orders
        ' reply, or a failed rewrite).
        While True

            'Give a chance to do another thread if called
            DoEvents()
            ' DoEvents lets waiting window messages run, so a handler that sets bStop can take
            ' effect between pages. The same check is repeated just before the request is sent.
            If bStop = True Then
                bStopIgnore = False
                retB = 2
                pOutReason = "User Stopped"
                GoTo Done
            End If

            actualURL = Replace(searchString, "%pageNo%", CStr(pageNumber))
            If MyTesting Then
                If pageNumber = 1 Then
                End If
            End If

            ' Starts from the full template on every page, because the replacements change the
            ' text in place.
            ProductCartGetOrdersXMLSent = ProductCartGetOrdersXMLCon

            ProductCartGetOrdersXMLSent = doXMLReplaces(ProductCartGetOrdersXMLSent, pageNumber)

            If MyTesting Then
                ' XML option
            End If

            ' CStr of a Boolean gives "True" or "False", and that text is what
            ' IncludeExportedOrders receives.
            If FormWebDownload.chkOrderFlagIgnore(ThisStoreNdx).Checked = True Then
                ProductCartGetOrdersXMLSent = Replace(ProductCartGetOrdersXMLSent, "%flag%", CStr(True))
            Else
                ProductCartGetOrdersXMLSent = Replace(ProductCartGetOrdersXMLSent, "%flag%", CStr(False))
            End If

            If MyTesting Then
                My.Computer.FileSystem.WriteAllText(Ztemp & "ProductCartRequest_" & pageNumber & ".xml", ProductCartGetOrdersXMLSent, False)
            End If

            DoEvents()
            If bStop = True Then
                bStopIgnore = False
                retB = 2
                GoTo Done
            End If

            LabelUpdate(FormWebDownload.lblMsg, "Sending order request for page=" & pageNumber & " to " & CartProfile & " for interface=" & StoreName, True, False, 5)

            ' GetURLSingle returns "" on an HTTP error, a 204 reply, or an exception, and the next
            ' checks treat "" as the end of the run.
            searchResultsXML = GetURLSingle(actualURL, ProductCartGetOrdersXMLSent, pOutReason)

            ' Every raw page is saved under ProdPath before any checks, so a failing reply can
            ' still be examined.
            My.Computer.FileSystem.WriteAllText(ProdPath & "~" & CartProfile & "_" & StoreName & "_" & CStr(pageNumber) & ".xml", searchResultsXML, False)
            ' An empty RESPONSE element, an empty reply, or the text "No orders returned" ends the
            ' run with no import file.
            If searchResultsXML.Contains("<RESPONSE/>") Then
                ' null response
                pOutReason = "Null response from " & CartProfile & " for store=" & StoreName & " resposne=" & searchResultsXML
                DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                FileToImport = ""
                GoTo Done
            ElseIf searchResultsXML = "" Then
                FileToImport = ""
                GoTo Done
            ElseIf searchResultsXML.Contains("No orders returned") Then
                pOutReason = "No Orders returned"
                FileToImport = ""
                GoTo Done
            End If

            Dim xElementSearch As String = "<Order>"
            n = HowMany(searchResultsXML, xElementSearch, Nothing, True)
            Dim StatusMessageData As String
            '<RESPONSE><StatusCode>0</StatusCode><StatusMessage>No orders returned</StatusMessage><ErrorCode>0</ErrorCode><ErrorDesc/><SearchOrders>1</SearchOrders><TotalPages>1</TotalPages>
            '<TotalRecords>0</TotalRecords></RESPONSE>
            '<RESPONSE><StatusCode>0</StatusCode><StatusMessage>No Orders returned from search</StatusMessage><ErrorCode>0</ErrorCode><ErrorDesc></ErrorDesc><SearchOrders>1</SearchOrders><TotalPages>1</TotalPages><TotalRecords>0</TotalRecords></RESPONSE>

            Dim qStr As String
            Dim A As Integer

            ' Reads the gateway's status fields from the page.
            qStr = GetTagData(searchResultsXML, "<StatusCode>", 1, "<", ">", 0, 0, 0)
            StatusMessageData = GetTagData(searchResultsXML, "<StatusMessage>", 1, "<", ">", 0, 0, 0)
            EC = GetTagData(searchResultsXML, "<ErrorCode>", 1, "<", ">", 0, 0, 0)
            ED = GetTagData(searchResultsXML, "<ErrorDesc>", 1, "<", ">", 0, 0, 0)

            ' Contains is case-sensitive, so of the two sample replies above only the first
            ' matches. The "No Orders returned from search" form falls through to the StatusCode
            ' test, and a code of 0 lets processing continue.
            If StatusMessageData.Contains("No orders returned") Then
                pOutReason = "No orders returned StatusCode=" & qStr & " StatusMessage=" & StatusMessageData & " ErrorCode=" & EC & " ErrorDesc=" & ED
                LabelUpdate(FormWebDownload.lblMsg, "No orders returned from " & CartProfile & " for store " & StoreName, True, False, 5)
                GoTo Done
            ElseIf qStr = "0" Then
                ' no error
            ElseIf qStr <> "" Then
                ' A non-zero StatusCode asks the user. Cancel (retB 2) abandons the run. Any other
                ' answer leaves the loop and transforms the pages gathered so far; the current
                ' page is not added.
                If qStr <> "0" Then
                    pOutReason = "Bad status code returned from " & CartProfile & " StatusCode=" & qStr & " StatusMessage=" & StatusMessageData
                    DoErrorsNoReturnNoTerm(pOutReason, "ERROR" & vbTab & vbTab & vbTab & pOutReason, "YES to continue and process, No to Terminate, Cancel to abort download/import", MsgBoxStyle.YesNoCancel, -8, False, False, True, 1, False)
                    If retB = MsgBoxResult.Cancel Then
                        GoTo Done
                    End If
                    Exit While
                End If
            ElseIf EC <> "" Then
                ' Used when the reply has no StatusCode but does have an ErrorCode. It behaves
                ' like the bad-status case.
                pOutReason = "Error code returned from " & CartProfile & " ErrorCode=" & EC & " ErrorDesc=" & ED
                DoErrorsNoReturnNoTerm(pOutReason, "ERROR" & vbTab & vbTab & vbTab & pOutReason, "YES to continue and process, No to Terminate, Cancel to abort download/import", MsgBoxStyle.YesNoCancel, -8, False, False, True, 1, False)
                If retB = MsgBoxResult.Cancel Then
                    GoTo Done
                End If
                Exit While
            Else
                ' The reply has neither a StatusCode nor an ErrorCode, and is handled the same
                ' way.
                pOutReason = "Invalid response returned from " & CartProfile & " ErrorCode=" & EC & " ErrorDesc=" & ED
                DoErrorsNoReturnNoTerm(pOutReason, "ERROR" & vbTab & vbTab & vbTab & pOutReason, "YES to continue and process, No to Terminate, Cancel to abort download/import", MsgBoxStyle.YesNoCancel, -8, False, False, True, 1, False)
                If retB = MsgBoxResult.Cancel Then
                    GoTo Done
                End If
                Exit While
            End If

            ' Rewrites bundled (BTO) items before the page is joined, so later pages are joined in
            ' the same rewritten form.
            If searchResultsXML <> "" Then

                savedXML = searchResultsXML
                searchResultsXML = PCModifyOrderFromEntireXML(searchResultsXML, pOutReason)
                If searchResultsXML = "" Then
                    If retB = 2 Then
                        GoTo Done
                    End If
                    pOutReason = "ProductCart Modify Order failed " & pOutReason
                    GoTo Done
                End If

            End If

            ' The first page is kept whole. Each later page adds its text from the first "<Order>"
            ' to the end, which includes its own closing tags. That text replaces the combined
            ' document's "</Orders></RESPONSE>", so the result stays a single RESPONSE with one
            ' Orders list.
            If EntireXMLResponse = "" Then
                EntireXMLResponse = searchResultsXML
            Else
                ' add new items to old XML
                i = searchResultsXML.IndexOf("<Order>")
                ' A later page with no Order element ends the run, and no file is produced.
                If i < 0 Then
                    pOutReason = "invalid XML received "
                    GoTo Done
                End If
                ' IndexOf counts from 0 and Mid counts from 1, so i + 1 starts the slice exactly
                ' at "<Order>".
                ItemBit = Mid(searchResultsXML, i + 1)
                ItemSaveTotal = EntireXMLResponse.IndexOf("</Orders></RESPONSE>")
                If ItemSaveTotal > 1 Then
                End If
                ' Replace needs the closing tags written exactly as "</Orders></RESPONSE>", with
                ' nothing between them. If they are written any other way, the page is silently
                ' not added.
                EntireXMLResponse = Replace(EntireXMLResponse, "</Orders></RESPONSE>", ItemBit)

            End If

            ' Saves each rewritten page next to the import file, with the page number in the name.
            My.Computer.FileSystem.WriteAllText(FileToImport.Replace(".tdt", "") & "_" & CStr(pageNumber) & ".xml", searchResultsXML, False)

            ' Paging is controlled by TotalPages in the reply. With TotalPages 3, pages 1 to 3 are
            ' fetched and the loop ends after page 3, because 3 >= 3. A missing or zero TotalPages
            ' leaves only the other exits.
            totalPages = GetTagData(searchResultsXML, "<TotalPages>", 1, "<", ">", 0, 0, 0)
            totalItems = GetTagData(searchResultsXML, "<TotalRecords>", 1, "<", ">", 0, 0, 0)

            A = CInt(Val(totalPages))
            If A > 0 Then
                If pageNumber >= A Then
                    Exit While
                End If
            End If

            ' A positive override limits the download to the first page.
            If RecordLimitOverride > 0 Then
                Exit While
            End If
            pageNumber += 1

            ' Hard cap that stops a reply which never reports its last page from looping forever.
            If pageNumber > 9999 Then
                Exit While
            End If

        End While

        ' The joined document is saved under the import file's name with "_Entire.xml" added.
        My.Computer.FileSystem.WriteAllText(FileToImport.Replace(".tdt", "") & "_Entire.xml", EntireXMLResponse, False)
        Dim XmlToTransform = New System.Xml.XmlDocument
        Dim Xslt = New System.Xml.Xsl.XslCompiledTransform

        ' The style sheet is chosen by CartProfile from XMLPath. If it is missing, the run fails
        ' with no transform and retOK False.
        TheFFN = XMLPath & CartProfile & ".XSLT"
        If (My.Computer.FileSystem.FileExists(TheFFN)) = False Then
            pOutReason = "ProductCart.XSLT file not found " & TheFFN
            GoTo Done
        Else
        End If

        fnDebug("Product Cart Get Order Pages - Transform XML to tdt " & FileToImport, 5, False, True, True, False, False, 100000, 10000000)
        ' The writer creates or empties FileToImport before the check below, so an empty combined
        ' response still leaves an empty import file. A Nothing encoding makes XmlTextWriter write
        ' UTF-8.
        Dim outputFile As XmlTextWriter = New XmlTextWriter(FileToImport, Nothing)

        My.Computer.FileSystem.WriteAllText(IO.Path.ChangeExtension(FileToImport, ".xml"), EntireXMLResponse, False)
        If EntireXMLResponse <> "" Then
            ' With no resolver, LoadXml does not fetch any external DTD or entity that the reply
            ' refers to.
            XmlToTransform.XmlResolver = Nothing
            XmlToTransform.LoadXml(EntireXMLResponse)
            Xslt.Load(TheFFN)
            ' Runs the style sheet with no arguments and writes its output straight into the
            ' import file.
            Xslt.Transform(XmlToTransform, Nothing, outputFile)
            outputFile.Flush()
        End If
        outputFile.Close()

        ' pageNumber is the last page requested, which is also how many pages were fetched.
        LabelUpdate(FormWebDownload.lblMsg, "Downloading complete pages=" & CStr(pageNumber) & " file=" & FileToImport, True, False, 5)
        retOK = True
        My.Forms.frmMain.lblMsg.Text = "Complete RequestCnt=" & RequestCnt & " " & retOK & " " & pOutReason
Done:
        fnDebug("Product Cart House Keeper Exit " & retOK & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        Return retOK
' Under MyTesting the failing line is run again. Otherwise the user is told, and the function
' returns with retOK still False.
L2:
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "Get Product Cart Orders err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        If outputFile IsNot Nothing Then
            outputFile.Close()
        End If

        DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume Done
    End Function

    ''' <summary>
    ''' Walks every Order element in a page and passes each one containing "&lt;BTO" to
    ''' PCModifyXMLForEachOrder, splicing the result back in place. It then strips line breaks,
    ''' turns tabs into spaces, and renames the bundle tags so that each bundled component becomes
    ''' its own Item element with AaaTeXISComponent="True".
    ''' </summary>
    Private Function PCModifyOrderFromEntireXML(ByVal pXML As String, Optional ByRef pOutReason As String = "") As String

        Dim n As Integer
        Dim theOrderXML As String = ""
        Dim ItemBit As String = ""

        Dim eXML As String = Trim(pXML)

        Dim y As Integer

        On Error GoTo L3

        n = 1

        ' A page with no "<BTO" anywhere is returned only trimmed: no order is rewritten and no
        ' whitespace is stripped.
        If eXML = "" OrElse eXML.Contains("<BTO") = False Then
            GoTo L2
        End If
        ' The search starts at index 1 and stops when IndexOf returns -1 or the position passes
        ' the end of the original text.
        Do Until n <= 0 OrElse n >= Len(pXML)
            n = eXML.IndexOf("<Order>", n)
            If n >= 0 Then
                y = eXML.IndexOf("</Order>", n)
                If y > n Then
                    ' Mid counts from 1, and the extra 8 is the length of "</Order>". With n = 100
                    ' and y = 400, the slice covers indexes 100 to 407, ending on the ">" of the
                    ' closing tag.
                    theOrderXML = Mid(eXML, n + 1, (y - n + 8))
                    If theOrderXML.Contains("<BTO") = False Then
                        ' Moving n inside the closing tag just handled makes the next IndexOf find
                        ' the following order.
                        n = y + 5
                        Continue Do
                    End If
                    ItemBit = PCModifyXMLForEachOrder(theOrderXML, pOutReason)
                    ' Left keeps the n characters before the order, and Mid from y + 9 resumes
                    ' right after its "</Order>".
                    eXML = Left(eXML, n) & ItemBit & Mid(eXML, y + 1 + 8)
                    n = y + 5

                End If
            End If
        Loop

        ' get rid of line breaks and tabs
        eXML = Replace(Replace(Replace(Replace(eXML, Chr(13) & Chr(10), ""), CStr(Chr(13)), ""), CStr(Chr(10)), ""), CStr(Chr(9)), CStr(Chr(32)))
        ' Two replacements in this order: the opening "<BTOConfiguration><BTOItem>" pair is
        ' replaced first, so the wrapper disappears together with the first component's tag, and
        ' then the remaining "<BTOItem>" tags are replaced.
        ' "<BTOConfiguration><BTOItem>A</BTOItem><BTOItem>B</BTOItem></BTOConfiguration>" becomes
        ' two Item elements flagged AaaTeXISComponent="True". A space between the two opening tags
        ' would stop the first replacement from matching.
        eXML = Replace(Replace(eXML, "<BTOConfiguration><BTOItem>", "<Item AaaTeXISComponent=""True"">"), "</BTOConfiguration>", "")
        eXML = Replace(Replace(eXML, "<BTOItem>", "<Item AaaTeXISComponent=""True"">"), "</BTOItem>", "</Item>")

L2:

        Dim sss As String = "PC Modify Order XML Exit " & eXML.Length & " " & pOutReason
        fnDebug(sss, 5, False, True, True, False, False, 100000, 10000000)
        Return eXML
' Outside testing, the error is reported and the function resumes at L2, returning eXML as it
' stood, partly rewritten.
L3:
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "PC Modify Order XML err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Return False
            Resume
        End If
        DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume L2
    End Function

    ''' <summary>
    ''' Within one order, finds each Item element whose text contains "&lt;BTO" and passes it to
    ''' PCModifyXMLForEachOrderItem, splicing the result back. An order with no "&lt;BTO" is
    ''' returned unchanged, only trimmed.
    ''' </summary>
    Private Function PCModifyXMLForEachOrder(ByVal pXML As String, Optional ByRef pOutReason As String = "") As String

        Dim n As Integer

        Dim theItemXML As String = ""
        Dim ItemBit As String = ""

        Dim eXML As String = Trim(pXML)

        Dim y As Integer

        On Error GoTo L4

        n = 1

        If eXML = "" Then
            pOutReason = "XML is blank"
            GoTo Done
        ElseIf eXML.Contains("<BTO") = False Then
            GoTo Done
        End If

        ' n starts at 1 and moves forward past each item it has handled. The loop ends when there
        ' are no more items, no closing tag follows, or a rewrite comes back empty.
        Do Until n <= 0 OrElse n >= Len(pXML)

            n = eXML.IndexOf("<Item>", n)
            If n < 0 Then
                Exit Do
            End If
            If eXML.Contains("<BTO") = False Then
                Exit Do
            End If
            ' The slice ends at the first "</Item>" after the opening tag. Bundle components close
            ' with "</BTOItem>", so inside a bundle this is the end of the base item.
            y = eXML.IndexOf("</Item>", n)
            If y <= n Then
                Exit Do
            End If
            ' The extra 7 is the length of "</Item>", so the slice includes the closing tag.
            theItemXML = Mid(pXML, n + 1, (y - n + 7))
            If theItemXML.Contains("<BTO") = False Then
                n = y + 6
                Continue Do
            End If
            ItemBit = PCModifyXMLForEachOrderItem(theItemXML, pOutReason)
            ' An empty rewrite stops the loop, and the items after it are left as they were.
            If ItemBit = "" Then
                Exit Do
            End If
            ' Left keeps the n characters before the item, and Mid from y + 8 resumes right after
            ' its "</Item>".
            eXML = Left(eXML, n) & ItemBit & Mid(eXML, y + 1 + 7)

            n = y + 6
        Loop

done:
        Dim sss As String = "PC Modify XML For Each Order Exit " & eXML.Length & " " & pOutReason
        fnDebug(sss, 5, False, True, True, False, False, 100000, 10000000)
        Return eXML
L4:
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "PC Modify XML For Each Order err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Return False
            Resume
        End If
        DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume done
    End Function

    ''' <summary>
    ''' For one item that holds a bundle, moves the base item's trailing part (from its first
    ''' ItemTotal after "&lt;/BTOConfiguration&gt;" up to and including "&lt;/Item&gt;") to just
    ''' before "&lt;BTOConfiguration&gt;". For
    ''' "&lt;Item&gt;&lt;Name&gt;K&lt;/Name&gt;&lt;BTOConfiguration&gt;C&lt;/BTOConfiguration&gt;&lt;ItemTotal&gt;5&lt;/ItemTotal&gt;&lt;/Item&gt;",
    ''' the result is
    ''' "&lt;Item&gt;&lt;Name&gt;K&lt;/Name&gt;&lt;ItemTotal&gt;5&lt;/ItemTotal&gt;&lt;/Item&gt;&lt;BTOConfiguration&gt;C&lt;/BTOConfiguration&gt;".
    ''' The base item is then closed before its components, which PCModifyOrderFromEntireXML turns
    ''' into sibling Item elements.
    ''' </summary>
    Private Function PCModifyXMLForEachOrderItem(ByVal pXML As String, Optional ByRef pOutReason As String = "") As String

        Dim n As Integer

        Dim ItemBit As String = ""

        Dim eXML As String = pXML

        On Error GoTo L2

        n = 1

        Dim BTOpos As Integer
        Dim ItemEndPos As Integer
        Dim BTOEndPos As Integer
        Dim baseItemTotalPos As Integer
        Dim baseItemCount As Integer
        Dim baseItemSecondPos As Integer

        If pXML.Contains("<BTO") = False Then
            GoTo Done
        End If

        BTOpos = pXML.IndexOf("<BTOConfiguration>")
        ' A missing wrapper (-1), or one at index 0, leaves the item unchanged.
        If BTOpos < 1 Then
            GoTo Done
        End If

        ItemEndPos = pXML.IndexOf("</Item>")
        BTOEndPos = pXML.IndexOf("</BTOConfiguration>")
        ' The search starts at the wrapper's closing tag. If that tag is missing, IndexOf receives
        ' -1 as its start index and throws, and the handler returns the item unchanged.
        baseItemTotalPos = pXML.IndexOf("<ItemTotal>", BTOEndPos)
        baseItemCount = HowMany(pXML, "<ItemTotal>", Nothing, True)

        If baseItemCount > 1 Then
        End If

        ' With no ItemTotal after the bundle, nothing is moved.
        If baseItemTotalPos > 0 Then

            baseItemSecondPos = pXML.IndexOf("</Item>", baseItemTotalPos)
            If baseItemSecondPos > baseItemTotalPos Then
                ' The length covers from the start of ItemTotal through the end of the following
                ' "</Item>".
                ItemBit = Mid(pXML, baseItemTotalPos + 1, baseItemSecondPos - baseItemTotalPos + "</Item>".Length)
                ' Replace removes every copy of the moved text from the remainder, not only the
                ' first one.
                eXML = Left(pXML, BTOpos) & ItemBit & Replace(Mid(pXML, BTOpos + 1), ItemBit, "")
            End If
        End If

done:

        Dim sss As String = "PC Modify XML For Each Order Item Exit " & eXML.Length & " " & pOutReason
        fnDebug(sss, 5, False, True, True, False, False, 100000, 10000000)
        Return eXML
' Outside testing, the error is reported and the item is returned as it stood when the error
' happened.
L2:
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "PC Modify XML For Each Order Item err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Return False
            Resume
        End If
        DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume done

    End Function

    ''' <summary>
    ''' Posts one XML request to pURL with HTTP Basic credentials and returns the reply body as
    ''' text. The result is "" for a 204 reply, for any status other than 200 "OK", and after an
    ''' exception that is not retried. Rate-limit errors, recognised by RateLimitExcededErr in the
    ''' error text, are retried through the retry label.
    ''' </summary>
    Private Function GetURLSingle(ByVal pURL As String, ByVal pRequestXML As String, Optional ByRef pOutReason As String = "") As String

        ' Static, so in testing mode the stop for a skipped update request happens only once per
        ' program run.
        Static Stop1 As Boolean
        Dim n As Integer
        Dim command As String = ""
        Dim StatusMessage As String = ""
        Dim ErrorDesc As String = ""
        Dim StatusCode As String = ""
        Dim ErrorCode As String = ""
        Dim searchResultsXML As String = ""
        Dim urlBase As String = pURL

        On Error GoTo L2

        ' Cleared on entry, so a reason left over from the caller's earlier steps is not mistaken
        ' for this request's failure.
        pOutReason = ""
        Dim RetryCnt As Integer

        Dim logURL As String = Replace(pURL, thePassword, "%password%")
        Dim SS As String = "Get URL Single Entered " & " URL=" & logURL & " xml=" & pRequestXML
        fnDebug(SS, 5, False, True, True, False, False, 100000, 10000000)

        RequestCnt += 1

        ' An empty URL sets the reason but the request still goes ahead. WebRequest.Create then
        ' throws, and the error handler reports it.
        If urlBase = "" Then
            pOutReason = "no url"
        End If

        If MyTesting Then
        End If

        ' The Basic scheme: "user:password" encoded as ASCII and then as Base64.
        Dim up As String = theUsername & ":" & thePassword

        Dim credentials64 As String = Convert.ToBase64String(System.Text.Encoding.ASCII.GetBytes(up))

        Dim bytes() As Byte = System.Text.Encoding.ASCII.GetBytes(up)
        Dim StreamReadObj As Stream = Nothing
' Resume retry comes back here with RetryCnt kept, so the retry count carries across attempts.
retry:
        ' A loop that runs once, so Exit For can jump to the shared exit at L1 when an outcome
        ' comes early.
        For ii As Integer = 1 To 1

            fnDebug("Get URL Single for " & CartProfile & " Store=" & StoreName & " URL=" & logURL & " XML=" & vbCrLf & pRequestXML, 5, False, True, True, False, False, 100000, 10000000)

            command = GetTagData(pRequestXML, "<Command>", 1, "<", ">", 0, 0, 0)

            ' In testing mode with updates switched off, only GetOrders requests are sent. Any
            ' other command returns "", which its callers treat as a failure.
            If MyTesting AndAlso TestingDontUpdate = True Then
                If command <> "GetOrders" Then
                    If Stop1 = False Then
                        Stop1 = True
                        Stop
                    End If
                    searchResultsXML = ""
                    Exit For
                End If
            End If

            Dim Obj_HttpRequest As HttpWebRequest = DirectCast(WebRequest.Create(urlBase), HttpWebRequest)

            ' The explicit Authorization header sends the credentials on the first request.
            ' Credentials alone would wait for the server to ask for them.
            Obj_HttpRequest.Credentials = New NetworkCredential(theUsername, thePassword)

            Obj_HttpRequest.Headers("Authorization") = "Basic " & credentials64
            Obj_HttpRequest.Method = "POST"
            ' ContentLength is the UTF-8 byte count, which matches what StreamWriter writes by
            ' default. Changing the writer's encoding would make the length wrong.
            Obj_HttpRequest.ContentLength = System.Text.Encoding.UTF8.GetByteCount(pRequestXML)

            Obj_HttpRequest.Accept = "application/xml"

            If MyTesting Then
                My.Computer.FileSystem.WriteAllText(Ztemp & "ProductCartRequest.xml", pRequestXML, False)
            End If
            ' Closing the writer flushes and ends the request body, which must happen before
            ' GetResponse is called.
            Dim myStreamWriter As StreamWriter = New StreamWriter(Obj_HttpRequest.GetRequestStream())

            myStreamWriter.Write(pRequestXML)
            myStreamWriter.Close()

            ' GetResponse throws for 4xx and 5xx replies, so those go to L2, and the rate-limit
            ' test there checks the exception text.
            Dim httpResponseX As HttpWebResponse = DirectCast(Obj_HttpRequest.GetResponse(), HttpWebResponse)

            ' Only 200 with the description "OK" goes on to read the body.
            If (httpResponseX.StatusCode = Net.HttpStatusCode.OK) AndAlso httpResponseX.StatusDescription = "OK" Then

            ElseIf httpResponseX.StatusCode = Net.HttpStatusCode.NoContent Then

                Dim SY As String = "Big Commerce Get Order Pages nothing " & CStr(httpResponseX.StatusCode) & " " & httpResponseX.StatusDescription
                fnDebug(SY, 5, False, True, True, False, False, 100000, 10000000)
                httpResponseX.Close()
                Exit For
            Else
                ' Any other status leaves searchResultsXML empty and sets the reason.
                pOutReason = "Response error " & CStr(httpResponseX.StatusCode) & " " & httpResponseX.StatusDescription
                httpResponseX.Close()
                Exit For
            End If

            Dim theTag As String = "<order>"
            n = HowMany(StatusMessage, theTag, Nothing, True)

            StreamReadObj = httpResponseX.GetResponseStream()

            Dim httpResponse As Object = CType(Obj_HttpRequest.GetResponse(), HttpWebResponse)
            Dim streamReader1 As System.IO.StreamReader = Nothing
            ' Reads the whole body as text. The Using blocks close the stream and the reader even
            ' if reading fails.
            Using Stream1 As Stream = httpResponse.GetResponseStream()
                If (Stream1 IsNot Nothing) Then
                    Using streamReader2 As New StreamReader(Stream1)
                        searchResultsXML = streamReader2.ReadToEnd()
                        If MyTesting Then
                            My.Computer.FileSystem.WriteAllText(Ztemp & "ProductCartGetOrdersResponse_" & ii & ".xml", searchResultsXML, False)
                        End If
                    End Using
                End If
            End Using
            httpResponseX.Close()

            If MyTesting Then
                My.Computer.FileSystem.WriteAllText(Ztemp & "ProductCartResponse.xml", searchResultsXML, False)
            End If

            ' These fields are read only for the exit log line. Callers parse the reply
            ' themselves.
            StatusCode = GetTagData(searchResultsXML, "<StatusCode>", 1, "<", ">", 0, 0, 0)
            ErrorCode = GetTagData(searchResultsXML, "<ErrorCode>", 1, "<", ">", 0, 0, 0)
            StatusMessage = GetTagData(searchResultsXML, "<StatusMessage>", 1, "<", ">", 0, 0, 0)
            ErrorDesc = GetTagData(searchResultsXML, "<ErrorDesc>", 1, "<", ">", 0, 0, 0)

        Next

' Shared exit for success, early status exits and handled errors. It updates the request count on
' frmMain.
L1:
        My.Forms.frmMain.lblMsg.Text = "Request cnt=" & CStr(RequestCnt)
        My.Forms.frmMain.lblMsg.Refresh()
        Dim zzz As String = "Get URL Single Exit " & pOutReason & " URL=" & logURL & " StatusCode=" & StatusCode & " ErrorCode=" & ErrorCode & " StatusMessage=" & StatusMessage & " ErrorDesc=" & ErrorDesc
        fnDebug(zzz, 5, False, True, True, False, False, 100000, 10000000)
        Return searchResultsXML
L2:
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "Get URL Single err=" & Ern & " " & Erd
        My.Forms.frmMain.lblMsg.Text = "Request cnt=" & CStr(RequestCnt) & " Retries=" & RetryCnt & " err=" & Erd
        My.Forms.frmMain.lblMsg.Refresh()

        ' A rate-limit error adds one to RetryCnt, sleeps RateLimitExceededSleepMS, and tries
        ' again while RetryCnt is below RateLimitRetryMax. Otherwise the error is reported.
        If Erd.Contains(RateLimitExcededErr) Then
            RetryCnt = RetryCnt + 1
            Dim HHH As String = "Get Customer JSON from SP - Sleeping due to rate limit "
            fnDebug(HHH, 5, False, True, True, False, False, 100000, 10000000)
            If RetryCnt < RateLimitRetryMax Then
                Sleep(RateLimitExceededSleepMS)
                Resume retry
            End If
        End If
        If MyTesting Then
            Stop
        End If
        ' After the report, execution resumes at L1 and returns whatever body had been read,
        ' usually "".
        DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume L1
    End Function

    Private Function XMLReplaces(ByVal pS As String) As String
        ' Turns control characters into two-character escapes: CRLF becomes "\n", a lone LF "\l",
        ' a lone CR "\r" and a tab "\t". CRLF is handled first, so a pair gives one "\n" and not a
        ' "\r" followed by a "\l".
        pS = Replace(Replace(Replace(Replace(pS, Chr(13) & Chr(10), "\n"), Chr(10), "\l"), Chr(13), "\r"), Chr(9), "\t")
        Return pS
    End Function

    ''' <summary>
    ''' Reads the store name, credentials and page size again from the forms for ThisStoreNdx. It
    ''' runs before each download on a store change, and before every flag or stock update.
    ''' </summary>
    Private Function ProductCartHouseKeeper(Optional ByRef pOutReason As String = "") As Boolean

        StoreName = FormMain.cboStoreCurrent.Text

        theUsername = FormStores.txtCartID(ThisStoreNdx).Text
        thePassword = DecodePSWD(FormStores.txtPW(ThisStoreNdx).Text)

        RecordLimit = CInt(Val(FormWebDownload.txtLimitRecords(ThisStoreNdx).Text))

        ' A zero, negative or blank limit becomes 1000.
        If RecordLimit <= 0 Then
            RecordLimit = 1000
        End If

        If FormStores.txtBaseURL(ThisStoreNdx).Text <> "" Then
            ' A base URL containing "[" or "]" is rejected, and the caller stops before sending
            ' anything.
            If FormStores.txtBaseURL(ThisStoreNdx).Text.Contains("[") OrElse FormStores.txtBaseURL(ThisStoreNdx).Text.Contains("]") Then
                pOutReason = "Base URL is invalid. Please correct " & vbCrLf & FormStores.txtBaseURL(ThisStoreNdx).Text
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Marks one order as exported at the gateway. It returns True only when the reply's StatusCode
    ''' is exactly "0". Every failure goes through Done with IsOk still False and the reply text
    ''' kept in pOutResponseXML.
    ''' </summary>
    Public Function ProductCartFlagOrder(ByVal pOrderId As String, Optional ByRef pOutResponseXML As String = "", Optional ByRef pOutReason As String = "") As Boolean

        Dim IsOk As Boolean

        Dim xXml As String = ""
        Dim EC As String = ""
        Dim ED As String = ""
        Dim SM As String = ""
        Dim SC As String = ""
        Dim xML As String = ProductCartMarkOrderExportedXMLCon.Replace("%OrderID%", pOrderId)

        On Error GoTo L1
        pOutReason = ""
        pOutResponseXML = ""

        fnDebug("Product Cart Flag Order entry  order=" & pOrderId, 5, False, True, True, False, False, 100000, 10000000)

        ' Val reads leading digits, so "abc" gives 0 and is rejected, while "12abc" gives 12 and
        ' is accepted.
        If pOrderId = "" OrElse Val(pOrderId) <= 0 Then
            pOutReason = "Blank of invalid order id " & pOrderId
            GoTo Done
        End If

        ' Housekeeping runs on every call, so the credentials match the current ThisStoreNdx even
        ' if no download has run.
        If ProductCartHouseKeeper(pOutReason) = False Then
            pOutReason = CartProfile & " housekeeping failed and cannot flag the order in " & CartProfile & " for store=" & StoreName & " " & pOutReason
            DoErrorsNoReturn(pOutReason, "WARNING" & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            GoTo Done
        End If

        xXml = ProductCartMarkOrderExportedXMLCon.Replace("%OrderID%", pOrderId)
        ' The base URL is taken from FormStores, with %user% and %password% filled in.
        pOutResponseXML = GetURLSingle(FormStores.txtBaseURL(ThisStoreNdx).Text.Replace("%user%", theUsername).Replace("%password%", thePassword), xXml, pOutReason)
        If pOutResponseXML = "" Then
            pOutReason = CartProfile & " Get URL Single failed and cannot flag the order in " & CartProfile & " for store=" & StoreName & " " & pOutReason
            DoErrorsNoReturn(pOutReason, "WARNING" & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            GoTo Done
        End If

        SC = GetTagData(pOutResponseXML, "<StatusCode>", 1, "<", ">", 0, 0, 0)
        EC = GetTagData(pOutResponseXML, "<ErrorCode>", 1, "<", ">", 0, 0, 0)
        SM = GetTagData(pOutResponseXML, "<StatusMessage>", 1, "<", ">", 0, 0, 0)
        ED = GetTagData(pOutResponseXML, "<ErrorDesc>", 1, "<", ">", 0, 0, 0)

        ' A missing StatusCode comes back as "", so an unexpected reply counts as failure.
        IsOk = (SC = "0")

Done:

        Dim sss As String = "Product Cart Flag Order Exit " & IsOk & " " & pOutReason & " order=" & pOrderId & " StatusCode=" & SC & " ErrorCode=" & EC & " StatusMessage=" & SM & " ErrorDesc=" & ED
        fnDebug(sss, 5, False, True, True, False, False, 100000, 10000000)
        Return IsOk

L1:
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "Product Cart Flag Order err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume Done
    End Function

    ''' <summary>
    ''' Sets one item's on-hand quantity at the gateway by item code. It returns True only when
    ''' StatusCode is "0". pReportErr suppresses only the housekeeping message; a failed request is
    ''' always reported with the WARNING level.
    ''' </summary>
    Public Function ProductCartUpdate1Item(ByVal pItemName As String, ByVal pQtyStr As String, Optional ByRef pOutResponse As String = "", Optional ByRef pOutMessage As String = "", Optional pReportErr As Boolean = True, Optional ByVal pErrorLevelStr As String = "WARNING", Optional ByRef pOutReason As String = "") As Boolean

        Dim IsOk As Boolean
        Dim EC As String = ""
        Dim ED As String = ""
        Dim SM As String = ""
        Dim SC As String = ""

        ' The name is escaped for XML and the quantity is inserted as it is given.
        Dim xML As String = Replace(Replace(ProductCartInventoryUpdateXMLCon, "%itemname%", System.Security.SecurityElement.Escape(pItemName)), "%qtyoh%", pQtyStr)

        On Error GoTo L1
        pOutReason = ""
        pOutResponse = ""
        pOutMessage = ""

        fnDebug("Product Cart Update 1 Item entry  order=" & pItemName & " qty=" & pQtyStr, 5, False, True, True, False, False, 100000, 10000000)

        If pItemName = "" Then
            pOutReason = "Blank of invalid item name "
            GoTo Done
        End If

        ' IsNumeric accepts values such as "-2" and "3.5", and these are sent as written.
        If IsNumeric(pQtyStr) = False Then
            pOutReason = "Blank of invalid quantity "
            GoTo Done
        End If

        If ProductCartHouseKeeper(pOutReason) = False Then
            pOutReason = CartProfile & " housekeeping failed and cannot update qty the item (" & pItemName & ") in " & CartProfile & " for store=" & StoreName & " " & pOutReason
            If pReportErr = True Then
                DoErrorsNoReturn(pOutReason, pErrorLevelStr & vbTab & vbTab & vbTab & pItemName & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            End If
            GoTo Done
        End If

        ' Uses the FormStores base URL with %user% and %password% filled in.
        pOutResponse = GetURLSingle(FormStores.txtBaseURL(ThisStoreNdx).Text.Replace("%user%", theUsername).Replace("%password%", thePassword), xML, pOutReason)

        If pOutResponse = "" Then
            pOutReason = CartProfile & " Get URL Single failed and cannot update item qty the item (" & pItemName & ") in " & CartProfile & " for store=" & StoreName & " " & pOutReason
            DoErrorsNoReturn(pOutReason, "WARNING" & vbTab & vbTab & vbTab & pItemName & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            GoTo Done
        End If

        SC = GetTagData(pOutResponse, "<StatusCode>", 1, "<", ">", 0, 0, 0)
        EC = GetTagData(pOutResponse, "<ErrorCode>", 1, "<", ">", 0, 0, 0)
        SM = GetTagData(pOutResponse, "<StatusMessage>", 1, "<", ">", 0, 0, 0)
        ED = GetTagData(pOutResponse, "<ErrorDesc>", 1, "<", ">", 0, 0, 0)

        ' As in ProductCartFlagOrder, any StatusCode other than "0", including a missing one,
        ' returns False.
        IsOk = (SC = "0")

Done:

        Dim sss As String = "Product Cart Update 1 Item Exit " & IsOk & " " & pOutReason & " item=" & pItemName & " StatusCode=" & SC & " ErrorCode=" & EC & " StatusMessage=" & SM & " ErrorDesc=" & ED
        fnDebug(sss, 5, False, True, True, False, False, 100000, 10000000)
        Return IsOk

' Outside testing, the error is reported and IsOk stays False.
L1:
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "Product Cart Update 1 Item err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume Done
    End Function

    ''' <summary>
    ''' Parses the store's accepted status text, such as "PAYMENT=PAID,AUTHORIZED;SHIP=SHIPPED",
    ''' into thePayStatus and theShippedStatus, which doXMLReplaces sends with every page request.
    ''' Any invalid part gives one combined error message and a False result. Codes that passed the
    ''' check before an error are kept.
    ''' </summary>
    Public Function CheckRequirementsProductCart(ByRef MyAccptCodes As String, ByRef ucMyAccptCodes As String, Optional ByRef pOutReason As String = "") As Boolean

        Dim n As Integer
        Dim Ok As Boolean
        Dim i As Integer

        On Error GoTo L1
        pOutReason = ""

        Dim storesHidden As Boolean
        Dim x2 As Integer

        ' Uppercased so the entries match the uppercase keyword and status arrays.
        MyAccptCodes = UCase(FormStores.txtOrderStatusCodesAccept(ThisStoreNdx).Text)
        ucMyAccptCodes = UCase(MyAccptCodes)

        ' Cleared first, so a previous store's filters never carry over.
        thePayStatus = ""
        theShippedStatus = ""
        Dim myStatusCodes() As String
        Dim timeStampStatusCodes() As String

        Dim se As String = ""
        Dim checkA As String

        ' Only ";" separates entries here. An entry is trimmed, and each side of its "=" is
        ' trimmed too.
        myStatusCodes = Split(MyAccptCodes, ";")

        For n = 0 To myStatusCodes.Length - 1
            myStatusCodes(n) = Trim(myStatusCodes(n))
        Next
        For Each pStatus As String In myStatusCodes
            If pStatus <> "" Then

                timeStampStatusCodes = pStatus.Split(CChar("="))
                ' look for = sign
                For n = 0 To timeStampStatusCodes.Length - 1
                    timeStampStatusCodes(n) = Trim(timeStampStatusCodes(n))
                Next
                ' Each entry needs exactly one "=". "PAYMENT" alone, or "PAYMENT=A=B", is
                ' rejected.
                If timeStampStatusCodes.Length <> 2 Then
                    se = se & "Invalid number of equal signs " & pStatus & vbCrLf
                Else
                    ' The keyword before "=" must be PAYMENT or SHIP.
                    i = Array.IndexOf(ProductCartStatusTypesAR, timeStampStatusCodes(0))
                    If i < 0 Then
                        se = se & "Invalid number of equal signs " & pStatus & vbCrLf
                    Else
                        ' valid condition
                        checkA = timeStampStatusCodes(1)

                        ' Codes inside an entry are split on "," but not trimmed, so in "PAID,
                        ' AUTHORIZED" the second code " AUTHORIZED" is rejected.
                        Dim cAR() As String = Split(checkA, ",")

                        ' Any keyword other than PAYMENT is SHIP at this point, because the
                        ' keyword check above already passed.
                        If timeStampStatusCodes(0) = "PAYMENT" Then
                            For x2 = 0 To cAR.Length - 1
                                ' legal payment code
                                n = Array.IndexOf(ProductCartOrderPaymentStatusesAR, cAR(x2))
                                If n < 0 Then
                                    se = se & "Invalid Payment Status " & cAR(x2)
                                    Continue For
                                End If
                                ' Codes pile up across entries: "PAYMENT=PAID;PAYMENT=VOIDED"
                                ' gives "PAID", and then the second entry makes it "PAID,VOIDED".
                                thePayStatus = thePayStatus & cAR(x2) & ","
                            Next
                            ' Drops the single trailing comma, so "PAID,AUTHORIZED," becomes
                            ' "PAID,AUTHORIZED".
                            If thePayStatus?.EndsWith(",") Then
                                thePayStatus = Left(thePayStatus, thePayStatus.Length - 1)
                            End If
                        Else
                            For x2 = 0 To cAR.Length - 1
                                ' legal shipment code
                                n = Array.IndexOf(ProductCartOrderShipStatusesAR, cAR(x2))
                                If n < 0 Then
                                    se = se & "Invalid Shipment Status " & cAR(x2)
                                    Continue For
                                End If
                                theShippedStatus = theShippedStatus & cAR(x2) & ","
                            Next
                            If theShippedStatus?.EndsWith(",") Then
                                theShippedStatus = Left(theShippedStatus, theShippedStatus.Length - 1)
                            End If
                        End If
                    End If
                End If
            End If

        Next

        ' All problems are collected into se first, so the user sees every bad entry in one
        ' message.
        If se <> "" Then
            pOutReason = "The Following are errors:" & vbCrLf & se
            DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            GoTo Done
        Else
            Ok = True
        End If

Done:
        ' On failure the reason is put in front of whatever the main label already shows.
        If Ok = False Then
            FormMain.lblMsg.Text = "Failed " & pOutReason & " " & FormMain.lblMsg.Text
        End If

        Dim yyy As String = "Check Requirements ProductCart Exit " & Ok & " " & pOutReason
        fnDebug(yyy, 5, False, True, True, False, False, 100000, 10000000)
        Return Ok
L1:
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "Check Requirements ProductCart Err=" & Ern & " " & Erd & " " & WhereAT
        ' For error 5 while frmStores is visible, the form is hidden and Resume runs the failing
        ' statement again. storesHidden allows this only once per call.
        If Ern = 5 AndAlso frmStores.Visible AndAlso FormStoresIsFrmStores AndAlso Not storesHidden Then
            storesHidden = True
            fnDebug(pOutReason, 5, False, True, True, False, False, 100000, 10000000)
            frmStores.Visible = False
            Resume
        End If
        If MyTesting Then
            Stop
            Resume
        End If
        ' Outside testing, the user is warned that output may be wrong. Ok becomes True unless
        ' retB is 2 (MsgBoxResult.Cancel), so the caller can go on after a handled error.
        pOutReason = pOutReason & vbCrLf & vbCrLf & "You may continue but output may be incorrect" & vbCrLf
        DoErrorsNoReturnCancelStop(pOutReason, "ERROR" & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        If retB <> MsgBoxResult.Cancel Then
            Ok = True
        End If
        Resume Done
    End Function

End Module
