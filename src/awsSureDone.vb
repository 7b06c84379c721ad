Imports System.IO
Imports System.Net
Imports Newtonsoft.Json.Linq
Imports VelmeLor.OSCommon

''' <summary>
''' Module fields carry state between calls. SureDoneHouseKeeper fills APIKEY, APIUser, StoreName
''' and the file-name timestamp, and both SureDoneAPIGet and SureDoneDoUpload1Item call it first and
''' rely on those values. A download runs SureDoneAPIGet, which picks the awaiting or shipped
''' status, then SureDoneGetOrderPages, which gets the range clause from GetURLParms and fetches
''' pages until one holds no orders. The page counters, SaveOrdNo and MyJSONBlockStr are rewritten
''' on every page, so the string routines further down read whatever the latest page left in them.
''' </summary>
Module awsSureDone

    ''' <summary>
    ''' Latched the first time the no-update testing path of SureDoneDoUpload1Item runs, so later
    ''' items in the same session skip the debugger break.
    ''' </summary>
    Private TestingReturnSwt As Boolean
    ''' <summary>
    ''' Set by SureDoneAPIGet from the first accept code or status entry. GetURLParms turns them
    ''' into a shipdate clause compared with the literal 0000-00-00: equal for awaiting, greater for
    ''' shipped.
    ''' </summary>
    Dim DoAwaiting As Boolean
    Dim DoShipped As Boolean
    ''' <summary>
    ''' Key names for the per-order item fields. The NoFrame forms are used as bare JObject and
    ''' GetJsonVal keys. Their values hold one entry per item, split on *.
    ''' </summary>
    Private Const itemsCon As String = """items"":"""
    Private Const otemsNoFrameCon As String = "items"
    Private Const pricesNoFrameCon As String = "prices"
    Private Const pricesCon As String = """prices"":"""
    Private Const qtysNoFrameCon As String = "qtys"
    Private Const qtysCon As String = """qtys"":"""

    ''' <summary>
    ''' Text that closes an order whose item object is empty. It is searched for and swapped for one
    ''' of the placeholder arrays below, so every order carries at least one item.
    ''' </summary>
    Private Const ItemArrayNullCon As String = """item"":{}}"
    ''' <summary>
    ''' One-element placeholder item array with order_qty 1 and order_price 0. When the cart-default
    ''' option is on and the order lists exactly one item, that item's sku, quantity and price are
    ''' substituted in before use.
    ''' </summary>
    Private Const DummyItemArray As String = """item"":[{""guid"":""00ItemUnknownToSD"",""order_qty"":1,""order_price"":0,""sku"":""00ItemUnknownToSD""}]}"
    Private Const DummyItemArrayNonArray As String = """item"":[{""guid"":""00ItemUnknownToSD"",""order_qty"":1,""order_price"":0,""sku"":""00ItemUnknownToSD""}]}"
    ''' <summary>
    ''' The same placeholder in numbered-object form, keyed by "0" instead of being an array. The
    ''' per-order item routine looks for it to decide whether to rebuild the placeholder from the
    ''' order's own item fields.
    ''' </summary>
    Private Const DummyItemArrayRaw As String = """item"":{""0"":{""guid"":""00ItemUnknownToSD"",""order_qty"":1,""order_price"":0,""sku"":""00ItemUnknownToSD""}}}"
    ''' <summary>
    ''' Set when the order being reworked is the last of its block, either at MaxOrdersPerBlock or
    ''' when the slice matches the leading text of the page's last oid. It only relaxes the
    ''' bracket-balance checks made in testing.
    ''' </summary>
    Dim DoingLastOrder As Boolean
    Dim MyTestingSDWrites As Boolean
    ''' <summary>
    ''' Holds the single order slice currently being reworked. The item routine compares it with the
    ''' last oid's leading text to tell whether this is the block's final order.
    ''' </summary>
    Dim MyJSONOrderStr As String
    ''' <summary>
    ''' 1-based position of the order being reworked within its page. It is -9 before any page is
    ''' processed.
    ''' </summary>
    Dim SaveOrdNo As Integer
    ''' <summary>
    ''' TotalOrderCnt sums the oid counts of all pages and TotalBlockCnt counts the pages read. Both
    ''' are reset at the start of SureDoneGetOrderPages.
    ''' </summary>
    Dim TotalOrderCnt As Integer
    Dim TotalBlockCnt As Integer
    Private Const OpnCurlyBrace As String = "{"
    Private Const ClsCurlyBrace As String = "}"
    Private Const OpnSqBracket As String = "["
    Private Const ClsSqBracket As String = "]"
    Private Const SureDoneCloseCon As String = "close"
    Private Const SureDoneOpenCon As String = "open"

    ' Interesting PArms
    Private Const SureDoneAuthenticateURLCon As String = "https://api.suredone.com/v1/auth"
    ''' <summary>
    ''' Default base for order downloads. SureDoneDoUpload1Item also derives the item edit endpoint
    ''' from it by replacing the /orders segment.
    ''' </summary>
    Public Const SureDoneAPIGetOrdersURLCon As String = "https://api.suredone.com/v1/orders"
    Private Const SureDoneUpdateItemURLCon As String = "https://api.suredone.com/v1/editor/items/edit/$id"

    Private Const SureDoneProductQeuryURLCon As String = "https://api.suredone.com/v1/editor/items/$id"
    Public Const SureDoneLoginURLCon As String = "www.[yourstorename].MySureDone.com"

    ''' <summary>
    ''' Only appears in SureDoneAPIGet's exit log. It is set to None before post-download
    ''' processing.
    ''' </summary>
    Private SureDonePageNoStr As String
    Public SureDoneDoingStatuesUpdateDate As Boolean
    Public SureDoneDoingStatus As Boolean
    Public SureDoneDoingDates As Boolean
    Public SureDoneDatesAR() As String
    Public Const SureDoneFilterAcceptEn As Short = 0
    Private Const x As String = ""
    Private SureDonePasswordMD5 As String
    Private SureDoneToken As String
    Private Const URLPageCon As String = "page=%page%"
    Private Const ULRRequestOrdersCon As String = "/admin/orders.xml"
    Private Const URLStartCon As String = "https://%DevlKey%:%pswd%@%store%.mySureDone.com"
    Private URLRequestOrders As String
    Private URLStart As String
    Public Const SureDonePossibleParmsCon As String = "created_at_min,created_at_max,financial_status,fulfillment_status,limit,page,since_id,updated_at_min,updated_at_max"

    ''' <summary>
    ''' Filled from the main form's store combo when the module is first touched.
    ''' SureDoneHouseKeeper refreshes it on every call, so page requests, labels and raw-page file
    ''' names use the current store.
    ''' </summary>
    Private StoreName As String = FormMain.cboStoreCurrent.Text

    ''' <summary>
    ''' Timestamp suffix for the import file name. SureDoneHouseKeeper fills it and leaves it blank
    ''' in testing, so test runs reuse one file name.
    ''' </summary>
    Dim DateTime4FFn As String = ""
    Dim JSONOrderBlockStrAR() As String = Nothing
    Private JSONOrderOIDCon As String = "{""oid"":"""
    Dim MyTestingCheckBraces As Boolean = False
    Dim MyTestingCheckBrackets As Boolean = False
    Dim JsonRAWItemArrayCon As String = """item"":{"
    Dim JSONItemArrayCon As String = """item"":["
    Dim MyJSONBlockStr As String = ""
    ''' <summary>
    ''' Order position treated as the last of a block. It matches the default record limit of 50
    ''' that SureDoneAPIGet writes into a blank limit box.
    ''' </summary>
    Dim MaxOrdersPerBlock As Integer = 50
    Private SaveJSONStr As String = ""
    ''' <summary>
    ''' Order ending used when the item object is empty and another order follows. The block slicer
    ''' uses it instead of the usual end marker when it comes first.
    ''' </summary>
    Private SDOrderEndAltNoItemStr As String = """item"":{}},"
    Private SDOrderUnique As String = ""
    ''' <summary>
    ''' Filled by SureDoneHouseKeeper. APIKEY also becomes SureDoneKey and the token header of both
    ''' the download and the stock update.
    ''' </summary>
    Dim APIKEY As String = ""
    Dim APIUser As String = ""
    Dim APIPW As String = ""
    ''' <summary>
    ''' Two-slot arrays, index 0 and 1. DoSureDoneFilters writes slot pWhich, and SureDoneAPIGet
    ''' reads only slot 0 of the status array.
    ''' </summary>
    Public SureDoneStatusAR(1) As String
    Public SureDoneShippingStatusAR(1) As String
    Public SureDonePaymentStatusAR(1) As String
    Public SureDoneCheckOutStatusAR(1) As String
    Public SureDoneOrderStateAR(1) As String
    Private SureDoneBaseURLCon As String = "https://api.SureDone.com/v1/"
    Private SureDoneKey As String = "YOUR_SUREDONE_API_KEY"

    ''' <summary>
    ''' Loads the current store's credentials from the store form into APIKEY and APIUser, resets
    ''' the parameter keyword arrays and builds the run timestamp. It returns True only when both
    ''' key and user are non-blank; otherwise pOutReason names the store. An exception is reported
    ''' through the dialog helper and leaves the result False.
    ''' </summary>
    Private Function SureDoneHouseKeeper(Optional ByRef pOutReason As String = "") As Boolean
        Dim ExpireMinutes As Integer = 0
        Dim arraySize As Integer = 0
        Dim i As Integer = 0
        Dim PageNo As Integer = 0
        Dim OrderCnt As Integer = 0
        Dim PSWD As String = ""
        Dim NextOrderCon As String = ""
        Dim NextOrderCon2 As String = ""
        Dim NextOrderCon3 As String = ""
        Dim NextOrderCon4 As String = ""
        Dim nextOrderCon5 As String = ""

        pOutReason = ""
        Try
            fnDebug("Sure Done House Keeper Entered ", 5, False, True, True, False, False, 100000, 10000000L)
            StoreName = FormMain.cboStoreCurrent.Text

            ' ReDim without Preserve leaves two empty keyword slots and a value array with the
            ' same bound, discarding any earlier parameters.
            ReDim CommonFields.possibleParmKeyWordsAR(1)
            ReDim CommonFields.possibleParmValAR(UBound(CommonFields.possibleParmKeyWordsAR))
            Dim AuthCode As String = Trim(FormStores.txtAuthCode(ThisStoreNdx).Text)
            ' GetAuthCode turns the stored auth text into the token used in the request headers. A
            ' blank result fails the check below.
            APIKEY = GetAuthCode(AuthCode, -2, -4, "")
            APIUser = Trim(FormStores.txtCartID(ThisStoreNdx).Text)

            PSWD = DecodePSWD(Trim(FormStores.txtCartID(ThisStoreNdx).Text))
            If APIUser = "" Then
                If PSWD <> "" Then
                    APIUser = PSWD
                End If
            End If
            ' A suffix in the form _yyyyMMdd_HHmmss keeps each run's import file distinct. In
            ' testing it is cleared just below.
            DateTime4FFn = "_" & Format(Now(), "yyyyMMdd_HHmmss")

            If MyTesting Then DateTime4FFn = ""

            ' Both values must be non-blank. A blank key or a blank user gives False with a reason
            ' naming StoreName.
            SureDoneHouseKeeper = ((APIKEY <> "" AndAlso APIUser <> ""))
            If Not SureDoneHouseKeeper Then
                pOutReason = "API Key or User is blank for store=" & StoreName
            End If

        Catch ex As Exception
            Ern = Err.Number
            Erd = ex.Message
            ' The inner exception message is appended when there is one, so the dialog and the
            ' caller's label show the underlying cause.
            pOutReason = "SureDone HouseKeeper Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then
                pOutReason = pOutReason & " " & ex.InnerException.Message
            End If
            Dim st As String = Microsoft.VisualBasic.Right(ex.StackTrace, 20)
            If MyTesting Then Debugger.Break()
            DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try
        fnDebug("Sure Done House Keeper Exit " & SureDoneHouseKeeper & " " & pOutReason & " DDFEF" & Left(APIKEY, 3) & Right(APIKEY, 3) & "ZEV", 5, False, True, True, False, False, 100000, 10000000L)
    End Function

    ''' <summary>
    ''' Inserts /search before the first /orders segment unless the URL already contains /search. If
    ''' /orders is missing, or sits at index 0, the URL comes back unchanged with pOutReason set,
    ''' and every caller treats that as failure.
    ''' </summary>
    Private Function SureDoneAddSearchToURL(ByVal pURL As String, Optional ByRef pOutReason As String = "") As String
        Dim Ndx As Integer
        pOutReason = ""
        Dim s As String = pURL

        If Not pURL.Contains("/search") Then
            Ndx = pURL.IndexOf("/orders")
            If Ndx <= 0 Then
                pOutReason = "Need to add /search but /orders not found in url " & pURL
            Else
                ' IndexOf is 0-based while Left and Mid are 1-based. Example: in x/v1/orders,
                ' /orders is at index 4, Left gives x/v1 and Mid from 5 gives /orders, so the
                ' result is x/v1/search/orders.
                s = Left(pURL, Ndx) & "/search" & Mid(pURL, Ndx + 1)
                Ndx = Ndx
            End If
        End If
        If pOutReason <> "" Then
            fnDebug("Sure Done Add SEarch To ULR " & s & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        End If
        SureDoneAddSearchToURL = s
    End Function

    ''' <summary>
    ''' Turns the download option chosen on the store's download tab into query text. The status,
    ''' last-ID and last-order clauses are appended to pURL itself, while the range and date options
    ''' build Parms2Add for the caller to append. pParmSep comes back as &amp; once sort=oid is
    ''' added, so the caller's page= joins correctly. The result is True on success; a validation
    ''' failure jumps to the exit with pOutReason set and returns False.
    ''' </summary>
    Private Function GetURLParms(ByRef Parms2Add As String, ByRef pURL As String, ByRef OutPath As String, Optional ByRef pParmSep As String = "?", Optional ByVal pURLSep As String = "", Optional ByVal pDoing As String = "", Optional ByRef pOutReason As String = "")
        Dim GMTAdj As Boolean
        Dim Ndx As Integer = 0
        Dim Ndx2 As Integer = 0
        Dim PageInPathNdx As Integer = 0
        Dim PageNoInPath As Integer = 0
        Dim TotalPages As Integer = 0
        Dim NextOrderCon As String = ""
        Dim NextOrderCon2 As String = ""
        Dim SaveJSONStr As String = ""
        Dim OIDAfter As String = ""
        Dim OIDBefore As String = ""
        Dim sqlToAdd As String = ""

        On Error GoTo ErrRtn
        GetURLParms = False
        ' This local x hides the module constant of the same name. The T in the pattern is not a
        ' .NET format specifier, so it is copied literally between date and time.
        Dim x As String = "yyyy-MM-ddTHH:mm:ss"
        ' Sure Done Base URL becomes the pURL page number added here
        'https://api.suredone.com/v1/orders/awaiting

        ' Sample - https://api.suredone.com/v1/orders/shipped?q=date%3A%3E%3D1504239600+date%3A%3C%3D1504239600&sort=oid

        ' Sample - https://api.suredone.com/v1/orders/awaiting?q="oid:>2870+oid:<=3015"&sort=oid

        ' 8 P) https://api.suredone.com/v1/orders/awaiting/search&q=oid%3A%3E%3D6611+oid%3A%3C%3D9144&sort=oid

        ' Sample - 2
        '   https://api.suredone.com/v1/orders/search?page=1&bulk=0&filters[dateordercreatedbefore]=2017-09-01-00:00&filters[dateordercreatedafter]=2017-08-01-00:00&sort=postdate&o=d

        If pURLSep = "" OrElse pURLSep = " " Then pURLSep = "/"

        ' https://api.suredone.com/v1/orders/shipped?q=shipdate%3A%3E%3D1490591520&sort=oid

        If DoShipped Then
            ' Shipped orders have a shipdate after the literal 0000-00-00. The separator then
            ' becomes a space, so the next clause joins this one inside the same path segment.
            pURL &= pURLSep & "shipdate:>0000-00-00"
            pURLSep = " "
        ElseIf DoAwaiting Then ' Where do I indicate to get all orders between?
            ' Awaiting orders still carry the literal 0000-00-00 shipdate.
            pURL &= pURLSep & "shipdate:=0000-00-00"
            pURLSep = " "
        Else
            ' With no status clause, the next clause starts a new path segment.
            pURLSep = "/"
        End If

        ' The option tests run in this order as an ElseIf chain, so if more than one box were
        ' checked only the first match would count.
        If FormWebDownload.optNoParms(ThisStoreNdx).Checked Then
            ' done already at top
            Ndx = Ndx
        ElseIf FormWebDownload.optLastID(ThisStoreNdx).Checked Then

            ' 8 P) https://api.suredone.com/v1/orders/awaiting/search&q=oid%3A%3E%3D6611+oid%3A%3C%3D9144&sort=oid 

            pURL = SureDoneAddSearchToURL(pURL, pOutReason)
            ' An empty URL or any reason from the /search insert ends the function with False.
            If pURL = "" OrElse pOutReason <> "" Then
                GoTo gg
            End If
            FormWebDownload.txtLastOrderID(ThisStoreNdx).Text = Trim(FormWebDownload.txtLastOrderID(ThisStoreNdx).Text)
            OIDAfter = FormWebDownload.txtLastOrderID(ThisStoreNdx).Text
            ' A non-numeric last ID always returns False here, whatever the prompt answer, and
            ' SureDoneGetOrderPages then stops.
            If Not IsNumeric(OIDAfter) Then
                pOutReason = "oid's must be numeric"
                DoErrorsNoReturnCancelStop(pOutReason, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                GoTo gg
            End If

            ' Example: with shipped status and last ID 100, the path ends in shipdate:>0000-00-00
            ' oid:>100, the two clauses joined by the space set earlier. The caller later adds
            ' sort=oid because Parms2Add is still empty.
            pURL &= pURLSep & "oid:>" & OIDAfter

            pURLSep = "/"

        ElseIf FormWebDownload.optLastOrder(ThisStoreNdx).Checked Then

            FormWebDownload.txtLastOrder(ThisStoreNdx).Text = Trim(FormWebDownload.txtLastOrder(ThisStoreNdx).Text)
            pURL = SureDoneAddSearchToURL(pURL, pOutReason)
            If pURL = "" OrElse pOutReason <> "" Then
                GoTo gg
            End If

            ' 8 i) https://api.suredone.com/v1/orders/search&q=oid%3A%3E%3D6611+oid%3A%3C%3D9144&sort=oid

            OIDAfter = FormWebDownload.txtLastOrder(ThisStoreNdx).Text
            ' A purely numeric value is unusual because this field holds marketplace order
            ' numbers. The user must answer Yes to continue; any other answer returns False.
            If IsNumeric(OIDAfter) Then
                pOutReason = "Order (number) is usually marketplace-number. Continue anyway?"
                DoErrorsNoReturnCancelStop(pOutReason, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                If retB <> MsgBoxResult.Yes Then
                    GoTo gg
                End If
            End If
            ' Only orders strictly after the entered one are requested.
            pURL &= pURLSep & "order:>" & OIDAfter
            pURLSep = "/"

        ElseIf FormWebDownload.optOrderRange(ThisStoreNdx).Checked Then

            FormWebDownload.txtFromOrder(ThisStoreNdx).Text = Trim(FormWebDownload.txtFromOrder(ThisStoreNdx).Text)
            FormWebDownload.txtToOrder(ThisStoreNdx).Text = Trim(FormWebDownload.txtToOrder(ThisStoreNdx).Text)
            ' A numeric value in either bound triggers the same Yes-to-continue prompt.
            If IsNumeric(FormWebDownload.txtFromOrder(ThisStoreNdx).Text) _
            OrElse IsNumeric(FormWebDownload.txtToOrder(ThisStoreNdx).Text) Then
                pOutReason = "Order (number) is usually marketplace-number. Continue anyway"
                DoErrorsNoReturnCancelStop(pOutReason, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                If retB <> MsgBoxResult.Yes Then
                    GoTo gg
                End If
            End If

            pURL = SureDoneAddSearchToURL(pURL, pOutReason)
            If pURL = "" OrElse pOutReason <> "" Then
                GoTo gg
            End If
            ' 8 i) https://api.suredone.com/v1/orders/search&q=oid%3A%3E%3D6611+oid%3A%3C%3D9144&sort=oid 

            If Not pURL.EndsWith("/") Then
                ' A leading slash is added only when the URL does not already end in one.
                Parms2Add = "/"
            End If
            Parms2Add &= "order:>=" & FormWebDownload.txtFromOrder(ThisStoreNdx).Text
            If Trim(FormWebDownload.txtToOrder(ThisStoreNdx).Text) <> "" Then
                ' The upper bound is optional. Example: from A100 to A200 on a URL without sort
                ' gives /order:>=A100+order:<=A200?sort=oid.
                Parms2Add &= "+order:<=" & FormWebDownload.txtToOrder(ThisStoreNdx).Text
            End If
            If Not pURL.Contains("sort=") Then
                Parms2Add &= pParmSep & "sort=oid"
                pParmSep = "&"
            End If
        ElseIf FormWebDownload.optIDRange(ThisStoreNdx).Checked Then
            ' 8 P) https://api.suredone.com/v1/orders/awaiting/search&q=oid%3A%3E%3D6611+oid%3A%3C%3D9144&sort=oid
            Ndx = Ndx

            FormWebDownload.txtFromOrderID(ThisStoreNdx).Text = Trim(FormWebDownload.txtFromOrderID(ThisStoreNdx).Text)
            FormWebDownload.txtToOrderID(ThisStoreNdx).Text = Trim(FormWebDownload.txtToOrderID(ThisStoreNdx).Text)
            OIDAfter = FormWebDownload.txtFromOrderID(ThisStoreNdx).Text
            OIDBefore = FormWebDownload.txtToOrderID(ThisStoreNdx).Text
            ' Blank bounds pass this test; any non-blank bound that is not numeric stops with
            ' False.
            If (OIDAfter <> "" AndAlso Not IsNumeric(OIDAfter)) OrElse (OIDBefore <> "" AndAlso Not IsNumeric(OIDBefore)) Then
                pOutReason = "oid's must be numeric"
                DoErrorsNoReturnCancelStop(pOutReason, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                GoTo gg
            End If

            ' Val compares the numbers, so a from of 9 and a to of 10 pass, where a string compare
            ' would reverse them. A reversed range only shows a label message and returns False;
            ' a blank to is no bound and is not compared.
            If OIDBefore <> "" AndAlso Val(OIDAfter) > Val(OIDBefore) Then
                pOutReason = "OID from (" & OIDAfter & ") > to " & OIDBefore & ")"
                LabelUpdate(FormWebDownload.lblMsg, pOutReason, True, False, 5)
                GoTo gg
            End If
            ' The same /search insert as SureDoneAddSearchToURL, done inline. A missing /orders
            ' returns False.
            If Not pURL.Contains("/search") Then
                Ndx = pURL.IndexOf("/orders")
                If Ndx <= 0 Then
                    pOutReason = "Need to add /search but /orders not found in url " & pURL
                    GoTo gg
                Else
                    SaveJSONStr = pURL
                    pURL = Left(SaveJSONStr, Ndx) & "/search" & Mid(SaveJSONStr, Ndx + 1)
                    Ndx = Ndx
                End If
            End If

            Parms2Add = ""
            If Not pURL.EndsWith("/") Then
                Parms2Add = "/"
            End If
            ' Example: from 6611 and to 9144 give /oid:>=6611+oid:<=9144, followed by ?sort=oid
            ' when the URL has no sort yet.
            Parms2Add = Parms2Add & "oid:>=" & OIDAfter
            If OIDBefore <> "" Then
                Parms2Add = Parms2Add & "+oid:<=" & OIDBefore
            End If
            If Not pURL.Contains("sort=") Then
                Parms2Add &= pParmSep & "sort=oid"
                pParmSep = "&"
            End If

        ElseIf FormWebDownload.optLastOrderDate(ThisStoreNdx).Checked Then '  Greater than this

            ' https://api.suredone.com/v1/orders/awaiting/searchq?date%3A%3E%3D1504239600+date%3A%3C%3D1504316400

            GMTAdj = FormWebDownload.chkLastDateIsGMT(ThisStoreNdx).Checked OrElse frmStoresAdvanced.chkStoreTimeIsGMT(ThisStoreNdx).Checked

            ' The date comes from one picker and the time from another. Adding the second's time
            ' of day to the first's date merges them into one value.
            DT1 = FormWebDownload.dtpFromLast(ThisStoreNdx).Value.Date + FormWebDownload.dtpFromLastTime(ThisStoreNdx).Value.TimeOfDay
            ' DT2 is GetStoreTime's result for that value. GMTAdj is set when either the download
            ' tab or the advanced store tab marks store times as GMT.
            DT2 = GetStoreTime(DT1, GMTAdj)               ' Start Date

            pURL = SureDoneAddSearchToURL(pURL, pOutReason)
            If pURL = "" OrElse pOutReason <> "" Then
                GoTo gg
            End If

            ' A slash is added only when the URL does not end in one and no status clause came
            ' before. The separator is then cleared so the clause follows the slash directly;
            ' after a status clause the space joins them instead.
            If Not pURL.EndsWith("/") AndAlso pURLSep <> " " Then
                Parms2Add = "/"
                pURLSep = ""
            End If
            If FormWebDownload.chkLastDateIsGMT(ThisStoreNdx).Checked Then
                ' The upper bound is always the end of the current day, because the digits
                ' 23:59:59 in the pattern are copied literally. With the GMT box checked, both
                ' bounds are converted to UTC first.
                Parms2Add &= pURLSep & "date:>=" & Format(DT2.ToUniversalTime, x) & "+date:<=" & Format(Now.ToUniversalTime, "yyyy-MM-ddT23:59:59")
            Else
                Parms2Add &= pURLSep & "date:>=" & Format(DT2, x) & "+date:<=" & Format(Now, "yyyy-MM-ddT23:59:59")
            End If
            pURLSep = " "
            If Not pURL.Contains("sort=") Then
                Parms2Add &= pParmSep & "sort=oid"
                pParmSep = "&"
            End If
            Ndx = Ndx

        ElseIf FormWebDownload.optDateRange(ThisStoreNdx).Checked Then
            ' Only the date part of the From picker is kept, so the start bound is always
            ' midnight, sent in UTC form.
            DT1 = CDate(Format(FormWebDownload.dtpFrom(ThisStoreNdx).Value, "yyyy-MM-ddT00:00:00"))

            ' Always add store ttime
            DT2 = GetStoreTime(DT1, GMTAdj)               ' Start Date

            pURL = SureDoneAddSearchToURL(pURL, pOutReason)
            If pURL = "" OrElse pOutReason <> "" Then
                GoTo gg
            End If

            If Not pURL.EndsWith("/") AndAlso pURLSep <> " " Then
                Parms2Add = "/"
                pURLSep = ""
            End If
            Parms2Add &= pURLSep & "date:>=" & Format(DT2.ToUniversalTime, "yyyy-MM-ddT00:00:00")
            pURLSep = ""
            ' The upper bound is added only when To is not earlier than From. Otherwise the range
            ' has no end.
            If FormWebDownload.dtpTo(ThisStoreNdx).Value >= FormWebDownload.dtpFrom(ThisStoreNdx).Value Then
                ' The end bound is 23:59:59 on the To day. Only this bound follows the GMT box;
                ' the start bound is always converted.
                DT1 = CDate(Format(FormWebDownload.dtpTo(ThisStoreNdx).Value, "MM/dd/yyyy") & " 23:59:59")
                DT2 = GetStoreTime(DT1, GMTAdj)

                If FormWebDownload.chkLastDateIsGMT(ThisStoreNdx).Checked Then
                    Parms2Add &= pURLSep & "+date:<=" & Format(DT2.ToUniversalTime, "yyyy-MM-ddT23:59:59")
                Else
                    Parms2Add &= pURLSep & "+date:<=" & Format(DT2, "yyyy-MM-ddT23:59:59")
                End If
            End If
            If Not pURL.Contains("sort=") Then
                Parms2Add &= pParmSep & "sort=oid"
                pParmSep = "&"
            End If
            Ndx = Ndx
        Else
            ' None of the options were checked; Can that really happen?  Probably not.

        End If

        ' *must have paging sort to bet all the orders*
        If Not pURL.Contains("sort=") AndAlso Parms2Add = "" AndAlso Not Parms2Add.Contains("sort=") Then
            ' This is reached when no branch built Parms2Add, such as no-parameter downloads and
            ' the last-ID or last-order searches whose clauses went into pURL. sort=oid then uses
            ' the current separator, which is ? unless the base URL already had a query.
            Parms2Add &= pParmSep & "sort=oid"
            pParmSep = "&"
        End If

        GetURLParms = True
' Both the success path and the error handler end here, so every call writes one exit log line
' with the result and the text built.
gg:
        fnDebug("Sure Done Get URL Parms Exit " & GetURLParms & " " & pOutReason & " data=" & Parms2Add, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Function

' Outside testing, a runtime error is shown in a Yes/No/Cancel prompt and the function returns
' False. In testing, Resume retries the statement that failed.
ErrRtn:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get URL Parms Err=" & Ern & " " & Erd
        If MyTesting Then
            Debugger.Break()
            Resume
        End If
        DoErrorsNoReturnCancelStop(Msg, "CRITICAL", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume gg
    End Function

    ''' <summary>
    ''' Entry point for an order download for the current store. After SureDoneHouseKeeper succeeds,
    ''' it chooses the status and hands the base URL to SureDoneGetOrderPages, which fetches every
    ''' page and converts them through JSON2TDT. On success it moves the last-date pickers to this
    ''' run's start. The result is True only when pages were fetched and the user did not stop;
    ''' otherwise pOutReason explains why.
    ''' </summary>
    Public Function SureDoneAPIGet(Optional ByRef pOutReason As String = "") As Boolean
        Dim FNN As Short
        Dim FN As Short
        Dim WhatDownloaded As String
        Dim PageCnt As Short
        Dim OrderCnt As Integer
        Dim XMLResponseAll As String
        Dim EntireJSONResponse As String
        Dim Ndx As Integer = 0
        Dim Ndx2 As Integer = 0
        Dim Ndx3 As Integer = 0
        Dim Ndx4 As Integer = 0
        Dim PageNoInPath As Integer = 0
        Dim RepLacer As String = ""
        Dim sqlToAdd As String = ""
        Dim URLStart As String = ""
        Dim FoundFN As String = ""
        Dim OutFFn As String = ""
        Dim LogFFN As String = ""
        Dim WebMethod As String
        Dim POSIParmStr As String = ""
        Dim ParmSep As String = ""
        Dim pURLSep As String = ""
        Dim StartDateTm As Date = Now

        On Error GoTo ErrRtn
        Dim pURL As String = FormStores.txtBaseURL(ThisStoreNdx).Text
        If pURL = "" Then
            pURL = "https://api.suredone.com/v1/orders%status%"
        End If
        Dim FilePath4Temp As String = ""
        Dim PageNo As Integer
        Dim NamesFFN As String
        Dim MyWebRequest As WebRequest = Nothing
        Dim MyHttpWebResponse As HttpWebResponse = Nothing
        Dim MyStream As Stream = Nothing
        Dim ResponseStr As String = ""
        Dim Reader As StreamReader = Nothing
        Dim MyDoing As String = ""
        Dim OutPath As String = ""
        Dim LastOrderNo As String

        fnDebug("SureDone API Get Entered ", 5, False, True, True, False, False, 100000, 10000000L)
        ParmSep = "?"
        pURLSep = ""
        ' The base URL comes from the main form's store field and defaults to the orders endpoint
        ' constant.
        pURL = FormMain.txtBaseURL(ThisStoreNdx).Text
        If pURL = "" Then
            pURL = SureDoneAPIGetOrdersURLCon
        End If

        If Not SureDoneHouseKeeper(pOutReason) Then
            LabelUpdate(FormWebDownload.lblMsg, "Failed in Sure Done Housekeeper for  " & FormStores.cboStoreCurrent.Text & vbCrLf & pOutReason, True, False, 5)
        Else
            WhereAT = "SDAG, Entry "
            WebMethod = "GET"
            ' A blank, non-numeric or non-positive limit becomes 50, because Val returns 0 for
            ' text that is not a number.
            If Val(FormWebDownload.txtLimitRecords(ThisStoreNdx).Text) <= 0 Then
                FormWebDownload.txtLimitRecords(ThisStoreNdx).Text = "50"
            End If
            SureDoneKey = APIKEY
            WhereAT = "SDAG, 571"
            URLStart = ""
            ' The import file name carries the store and the run timestamp from
            ' SureDoneHouseKeeper, so each run writes a new name.
            FileToImport = DataPath & "LorveTorDownload_" & FormStores.cboStoreCurrent.Text & DateTime4FFn & ".tdt"
            TheFFN = FileToImport
            If My.Computer.FileSystem.FileExists(TheFFN) Then
                Kill(TheFFN)
            End If

            DoAwaiting = False
            DoShipped = False
            ' AcceptCodesAR wins whenever it exists, even when its first entry is blank;
            ' SureDoneStatusAR is read only when AcceptCodesAR is Nothing. The upper-case compare
            ' matches any casing, and any other value leaves both flags False, so no status clause
            ' is added.
            If AcceptCodesAR IsNot Nothing Then
                If AcceptCodesAR(0) <> "" Then
                    DoAwaiting = AcceptCodesAR(0).ToUpper = "AWAITING"
                    DoShipped = AcceptCodesAR(0).ToUpper = "SHIPPED"
                End If
            ElseIf SureDoneStatusAR IsNot Nothing Then
                If SureDoneStatusAR(0) <> "" Then
                    DoAwaiting = SureDoneStatusAR(0).ToUpper = "AWAITING"
                    DoShipped = SureDoneStatusAR(0).ToUpper = "SHIPPED"
                End If
            End If

            ' A base URL that already carries a query makes later parameters join with &.
            If pURL.Contains("?") Then
                ParmSep = "&"
            End If
            ' IndexOf is 0-based and Mid is 1-based. For an https scheme, :// is at index 5, so
            ' Ndx is 7 and Mid starts on the first slash after the colon. Only a later colon, such
            ' as a port or a clause like shipdate:, switches the separator to a space.
            Ndx = pURL.IndexOf("://") + 2
            If Mid(pURL, Ndx).Contains(":") Then
                pURLSep = " "
            End If

            ' PageCnt comes back as the page number where paging stopped, one past the last page
            ' that held orders.
            If Not SureDoneGetOrderPages(PageCnt, MyDoing, OutPath, pURL, APIKEY, ParmSep, pURLSep, MyWebRequest, MyHttpWebResponse, MyStream, Reader, OrderCnt, EntireJSONResponse, XMLResponseAll, DoAwaiting, DoShipped, pOutReason:=pOutReason) Then
                GoTo gg
            End If

            ' DoEvents lets a Stop click set bStop before any file work starts.
            DoEvents()
            If bStop Then
                bStopIgnore = False
                retB = MsgBoxResult.Cancel
                LabelUpdate(FormWebDownload.lblMsg, "User Cancelled", True, False, 5)
            Else
                FN = CShort(FreeFile())
                ' The per-store names file is deleted and reopened for Output, which leaves it
                ' empty. It is closed again below before anything is written.
                TheFFN = DataPath & "LorveTorDownload" & frmMain.cboStoreCurrent.Text & "Names.dat"
                If My.Computer.FileSystem.FileExists(TheFFN) Then
                    Kill(TheFFN)
                End If
                NamesFFN = TheFFN
                FileOpen(FN, TheFFN, OpenMode.Output)

                SureDonePageNoStr = "None"
                FormWebDownload.lblMsg.Text = CartProfile & " Download Starting "
                FormWebDownload.lblMsg.Refresh()
                WhereAT = "SDAG, 605"
                LastOrderNo = ""
                Application.DoEvents()
                If bStop Then
                    bStopIgnore = False
                    retB = MsgBoxResult.Cancel
                    pOutReason = "User Cancelled (SDAG000315)"
                Else
                    ' FN is set negative after closing, so the cleanup at gg does not close the
                    ' same file number twice.
                    If FN > 0 Then
                        FileClose(FN)
                        FN = -4
                    End If
                    Ndx = PageCnt - 1
                    ' Example: pages 1 to 3 with orders and an empty page 4 leave PageCnt at 4.
                    If PageCnt > 0 Then
                    Else
                        pOutReason = "SureDone no pages downloaded "
                        FormWebDownload.lblMsg.Text = pOutReason
                        FormWebDownload.lblMsg.Refresh()
                        fnDebug(pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
                        GoTo gg
                    End If
                    PageNo = 0
                    WhereAT = "SDAG, 741"
                    WhereAT = "SDAG, 788"
                    LabelUpdate(FormWebDownload.lblMsg, "Download complete. Beging processing " & WhatDownloaded & ", file=" & FileToImport, True, False, 5)
                    fnDebug("Do SureDone Stuff " & FormWebDownload.lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000L)
                    ' The pickers used by the last-order-date option are set to this run's start,
                    ' so the next download of that kind begins where this one began.
                    FormWebDownload.dtpFromLast(ThisStoreNdx).Value = StartDateTm.Date
                    FormWebDownload.dtpFromLastTime(ThisStoreNdx).Value = CDate(StartDateTm.ToString())
                    SureDoneAPIGet = True
                End If
            End If
        End If
' Shared exit: each file number is closed only while it is still positive, which means still open.
gg:
        If FNN > 0 Then
            FileClose(FNN)
            FNN = -44
        End If
        If FN > 0 Then
            FileClose(FN)
            FN = -44
        End If
        fnDebug("SureDone API Get Exit " & SureDoneAPIGet & " " & pOutReason & " pages=" & SureDonePageNoStr, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Function

ErrRtn:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "SureDone API Get Err=" & Ern & " " & Erd & " " & WhereAT
        If MyTesting Then
            Debugger.Break()
            Resume
        End If
        ' One specific error number gets a hint that the base URL is wrong, placed before the
        ' message.
        If Ern = -2146697212 Then
            Msg = "It appears that the base URL is incorrect " & vbCrLf & Msg
        End If
        pOutReason = Msg
        DoErrorsNoReturnCancelStop(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        ' FileToImport is cleared on error, leaving no import file name for later steps.
        FileToImport = ""
        Resume gg
    End Function

    ''' <summary>
    ''' Builds the request URL once, then loops GET requests with page=1, 2 and so on, adding each
    ''' page that has orders to a list, and converts the whole list with JSON2TDT at the end. Paging
    ''' stops at the first page with no oid, a non-OK status, an error result, a Stop click, or
    ''' after page 9999. PageNo returns the page where paging stopped. The result is True only after
    ''' JSON2TDT succeeds.
    ''' </summary>
    Private Function SureDoneGetOrderPages(ByRef PageNo As Integer, ByRef MyDoing As String, ByRef OutPath As String, ByVal pAPIURL As String, ByVal pAPIKey As String, ByRef ParmSep As String, ByRef pURLSep As String, ByRef MyWebRequest As WebRequest, ByRef MyHttpWebResponse As HttpWebResponse, ByRef MyStream As Stream, ByRef Reader As StreamReader, ByRef OrderCnt As Integer, ByRef EntireJSONResponse As String, ByRef XMLResponseAll As String, ByVal DoAwaiting As Boolean, ByVal DoShipped As Boolean, Optional ByRef StartDateTm As Date = Nothing, Optional ByVal pOIDFrom As Integer = 0, Optional ByVal pOIDTo As Integer = 0, Optional ByRef pOutReason As String = "") As Boolean
        Dim Ndx As Integer
        Dim RepLacer As String = ""
        Dim sqlToAdd As String = ""
        Dim URLStart As String = ""
        Dim FoundFN As String = ""
        Dim outXFn As String = ""
        ' Per-run state is reset here: the Stop flag, the page and order counters, SaveOrdNo and
        ' retB. This keeps an earlier run's Cancel or counts from carrying into this one.
        bStop = False
        TotalOrderCnt = 0
        TotalBlockCnt = 0
        SaveOrdNo = -9
        Dim BaseURL As String = ""
        pOutReason = ""
        retB = 0
        Dim CurlyCon As String = "},""type"":""orders"","
        Dim JSONOrderBlockStr2List As New List(Of String)
        EntireJSONResponse = ""
        Dim DT4FFn As String
        Dim SavePageNoStr As String
        Dim i As Integer
        Dim FilePath4Temp As String

        Try

            MyDoing = "GetOrders"

            DT4FFn = "SD1504441537211"

            DT4FFn = ""

            If pAPIURL = "" Then pAPIURL = "https://api.suredone.com/v1/orders/%status%"
            MyDoing = ""

            ' Exactly one of awaiting or shipped sets MyDoing; both or neither leave it blank.
            If DoAwaiting AndAlso Not DoShipped Then
                MyDoing = "awaiting"
            ElseIf Not DoAwaiting AndAlso DoShipped Then
                MyDoing = "shipped"
            End If

            ' Missing /v and /orders segments are added through SlashAdd, so a bare host still
            ' ends in an orders path.
            If Not pAPIURL.Contains("/v") Then pAPIURL = SlashAdd(pAPIURL, "/") & "v1"
            If Not pAPIURL.Contains("/orders") Then pAPIURL = SlashAdd(pAPIURL, "/") & "orders"

            If Not pAPIURL.Contains("%status%") Then
                ' OK
            End If

            If MyDoing = "" Then
                pAPIURL = pAPIURL.Replace("%status%", MyDoing).Replace("/GetOrders", "")
            End If
            ' %status% is always removed from the path. The awaiting or shipped choice reaches the
            ' request only through the shipdate clause that GetURLParms adds.
            pAPIURL = pAPIURL.Replace("%status%", "")

            ' A trailing slash is dropped so GetURLParms can decide for itself whether to add one
            ' before its clause.
            If pAPIURL.EndsWith("/") Then pAPIURL = Microsoft.VisualBasic.Left(pAPIURL, Len(pAPIURL) - 1)

            SavePageNoStr = ParmSep

            i = 5

            If TotalBlockCnt > i Then i = 1
            FilePath4Temp = ""

            Ndx = pAPIURL.IndexOf("://") + 2
            If Mid(pAPIURL, Ndx).Contains(":") Then
                pURLSep = " "
            End If

            ' Any GetURLParms failure, including a Cancel answer, aborts here.
            If Not GetURLParms(FilePath4Temp, pAPIURL, OutPath, ParmSep, pURLSep, MyDoing, pOutReason) Then
                Exit Try
            End If

            ' After GetURLParms the separator is ? when nothing added a query, and & after
            ' sort=oid; every page starts from this saved value. Example: with no options, the
            ' base gets ?sort=oid, so page 2 requests orders?sort=oid&page=2.
            SavePageNoStr = ParmSep

            If FilePath4Temp <> "" Then
                pAPIURL &= FilePath4Temp
            End If

            PageNo = 1 ' Paging is used for downloads in some storess
            Do
                DoEvents()
                If bStop Then
                    bStopIgnore = False
                    LabelUpdate(FormWebDownload.lblMsg, "Canceled by user (SDGOP477)", True, False, 5)
                    retB = MsgBoxResult.Cancel
                    GoTo Get0
                End If
                ParmSep = SavePageNoStr
                ' BaseURL is rebuilt from pAPIURL on each pass, so page numbers never pile up in
                ' the URL.
                BaseURL = pAPIURL ' preserve original base

                ' DT4FFn is blank at this point, so the page parameter is always appended.
                If DT4FFn = "" Then
                    BaseURL &= ParmSep & "page=" & PageNo
                    ParmSep = "&"
                End If

                LabelUpdate(FormWebDownload.lblMsg, "Getting SureDone Page=" & PageNo & " for store " & StoreName & "   request=" & BaseURL, True, False, 5)
                fnDebug("Sure DOne Get Order Page " & FormWebDownload.lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000L)

                MyWebRequest = WebRequest.Create(BaseURL)
                MyWebRequest.Method = "GET"
                ' Authentication uses headers: the store's cart ID field as the user and the token
                ' from SureDoneHouseKeeper.
                MyWebRequest.Headers.Add("X-Auth-User", FormStores.txtCartID(ThisStoreNdx).Text)
                MyWebRequest.Headers.Add("X-Auth-Token", pAPIKey)

                ' HttpWebRequest.GetResponse throws a WebException for HTTP error codes, so those
                ' end in the Catch. The test below handles any other reply that is not OK, and
                ' returns False.
                MyHttpWebResponse = CType(MyWebRequest.GetResponse(), HttpWebResponse)
                If MyHttpWebResponse.StatusCode <> HttpStatusCode.OK OrElse MyHttpWebResponse.StatusDescription <> "OK" Then
                    FormMain.lblMsg.Text = "Http Err  " & CInt(MyHttpWebResponse.StatusCode) & " " & MyHttpWebResponse.StatusDescription
                    GoTo Get0
                End If

                Ndx = Ndx

                ' Get the stream containing Response returned by the Server
                MyStream = MyHttpWebResponse.GetResponseStream()

                ' Open the stream using a StreamReader for easy access
                Reader = New StreamReader(MyStream)

                ' The whole page goes into the module field MyJSONBlockStr, which GetLastOrderInfo
                ' also reads.
                MyJSONBlockStr = Reader.ReadToEnd

                Reader.Close()
                Reader = Nothing
                TotalBlockCnt += 1
                ' The page's order count is HowMany's count of the oid key. It feeds both the
                ' running total and the stop test below.
                OrderCnt = HowMany(MyJSONBlockStr, """oid""", Nothing, True)
                TotalOrderCnt += OrderCnt

                Ndx = Ndx

                If bStop Then
                    bStopIgnore = False
                    retB = MsgBoxResult.Cancel
                    GoTo Get0
                End If

                ' Each raw page is written to its own file under ProdPath, named with the page
                ' number, replacing any earlier file of that name.
                My.Computer.FileSystem.WriteAllText(ProdPath & "LorveTorDownload_" & StoreName & "_RawJsonBlock_" & StartDateTm.ToString("yyyyMMdd_HHmmss") & "_" & PageNo & ".json", MyJSONBlockStr, False)

                ' An empty first page means no matching orders and returns False with a reason. An
                ' empty later page is the normal end of paging.
                If OrderCnt = 0 Then
                    If PageNo = 1 Then
                        pOutReason = "No Data received from " & CartProfile & " for store=" & StoreName
                        GoTo Get0
                    End If
                    Exit Do
                End If

                Ndx = Ndx
                If MyJSONBlockStr = "" Then
                    Ndx = Ndx
                    pOutReason = "Null response"
                    GoTo Get0
                End If

                ' An error result puts the whole reply in the main label and returns False,
                ' dropping the pages already collected.
                If MyJSONBlockStr.Contains("""result"":""error""") Then ' There are errors in the ResP
                    Ndx = Ndx
                    FormMain.lblMsg.Text = MyJSONBlockStr
                    GoTo Get0
                End If

                If Not MyJSONBlockStr.Contains(pAPIKey) Then
                    Ndx = Ndx
                    FormMain.lblMsg.Text = "Key not in response " & MyJSONBlockStr
                End If

                ' Pages are kept in request order for JSON2TDT.
                JSONOrderBlockStr2List.Add(MyJSONBlockStr)

                ' The loop condition caps paging at page 9999.
                PageNo += 1
            Loop Until PageNo > 9999

            If JSONOrderBlockStr2List.Count > 0 Then

                ' All pages are converted together. A conversion failure shows the reason and
                ' returns False.
                If Not JSON2TDT(JSONOrderBlockStr2List, pOutReason) Then
                    pOutReason = "Failed to create tdt from JSON " & pOutReason & " for interface=" & StoreName
                    DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    GoTo Get0
                End If

            Else
                pOutReason = "No Orders"
            End If
            SureDoneGetOrderPages = True
        Catch ex As Exception
            Ern = Err.Number
            Erd = ex.Message
            ' Any exception, including a WebException from GetResponse, is reported with its inner
            ' message and leaves the result False.
            pOutReason = "Sure Done Get Order Pages Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then
                pOutReason = pOutReason & " " & ex.InnerException.Message
            End If
            Dim st As String = Microsoft.VisualBasic.Right(ex.StackTrace, 20)
            If MyTesting Then Debugger.Break()
            DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try
' Every exit path reaches Get0, which logs how many pages were collected.
Get0:
        Ndx = JSONOrderBlockStr2List.Count

        fnDebug("Sure Don Get Order Pages Exit reason=" & pOutReason & " JSON Order cnt=" & Ndx, 5, False, True, True, False, False, 100000, 10000000L)
    End Function

    ' Custom Form
    Public Function SureDoneOrderCtlResetSub(Optional ByRef pFunction As String = "", Optional ByRef pOutReason As String = "") As Boolean
        Dim ndx As Integer = 0
        Dim Ndx2 As Integer = 0
        Dim Ndx3 As Integer = 0
        Dim Ndx4 As Integer = 0
        Dim PageNoInPath As Integer = 0
        Dim XMLResponseAll As String = ""
        Dim sqlToAdd As String = ""
        Dim pURL As String = ""

        Dim APIBaseURLCon As String = "https://api.suredone.com/v1/"

        ' No reset for SUred oyet

        pOutReason = "Not yet supported"

        ' url for suredone
        ' https://api.suredone.com/v1/orders/awaiting/updated?status=" & UpDateStatusTo ' update with status sent as a parameter

        Try

            ' Reset only reports that it is not supported, in the download label and in a message
            ' box, and returns False.
            FormWebDownload.lblMsg.Text = pOutReason
            FormWebDownload.Refresh()

            MsgBox(pOutReason)

        Catch ex As Exception
            Ern = Err.Number
            Erd = ex.Message
            pOutReason = "SureDone Order Ctl Sub Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then
                pOutReason = pOutReason & " " & ex.InnerException.Message
            End If
            Dim st As String = Microsoft.VisualBasic.Right(ex.StackTrace, 20)
            If MyTesting Then Debugger.Break()
            DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try
        fnDebug("SureDone Order Ctl Reset Sub exit " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
    End Function

    Public Function SureDoneOrderCtlSub(Optional ByRef pFunction As String = "close", Optional ByRef pOutReason As String = "") As Boolean
    End Function

    Private Function SureDoneReplaces(ByRef pURL As String, Optional ByRef pStartURL As String = "https://%DevlKey%:%pswd%@%store%.mySureDone.com", Optional ByRef pFunURL As String = "https://api.suredone.com/v1/orders", Optional ByRef pOutReason As String = "") As String
        Dim Ndx As Integer = 0
        Dim Ndx2 As Integer = 0
        Dim Ndx3 As Integer = 0
        Dim Ndx4 As Integer = 0
        Dim PageNoInPath As Integer = 0
        Dim StoreTheThing As String = ""
        Dim sqlToAdd As String = ""

        ' Note: If  PageInPath, then page numbver gets added on the fly because pageno is different.
        '       If None of the above, all options are here

        On Error GoTo ErrRtn
        Return pURL

        If pURL = "" Then ' Base URL

            URLRequestOrders = pFunURL
            URLStart = pStartURL

            SureDoneReplaces = URLStart
            Ndx = Ndx ' play with order details
            SureDoneReplaces = Replace(SureDoneReplaces, "%DevlKey%", SureDoneKey)
            SureDoneReplaces = Replace(SureDoneReplaces, "%pswd%", SureDonePasswordMD5)
            SureDoneReplaces &= URLRequestOrders
        Else
            SureDoneReplaces = pURL
            SureDoneReplaces = Replace(SureDoneReplaces, "%pswd%", SureDonePasswordMD5)
            SureDoneReplaces = Replace(SureDoneReplaces, "%DevlKey%", SureDoneKey)
        End If

        StoreTheThing = FormStores.txtBaseURL(ThisStoreNdx).Text

        sAR = Split(StoreTheThing, ".")
        sarCnt = UBound(sAR)
        If sarCnt > 1 Then
            If UCase(sAR(0)) = "WWW" Then
                StoreTheThing = sAR(1)
            Else
                StoreTheThing = sAR(0)
            End If
        End If

        If Not IsNumeric(SureDonePageNoStr) Then SureDonePageNoStr = "1"
        Ndx = Ndx

        SureDoneReplaces = Replace(SureDoneReplaces, "%store%", StoreTheThing)
        SureDoneReplaces = Replace(SureDoneReplaces, "%maxno%", FormWebDownload.txtLimitRecords(ThisStoreNdx).Text)
        SureDoneReplaces = Replace(SureDoneReplaces, "%page%", SureDonePageNoStr)

        SureDoneReplaces = Replace(SureDoneReplaces, "%status%", SureDoneStatusAR(0))
        SureDoneReplaces = Replace(SureDoneReplaces, "%shipped%", SureDoneShippingStatusAR(0))
        SureDoneReplaces = Replace(SureDoneReplaces, "%paid%", SureDonePaymentStatusAR(0))
gg:
        Exit Function

ErrRtn:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "SureDone Replaces Err=" & Ern & " " & Erd
        If MyTesting Then
            Debugger.Break()
            Resume
        End If
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume gg
    End Function

    ''' <summary>
    ''' Checks one status accept code. awaiting or shipped, in any case, is stored as typed in
    ''' SureDoneStatusAR(pWhich), and a blank value returns True with nothing stored. Any other
    ''' value brings up a prompt: Yes stores it in SureDoneShippingStatusAR and returns True; any
    ''' other answer opens the store's tab, focuses its accept-codes box and returns False.
    ''' </summary>
    Public Function DoSureDoneFilters(ByRef pKeyWordVal As String, Optional ByRef pWhich As Short = 0) As Boolean

        ' https://api.suredone.com/v1/orders/shipped?q=shipdate%3A%3E%3D1490591520&sort=oid

        On Error GoTo ErrRtn
        Dim TabIDNo As Short
        Dim LCaseVal As String = LCase(pKeyWordVal)

        ' ReDim without Preserve clears both slots on every call, so only the latest accepted
        ' value survives.
        ReDim SureDoneStatusAR(1)

        If LCaseVal <> "awaiting" AndAlso LCaseVal <> "shipped" Then
            If LCaseVal = "" Then
                DoSureDoneFilters = True
                Exit Function
            End If
        Else
            ' The value keeps the user's casing; SureDoneAPIGet upper-cases it before comparing.
            SureDoneStatusAR(pWhich) = pKeyWordVal
            DoSureDoneFilters = True
            Exit Function
        End If

        Msg = "Invalid Status on the interface tab status accept codes value=" & pKeyWordVal & " use it anyway" & vbCrLf & "valid values are awaiting and shipped"

        DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & vbTab & Msg, "Hit Yes to use the value, No return", MsgBoxStyle.YesNo, CType(-99, MsgBoxResult), False, False, True, MsgBoxResult.Ok, True, Nothing)
        If retB <> MsgBoxResult.Yes Then
            ' The tab index is TabWebEn offset by the store index, and the same index selects both
            ' the menu entry and the store form tab.
            TabIDNo = TabWebEn + ThisStoreNdx
            frmMain.mnuViews(TabIDNo).Checked = True
            FormStores.SSTab1.SelectedIndex = TabIDNo
            FormStores.txtOrderStatusCodesAccept(ThisStoreNdx).Focus()

            Exit Function
        Else
            ' They said go with the invalid  However, POSI does not Yet support sort status
            SureDoneShippingStatusAR(pWhich) = pKeyWordVal
            ' A value kept this way never becomes the download status, because SureDoneAPIGet
            ' reads only SureDoneStatusAR.
            DoSureDoneFilters = True
        End If
gg:
        Exit Function

ErrRtn:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do SureDone Filters Err=" & Ern & " " & Erd
        If MyTesting Then
            Debugger.Break()
            Resume
        End If
        DoErrorsNoReturnCancelStop(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume gg
    End Function

    ''' <summary>
    ''' Sets the stock of one item, found by its guid, to pQtyStr with a form-encoded POST to the
    ''' item edit endpoint. Success is judged from the reply body, not the status code: any reply
    ''' without a failure result counts and is logged as INFO. A failure is shown in a prompt when
    ''' pReportErr is set and only logged otherwise. Exceptions, including HTTP error replies thrown
    ''' by GetResponse, reach the Catch and return False.
    ''' </summary>
    Public Function SureDoneDoUpload1Item(ByRef pItem As String, Optional ByRef pQtyStr As String = "", Optional ByRef pCostStr As String = "", Optional ByRef pOutResponse As String = "", Optional ByRef pOutMessage As String = "", Optional ByVal pReportErr As Boolean = True, Optional ByVal pErrorLevelStr As String = "INFO", Optional ByVal pClear As Boolean = True, Optional ByVal pDoNow As Boolean = True, Optional ByRef pOutReason As String = "") As Boolean
        Dim i As Integer = 0
        Dim Ndx As Integer = 0
        Dim Ndx2 As Integer = 0
        Dim F As Integer = 0
        Dim Ndx3 As Integer = 0
        Dim Dataa As IO.Stream = Nothing
        Dim response As HttpWebResponse = Nothing
        Dim Url As String = ""
        Dim PostData As String = ""
        Dim postbytesStringNull As Byte() = Nothing
        Dim UpdateItemURLCon As String = ""
        ' $id may be unique per store
        Dim postbytesString As Byte()
        Dim DoIt As Boolean

        Try

            ' Credentials come from SureDoneHouseKeeper. Blank ones set retB to Cancel and return
            ' False.
            If Not SureDoneHouseKeeper(pOutReason) Then
                retB = MsgBoxResult.Cancel
                Exit Try
            End If

            Dim RepLacer2 As String
            Dim WebReq As HttpWebRequest

            RepLacer2 = Trim(FormStores.txtBaseURL(ThisStoreNdx).Text)
            If RepLacer2 = "" Then
                RepLacer2 = SureDoneAPIGetOrdersURLCon
            End If
            ' Whatever the store field holds, the orders constant is used from here on, so the
            ' update endpoint is always derived from it.
            If RepLacer2 <> SureDoneAPIGetOrdersURLCon Then
                RepLacer2 = SureDoneAPIGetOrdersURLCon
            End If

            ' Replacing /orders with a slash and appending the editor path turns the v1/orders
            ' path into v1/editor/items/edit.
            UpdateItemURLCon = RepLacer2.Replace("/orders", "/")
            UpdateItemURLCon &= "editor/items/edit"

            PostData = "identifier=id,id=" & pItem & ",stock=" & pQtyStr
            ' Example: guid ABC and quantity 5 give identifier=guid&stock=5&action=edit&guid=ABC.
            ' The identifier field tells the endpoint which field names the item.
            PostData = "identifier=guid&stock=" & pQtyStr & "&action=edit&guid=" & pItem  ' identifier defines the value of $id in the URL

            postbytesString = System.Text.Encoding.ASCII.GetBytes(PostData)

            fnDebug("Sure Done Do Update 1 Item URL=" & UpdateItemURLCon & " postdata=" & PostData, 5, False, True, True, False, False, 100000, 10000000L)

            DoIt = True
            ' In testing with TestingDontUpdate set, no request is sent and True is returned with
            ' a testing reason.
            If MyTesting AndAlso TestingDontUpdate Then
                If Not TestingReturnSwt Then
                    Debugger.Break()
                    TestingReturnSwt = True
                End If
                If DoIt Then
                    SureDoneDoUpload1Item = True
                    pOutReason = "Testing no update"
                    Exit Try
                End If
            End If

            WebReq = CType(WebRequest.Create(UpdateItemURLCon), HttpWebRequest)

            WebReq.Method = "POST"
            ' Both headers use the values loaded by SureDoneHouseKeeper for this call.
            WebReq.Headers.Add("X-Auth-User", APIUser)
            WebReq.Headers.Add("X-Auth-Token", APIKEY)
            WebReq.ContentType = "application/x-www-form-urlencoded"
            ' ContentLength is the ASCII byte count and must be set before the request stream is
            ' opened.
            WebReq.ContentLength = postbytesString.Length
            ' Using closes the request stream after the bytes are written, which has to happen
            ' before GetResponse is called.
            Using ReqStream As Object = WebReq.GetRequestStream()
                ReqStream.Write(postbytesString, 0, postbytesString.Length)
            End Using
            response = CType(WebReq.GetResponse(), HttpWebResponse)

            'process the response
            pOutResponse = New StreamReader(response.GetResponseStream()).ReadToEnd
            response.Close()
            ' A reply counts as success unless it contains a failure result, whatever else it
            ' holds.
            SureDoneDoUpload1Item = Not pOutResponse.Contains("""result"":""failure""")
            If SureDoneDoUpload1Item Then
                ErrorLogHandling.WriteLog("INFO" & vbTab & vbTab & pItem & vbTab & "item " & pItem & " successfully update Qty=" & pQtyStr, True, "", "", "", "", "", "")
                Exit Try
            End If

            ' A "does not exist" reply is reported as item not found; anything else is reported as
            ' a general update failure.
            If pOutResponse.Contains("does not exist") Then
                pOutMessage = "Failed Item not found item=" & vbCrLf & pItem & vbCrLf & pOutResponse
            Else
                pOutMessage = "Failed to update item=" & vbCrLf & pItem & vbCrLf & pOutResponse
            End If

            ' Line breaks become spaces so the reason fits on one log line.
            pOutReason = Replace(pOutMessage, vbCrLf, " ")
            If pReportErr Then
                LabelUpdate(FormWebUpload.lblMsg, pOutReason, True, False, 5)
                DoErrorsNoReturn(pOutReason, pErrorLevelStr & vbTab & vbTab & pItem & vbTab & pOutReason, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            Else
                ' Without pReportErr the failure is only written to the log as ERROR, with no
                ' prompt.
                ErrorLogHandling.WriteLog("ERROR" & vbTab & vbTab & pItem & vbTab & pOutReason, True, "", "", "", "", "", "")
            End If
        Catch ex As Exception
            Ern = Err.Number
            Erd = ex.Message
            pOutReason = "SureDone Do Updload 1 Item Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then
                pOutReason = pOutReason & " " & ex.InnerException.Message
            End If
            Dim st As String = Microsoft.VisualBasic.Right(ex.StackTrace, 20)
            If MyTesting Then Debugger.Break()
            DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try
EndIt:
        fnDebug("SureDone Do Updload 1 Item Exit " & SureDoneDoUpload1Item & " " & pOutReason & " p#=" & TheDBProductID, 5, False, True, True, False, False, 100000, 10000000L)
    End Function

    ''' <summary>
    ''' Escapes line breaks and tabs as backslash sequences. vbCrLf is replaced first so a CR LF
    ''' pair becomes one \n instead of \r\l. Example: a, CR LF, b, LF gives a\nb\l, with the lone LF
    ''' becoming \l.
    ''' </summary>
    Private Function SureDoneXMLReplace(ByVal pS As String) As String
        Return Replace(Replace(Replace(Replace(pS, vbCrLf, "\n"), vbLf, "\l"), vbCr, "\r"), vbTab, "\t")
    End Function

    ''' <summary>
    ''' Walks the orders keyed pFrom to pTo in pJSONObj and builds each order's item text with
    ''' MakeItemArrayFromStrFor1. Each result is placed in pOutJSONstr just before the block's
    ''' "all": property. A failure for any order stops the walk and keeps that order's pOutReason.
    ''' </summary>
    Public Function MakeItemArrayForBlockFromStr(ByVal pFrom As Integer, ByVal pTo As Integer, ByVal pJSONObj As JObject, ByRef pOutJSONstr As String, Optional ByVal pSep As String = "*", Optional ByRef pOutReason As String = "") As Boolean
        Dim Ndx As Integer
        Dim OrignialJSONStr As String = ""
        Dim OIDStr As String = ""
        Dim ItemStr As String = ""
        Dim LocJO As JObject
        Dim MyItemsAR() As String = Nothing
        Dim OrdNo As Integer
        Dim FixedJSONStr As String = ""
        Dim Data As String = ""

        On Error GoTo ErrRtn
        pOutReason = ""
        pOutJSONstr = ""

        OrignialJSONStr = pJSONObj.ToString

        ' IndexOf is 0-based, so both -1 and 0 are treated as not found.
        Ndx = OrignialJSONStr.IndexOf("""all"":")
        If Ndx <= 0 Then
            pOutReason = OIDStr & " not found"
        Else
            Data = Left(OrignialJSONStr, Ndx)
            Ndx = Ndx

            ' Left up to Ndx - 1 and Mid from Ndx meet at the same character, so this first value
            ' is the whole original text with the empty FixedJSONStr between the two parts.
            pOutJSONstr = Left(OrignialJSONStr, Ndx - 1) & FixedJSONStr & Mid(OrignialJSONStr, Ndx)
            For OrdNo = pFrom To pTo
                ' Orders are looked up by their number as a string key, for example "3" for OrdNo
                ' 3; a missing key leaves LocJO as Nothing.
                LocJO = pJSONObj(CStr(OrdNo))

                OrignialJSONStr = LocJO("oid")
                If OrignialJSONStr = "2892" Then
                    Ndx = Ndx
                End If
                ' A failure for any one order stops the whole block with that order's reason.
                If Not MakeItemArrayFromStrFor1(LocJO, FixedJSONStr, pSep:="*", pOutReason:=pOutReason) Then
                    GoTo gg
                End If
                If pOutJSONstr = "" Then
                    pOutJSONstr = FixedJSONStr
                Else
                    Ndx = pOutJSONstr.IndexOf("""all"":")
                    If Ndx <= 0 Then
                        pOutReason = "Could not find end string ""all"":"
                        GoTo gg
                    End If
                End If
                ' The order's item text is inserted just before the "all": marker and the rest of
                ' the text follows it, so the next order finds the marker again.
                pOutJSONstr = Left(pOutJSONstr, Ndx) & FixedJSONStr & Mid(pOutJSONstr, Ndx + 1)
                If MyTestingSDWrites Then
                    My.Computer.FileSystem.WriteAllText("z:\Temp\ItemAr.JSON", FixedJSONStr, False)
                    My.Computer.FileSystem.WriteAllText("Z:\Temp\OrderFixed.JSON", FixedJSONStr, False)
                End If

                Ndx = Ndx
                If MyTestingSDWrites Then
                    My.Computer.FileSystem.WriteAllText("Z:\Temp\OrderAllFixed.JSON", pOutJSONstr, False)
                End If

            Next OrdNo
            Ndx = Ndx
        End If

gg:
        Exit Function

ErrRtn:
        Ern = Err.Number
        Erd = Err.Description
        If MyTesting Then Debugger.Break()
        If WhereAT = "LoadIt" AndAlso Ern = 9 Then
            Resume Next
        End If
        pOutReason = "Make Item Array For Block Err=" & Ern & " " & Erd
        Resume gg
    End Function

    ' Exact duplicate in other carts from pjsonobj to pJSONStr routine
    Public Function MakeItemArrayFromStrFor1(ByRef pJSONObj As JObject, ByRef pOutJSONstr As String, Optional ByRef MyItemsAR() As String = Nothing, Optional ByRef MyNamesAR() As String = Nothing, Optional ByRef MyTitlesAR() As String = Nothing, Optional ByRef MyPricesAR() As String = Nothing, Optional ByRef MyQtysAR() As String = Nothing, Optional ByRef MyMediasAR() As String = Nothing, Optional ByRef MyURIsAR() As String = Nothing, Optional ByRef MyWeightsAR() As String = Nothing, Optional ByRef MyDimWeightsAR() As String = Nothing, Optional ByRef MyBoxLengthsAR() As String = Nothing, Optional ByRef MyBoxWidthsAR() As String = Nothing, Optional ByRef MyBoxHeightsAR() As String = Nothing, Optional ByRef MyBoxWeightsAR() As String = Nothing, Optional ByVal pSep As String = "*", Optional ByRef pOutReason As String = "") As Boolean
        Dim Ndx As Integer
        Dim j As Integer
        Dim OIDStr As String = ""
        Dim LookForStr As String = ""
        Dim Orig1Str As String = ""
        Dim LocJO As JObject
        Dim ThisItem() As String = Nothing
        Dim ItemNo As Integer
        Dim i As Integer

        On Error GoTo ErrRtn
        pOutReason = ""
        pOutJSONstr = ""
        LocJO = pJSONObj

        OIDStr = LocJO("oid")

        ' Output field names for each item. ThisItem has twelve slots, so only the first twelve
        ' names, item through boxheight, are written, in this order.
        Dim BaseSubFieldsAR() As String = Split("item,name,title,price,qty,media,uri,weight,dimweight,boxlength,boxwidth,boxheight,,boxweight", ",")

        ' All ByRef arrays are cleared first, so the caller never sees values left from a previous
        ' order.
        MyItemsAR = Nothing
        MyNamesAR = Nothing
        MyTitlesAR = Nothing
        MyPricesAR = Nothing
        MyQtysAR = Nothing
        MyMediasAR = Nothing
        MyURIsAR = Nothing
        MyWeightsAR = Nothing
        MyDimWeightsAR = Nothing
        MyBoxLengthsAR = Nothing
        MyBoxWidthsAR = Nothing
        MyBoxHeightsAR = Nothing
        MyBoxWeightsAR = Nothing

        Dim ItemArray() As Object = Nothing

        ' Items, names, titles, qtys and prices are split on pSep, while the other fields are
        ' split on single spaces. A missing
        ' items key converts to Nothing, which Split treats as an empty string, giving one item
        ' with an empty name.
        MyItemsAR = Split(LocJO(otemsNoFrameCon), pSep)
        ' Note: cannot resuse items with same name, so with the * divider it takes advantange of space dividers 

        Dim WorkItemStr As String = vbCrLf & """ItemArrar"":["
        ReDim ItemArray(MyItemsAR.Length - 1)
        If MyItemsAR.Length < 0 Then
            Ndx = Ndx

        Else
            If MyItemsAR.Length > 1 Then
                Ndx = Ndx
            End If

            For ItemNo = 0 To MyItemsAR.Length - 1 ' go thru one at a time
                ' The field lists are read again on every item pass, and values are matched to
                ' items by position.
                MyNamesAR = Split(LocJO("names"), pSep)
                MyTitlesAR = Split(LocJO("titles"), pSep)
                MyQtysAR = Split(LocJO(qtysNoFrameCon), pSep)
                MyPricesAR = Split(LocJO(pricesNoFrameCon), pSep)
                MyMediasAR = Split(LocJO("media"), " ")
                MyWeightsAR = Split(LocJO("weights"), " ")
                MyURIsAR = Split(LocJO("uris"), " ")
                MyDimWeightsAR = Split(LocJO("dimweights"), " ")
                MyBoxWeightsAR = Split(LocJO("boxweights"), " ")
                MyBoxLengthsAR = Split(LocJO("boxlengths"), " ")
                MyBoxWidthsAR = Split(LocJO("boxwidths"), " ")
                MyBoxHeightsAR = Split(LocJO("boxheights"), " ")

                ReDim ThisItem(11)
                i = 0
                WhereAT = "LoadIt"
                ThisItem(i) = MyItemsAR(ItemNo) : i += 1
                ' Each field is taken only when its list has an entry at ItemNo; shorter lists
                ' leave the slot as Nothing, which is written as an empty string. Example: items
                ' A*B with qtys "2*5" and prices "9" give B a quantity of 5 and an empty price.
                If MyNamesAR.Length > ItemNo Then ThisItem(i) = MyNamesAR(ItemNo)
                i += 1
                If MyTitlesAR.Length > ItemNo Then ThisItem(i) = MyTitlesAR(ItemNo)
                i += 1
                If MyPricesAR.Length > ItemNo Then ThisItem(i) = MyPricesAR(ItemNo)
                i += 1
                If MyQtysAR.Length > ItemNo Then ThisItem(i) = MyQtysAR(ItemNo)
                i += 1
                If MyMediasAR.Length > ItemNo Then ThisItem(i) = MyMediasAR(ItemNo)
                i += 1
                If MyURIsAR.Length > ItemNo Then ThisItem(i) = MyURIsAR(ItemNo)
                i += 1
                If MyWeightsAR.Length > ItemNo Then ThisItem(i) = MyWeightsAR(ItemNo)
                i += 1
                If MyDimWeightsAR.Length > ItemNo Then ThisItem(i) = MyDimWeightsAR(ItemNo)
                i += 1
                If MyBoxLengthsAR.Length > ItemNo Then ThisItem(i) = MyBoxLengthsAR(ItemNo)
                i += 1
                If MyBoxWidthsAR.Length > ItemNo Then ThisItem(i) = MyBoxWidthsAR(ItemNo)
                i += 1
                If MyBoxHeightsAR.Length > ItemNo Then ThisItem(i) = MyBoxHeightsAR(ItemNo)
                i += 1
                WhereAT = "After LoadIt"

                ' Each item becomes one object of quoted name and value pairs, so every value,
                ' numbers included, is written as a JSON string.
                WorkItemStr &= OpnCurlyBrace
                For i = 0 To ThisItem.Length - 1
                    WorkItemStr &= """" & BaseSubFieldsAR(i) & """:""" & ThisItem(i) & """," & vbCrLf
                Next i
                WorkItemStr &= "},"
                Ndx = Ndx

            Next ItemNo

            ' The closing bracket and comma end the new property.
            WorkItemStr &= ClsSqBracket & "," & vbCrLf

            Orig1Str = pJSONObj.ToString()
            LookForStr = """boxweights"":"
            ' The new array is placed just past the comma that ends the order's boxweights value.
            ' A missing property or a missing comma stops with a reason.
            i = Orig1Str.IndexOf(LookForStr)
            If i <= 0 Then
                pOutReason = LookForStr & " not found"
                GoTo gg
            End If
            Ndx = i + Len(LookForStr)
            j = Orig1Str.IndexOf(",", Ndx)
            If j <= 0 Then
                pOutReason = "Ending not found " & LookForStr
                GoTo gg
            End If
            Ndx = j

            pOutJSONstr = Left(Orig1Str, Ndx + 2) & WorkItemStr & Mid(Orig1Str, Ndx + 2)

            My.Computer.FileSystem.WriteAllText("z:\temp\SureDoneNew.JSON", pOutJSONstr, False)

            Ndx = Ndx
            MakeItemArrayFromStrFor1 = True

        End If ' no items
        Ndx = Ndx

gg:
        Exit Function

ErrRtn:
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "Make Item Array From Str For 1 Err=" & Ern & " " & Erd
        If MyTesting Then Debugger.Break()
        If WhereAT = "LoadIt" AndAlso Ern = 9 Then
            ' do nothing
        End If
        Resume gg
    End Function

    ' This JSON source is a mess.  There are all kinds of repaired needed.
    Public Function FixSDJSON(ByVal MyJSONBlockStr As String, ByRef OrderCnt As Integer, ByRef MyDoing As String, Optional ByRef pOutReason As String = "") As String
        Dim BCnt As Integer
        Dim CCnt As Integer
        Dim SquareBraceOpn As Integer
        Dim SquareBraceCls As Integer
        Dim Ndx As Integer
        Dim SaveJSONStr As String = ""
        Dim ReplaceWithStr As String = ""
        Dim CurlyBraceOpn As String = ""
        Dim CurlyBraceCls As String = ""
        Dim LastOrderNoStr As String = ""
        Dim StartCon As String = ""
        Dim ReturnStr As String = MyJSONBlockStr
        Dim SuredoneAllCon1 As String = ""

        On Error GoTo ErrRtn
        ' The input is returned exactly as received; OrderCnt, MyDoing and pOutReason keep the
        ' caller's values.
        Return ReturnStr

        MyJSONBlockStr = MyJSONBlockStr.Replace(vbCrLf, "").Replace(vbCr, "").Replace(vbLf, "").Replace(vbTab, "")
        If MyJSONBlockStr.Contains("{""all"":") Then
            Ndx = Ndx
        End If

        Dim SaveAll As String
        Dim DoNumbering As Boolean
        Dim i As Integer
        Dim SaveName As String

        If MyJSONBlockStr = "" Then
            pOutReason = "Blank JSON"
        Else
            StartCon = "{""1"":{""oid"""
            If Not MyJSONBlockStr.StartsWith(StartCon) Then
                pOutReason = "JSON different format " & Microsoft.VisualBasic.Left(MyJSONBlockStr, 20)
            Else
                Ndx = MyJSONBlockStr.IndexOf(",""all"":") + 1

                If Ndx <= 0 Then
                    pOutReason = "Ending string not found " & Microsoft.VisualBasic.Right(MyJSONBlockStr, 150)
                Else
                    SuredoneAllCon1 = Mid(MyJSONBlockStr, Ndx)
                    'REMOVE IT FROM MyJSONBlockStr  for so we can put it back later
                    SaveAll = MyJSONBlockStr
                    MyJSONBlockStr = Left(MyJSONBlockStr, Ndx - 1) & "}"
                    If MyTestingSDWrites Then
                        My.Computer.FileSystem.WriteAllText(Ztemp & "ResponseFixedOrdersNoEnding.json", MyJSONBlockStr, False)
                    End If
                    ' Put in a dummy item
                    MyJSONBlockStr = Replace(MyJSONBlockStr, ItemArrayNullCon, DummyItemArrayRaw)
                    My.Computer.FileSystem.WriteAllText(ProdPath & "~SureDone_DummyItem.JSON", MyJSONBlockStr, False)

                    DoNumbering = False
                    GoTo SkipNumbering

                    For i = 0 To OrderCnt
                        SaveJSONStr = """" & i & """:{""oid"
                        LastOrderNoStr = """Ord"":{""oid"
                        MyJSONBlockStr = Replace(MyJSONBlockStr, SaveJSONStr, LastOrderNoStr)

                        SaveJSONStr = """item"":{""" & i & """:{""guid"
                        LastOrderNoStr = """itemX" & i & """:{""ItemX:{""guid)"
                        MyJSONBlockStr = Replace(MyJSONBlockStr, SaveJSONStr, LastOrderNoStr)

                        Ndx = Ndx
                    Next i
                    Return MyJSONBlockStr
SkipNumbering:
                    BCnt = HowMany(MyJSONBlockStr, "{", Nothing, True)
                    CCnt = HowMany(MyJSONBlockStr, "}", Nothing, True)
                    If MyTesting AndAlso MyTestingCheckBraces AndAlso BCnt <> CCnt Then Stop
                    SquareBraceOpn = HowMany(MyJSONBlockStr, "[", Nothing, True)
                    SquareBraceCls = HowMany(MyJSONBlockStr, "]", Nothing, True)
                    If MyTesting AndAlso SquareBraceOpn <> SquareBraceCls Then Stop

                    MyJSONBlockStr = FixSDJSONOrders(MyJSONBlockStr, OrderCnt, pOutReason)
                    If retB = MsgBoxResult.Cancel Then GoTo gg

                    BCnt = HowMany(MyJSONBlockStr, "{", Nothing, True)
                    CCnt = HowMany(MyJSONBlockStr, "}", Nothing, True)
                    If MyTesting AndAlso MyTestingCheckBraces AndAlso BCnt <> CCnt Then Stop
                    SquareBraceOpn = HowMany(MyJSONBlockStr, "[", Nothing, True)
                    SquareBraceCls = HowMany(MyJSONBlockStr, "]", Nothing, True)
                    If MyTesting AndAlso SquareBraceOpn <> SquareBraceCls Then Stop

                    Ndx = Ndx
                    Ndx = Ndx
                    SaveName = ""
                    If MyJSONBlockStr = "" Then
                        Ndx = Ndx
                        pOutReason = "Fix SD JSon Items return blanks "
                    Else

                        SaveJSONStr = """all"":"
                        LastOrderNoStr = "],""all"":"
                        B = MyJSONBlockStr.Contains(SaveJSONStr)

                        BCnt = HowMany(MyJSONBlockStr, "{", Nothing, True)
                        CCnt = HowMany(MyJSONBlockStr, "}", Nothing, True)
                        If MyTesting AndAlso MyTestingCheckBraces AndAlso BCnt <> CCnt Then Stop
                        SquareBraceOpn = HowMany(MyJSONBlockStr, "[", Nothing, True)
                        SquareBraceCls = HowMany(MyJSONBlockStr, "]", Nothing, True)
                        If MyTesting AndAlso SquareBraceOpn <> SquareBraceCls Then Stop

                        If MyTestingSDWrites Then
                            My.Computer.FileSystem.WriteAllText(Ztemp & "Response" & MyDoing & "FixedOrders.json", MyJSONBlockStr, False)
                        End If
                        BCnt = 1

                        If MyTestingSDWrites Then
                            My.Computer.FileSystem.WriteAllText(Ztemp & "Response" & MyDoing & "Fixed.json", MyJSONBlockStr, False)
                        End If

                        BCnt = HowMany(MyJSONBlockStr, "{", Nothing, True)
                        CCnt = HowMany(MyJSONBlockStr, "}", Nothing, True)
                        If MyTesting AndAlso MyTestingCheckBraces AndAlso BCnt <> CCnt Then Stop
                        SquareBraceOpn = HowMany(MyJSONBlockStr, "[", Nothing, True)
                        SquareBraceCls = HowMany(MyJSONBlockStr, "]", Nothing, True)
                        If MyTesting AndAlso SquareBraceOpn <> SquareBraceCls Then Stop

                        ' reput ..."all":?? on MyJSONBlockStr
                        MyJSONBlockStr = Left(MyJSONBlockStr, Len(MyJSONBlockStr) - 1) & SuredoneAllCon1

                        BCnt = HowMany(MyJSONBlockStr, "{", Nothing, True)
                        CCnt = HowMany(MyJSONBlockStr, "}", Nothing, True)
                        If MyTesting AndAlso MyTestingCheckBraces AndAlso BCnt <> CCnt Then Stop
                        SquareBraceOpn = HowMany(MyJSONBlockStr, "[", Nothing, True)
                        SquareBraceCls = HowMany(MyJSONBlockStr, "]", Nothing, True)
                        If MyTesting AndAlso SquareBraceOpn <> SquareBraceCls Then Stop

                        ReturnStr = MyJSONBlockStr
                    End If
                End If
            End If
        End If
gg:
        Ndx = HowMany(ReturnStr, """oid"":", Nothing, True)
        If pOutReason <> "" Then
            Ndx = Ndx
        End If
        fnDebug("Fix SD JSON Exit Reason=" & pOutReason & " oidcnt=" & Ndx, 5, False, True, True, False, False, 100000, 10000000L)

        Return ReturnStr

ErrRtn:
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "Fix SD JSON Err=" & Ern & " " & Erd
        If MyTesting Then
            Debugger.Break()
            Resume
        End If
        MsgBox(pOutReason)
        Resume gg
    End Function

    ''' <summary>
    ''' Reworks one order slice so its numbered item object becomes a JSON array. Each "n":{"guid"
    ''' key is stripped, the first item's "item":{ becomes "item":[{ and triple closing braces
    ''' become }]}. Example: "item":{"0":{"guid":"a"}}} ends as "item":[{"guid":"a"}]}. It also
    ''' swaps an empty item object for a placeholder and returns the reworked slice, with MyJSONItem
    ''' holding the last item's text.
    ''' </summary>
    Private Function FixSDJSONItems(ByVal pJSONOrderStr As String, ByVal MyDoing As String, ByRef MyJSONItem As String, Optional ByRef MyJSONItemsAllStr As String = "", Optional ByVal pFixDummyItem As Boolean = False, Optional ByRef pOutReason As String = "") As String
        Dim BCnt As Integer
        Dim ItemNo As Integer
        Dim CCnt As Integer
        Dim SBCnt As Integer
        Dim SCCnt As Integer
        Dim Ndx2 As Integer
        Dim Ndx As Integer
        Dim Ndx0 As Integer
        Dim i As Integer
        Dim PricesVal As String = ""
        Dim QtysVal As String = ""
        Dim ItemsVal As String = ""
        Dim ItemNoCon As String = ""
        Dim SaveVal As String = ""
        ' ReplacementData keeps the untouched input until the end, so outside testing an error
        ' that resumes at gg returns the original slice.
        Dim ReplacementData As String = pJSONOrderStr

        On Error GoTo ErrRtn
        pOutReason = ""
        retB = 0

        Dim Ndx3 As Integer
        Dim DummyItem As String
        Dim SaveDummyItemField As String
        Dim cnt As Integer
        Dim ItemCon As String
        Dim ItemCon2 As String
        Dim LastOIDStr As String
        Dim LastFirstChars As String = ""
        Dim xCnt As Integer

        fnDebug("Fix JSON Order Items Entered doing=" & MyDoing, 5, False, True, True, False, False, 100000, 10000000L)

        WhereAT = "FSDJI enter "

        MyJSONItemsAllStr = ""

        ' Remove dummy item if necessary, and only when UpdateOrders.xml is checked

        DummyItem = DummyItemArray
        Dim Prices() As String = Nothing
        Dim Qtys() As String = Nothing
        Dim ItemNames() As String = Nothing
        Dim Medias() As String = Nothing
        SaveDummyItemField = ""
        ' With the cart-default option on and a raw placeholder present, the order's items, qtys
        ' and prices lists are read and split on *. When there is exactly one item, its sku,
        ' quantity and price replace the placeholder's. Example: items ABC, qtys 3 and prices 9.5
        ' give guid and sku ABC, order_qty 3 and order_price 9.5.
        If pFixDummyItem AndAlso pJSONOrderStr.Contains(DummyItemArrayRaw) Then

            PricesVal = GetJsonVal(pJSONOrderStr, pricesNoFrameCon, -5, True, True, False, "")
            Prices = Split(PricesVal, "*")
            QtysVal = GetJsonVal(pJSONOrderStr, qtysNoFrameCon, -5, True, True, False, "")
            Qtys = Split(QtysVal, "*")
            ItemsVal = GetJsonVal(pJSONOrderStr, otemsNoFrameCon, -5, True, True, False, "")
            ' A blank items value keeps the placeholder sku.
            If ItemsVal = "" Then
                ItemsVal = "00ItemUnknownToSD"
            End If
            ItemNames = Split(ItemsVal, "*")
            If ItemNames.Length = 1 Then
                DummyItem = Replace(Replace(Replace(DummyItemArray, "00ItemUnknownToSD", ItemNames(0)), "qty"":1", "qty"":" & Qtys(0)), "price"":0", "price"":" & Prices(0))
            End If
        End If
        ' Empty item objects are always replaced, either by the plain placeholder or by its
        ' one-item variant.
        pJSONOrderStr = Replace(pJSONOrderStr, ItemArrayNullCon, DummyItem)

        ' The last-order flag is set at MaxOrdersPerBlock, or when the slice contains the first 30
        ' characters of the page's last oid entry from GetLastOrderInfo.
        If SaveOrdNo = MaxOrdersPerBlock Then DoingLastOrder = True
        If Not DoingLastOrder Then
            WhereAT = "FSDJI not last 1 "
            LastOIDStr = GetLastOrderInfo(MyJSONOrderStr, LastFirstChars, pOutReason)
            DoingLastOrder = MyJSONOrderStr.Contains(LastFirstChars)
            If DoingLastOrder Then Ndx = Ndx
        End If

        BCnt = HowMany(pJSONOrderStr, "{", Nothing, True)
        CCnt = HowMany(pJSONOrderStr, "}", Nothing, True)
        If MyTesting AndAlso MyTestingCheckBraces AndAlso BCnt <> CCnt Then Stop
        SBCnt = HowMany(pJSONOrderStr, "[", Nothing, True)
        SCCnt = HowMany(pJSONOrderStr, "]", Nothing, True)
        If MyTesting AndAlso MyTestingCheckBrackets AndAlso Not DoingLastOrder AndAlso SBCnt <> SCCnt Then Stop

        If SaveOrdNo = 16 AndAlso TotalBlockCnt = 1 Then
            Ndx = Ndx
        End If

        ItemNoCon = """" & ItemNo & """:{""guid"""
        If Len(pJSONOrderStr) > 6000 Then
            Ndx = Ndx
            If MyTesting Then

            End If
        End If

        ' The slice from the item object to the end is saved in MyJSONItemsAllStr before any item
        ' keys change.
        Ndx = pJSONOrderStr.IndexOf(Mid(ItemNoCon, 2))

        MyJSONItemsAllStr = PutItemInStr(pJSONOrderStr, Ndx - 1, -3, True, pOutReason) ' Find start of a record item
        WhereAT = "FSDJI before loop "

        ' The item count is the number of "guid": keys. An item whose numbered key is missing ends
        ' the loop early with a debug log.
        cnt = HowMany(pJSONOrderStr, """guid"":", Nothing, True)
        For ItemNo = 0 To cnt - 1 ' Once here, now go through all of the items again
            WhereAT = "FSDJI  loop " & ItemNo
            MyJSONItem = ""

            BCnt = HowMany(pJSONOrderStr, "{", Nothing, True)
            CCnt = HowMany(pJSONOrderStr, "}", Nothing, True)
            If MyTesting AndAlso MyTestingCheckBraces AndAlso BCnt <> CCnt Then Stop
            SBCnt = HowMany(pJSONOrderStr, "[", Nothing, True)
            SCCnt = HowMany(pJSONOrderStr, "]", Nothing, True)
            If MyTesting AndAlso MyTestingCheckBrackets AndAlso Not DoingLastOrder AndAlso SBCnt <> SCCnt Then Stop

            ItemNoCon = """" & ItemNo & """:{""guid"""
            SaveVal = """guid"""

            Ndx3 = pJSONOrderStr.IndexOf("""guid""") + 1 ' Should be the 1st item, probably the only

            Ndx = pJSONOrderStr.IndexOf(ItemNoCon)
            If Not pJSONOrderStr.Contains(ItemNoCon) Then
                fnDebug("guid missing itemcnt=" & ItemNo & " OrdNo=" & SaveOrdNo & " orderinfo=" & Microsoft.VisualBasic.Left(pJSONOrderStr, 60) & vbCrLf & pJSONOrderStr, 5, False, True, True, False, False, 100000, 10000000L)
                Exit For
            End If

            If ItemNo > 0 Then
                Ndx = Ndx
            End If

            Ndx = pJSONOrderStr.IndexOf(Mid(ItemNoCon, 2))

            ' MyJSONItem is the item's text from its guid key to the next closing brace.
            MyJSONItem = PutItemInStr(pJSONOrderStr, Ndx - 1, ItemNo, False, pOutReason)
            If MyJSONItem = "" Then
                Ndx = Ndx
            ElseIf Not MyJSONItem.Contains(JsonRAWItemArrayCon) AndAlso ItemNo = 0 Then
                Ndx = Ndx
            ElseIf Not MyJSONItem.Contains(JsonRAWItemArrayCon) AndAlso ItemNo > 0 Then
                Ndx = Ndx
            End If

            ' Item 0's key becomes a bare "guid", because its brace comes from rewriting "item":{
            ' further down; later items need their own opening brace back. i is the expected brace
            ' surplus for the test-mode check.
            i = 1
            If ItemNo > 0 Then
                SaveVal = "{" & SaveVal
                i = 0
            End If
            ' Replace with start 1 and count 1 changes only the first match.
            pJSONOrderStr = Replace(pJSONOrderStr, ItemNoCon, SaveVal, 1, 1)

            BCnt = HowMany(pJSONOrderStr, "{", Nothing, True)
            CCnt = HowMany(pJSONOrderStr, "}", Nothing, True)
            If MyTesting AndAlso MyTestingCheckBraces AndAlso BCnt <> CCnt - i Then Stop

            If ItemNo = 0 Then
                WhereAT = "FSDJI Ptr0 "
                If ItemNo > 1 Then
                    Ndx = Ndx
                End If
                BCnt = HowMany(pJSONOrderStr, "{", Nothing, True)
                CCnt = HowMany(pJSONOrderStr, "}", Nothing, True)
                If MyTesting AndAlso MyTestingCheckBraces AndAlso BCnt <> CCnt - 1 Then Stop
                SBCnt = HowMany(pJSONOrderStr, "[", Nothing, True)
                SCCnt = HowMany(pJSONOrderStr, "]", Nothing, True)
                If MyTesting AndAlso MyTestingCheckBrackets AndAlso Not DoingLastOrder AndAlso SBCnt <> SCCnt Then Stop

                ' New Kind SureDone 5-7-2019 """item"":{
                ItemCon = """item"":{"
                ItemCon2 = """item"":[{"

                B = pJSONOrderStr.Contains(ItemCon)
                Ndx2 = pJSONOrderStr.IndexOf(ItemCon)
                pJSONOrderStr = Replace(pJSONOrderStr, ItemCon, ItemCon2, 1, 1)

                BCnt = HowMany(pJSONOrderStr, "{", Nothing, True)
                CCnt = HowMany(pJSONOrderStr, "}", Nothing, True)
                If MyTesting AndAlso MyTestingCheckBraces AndAlso BCnt <> CCnt - 1 Then Stop
                SBCnt = HowMany(pJSONOrderStr, "[", Nothing, True)
                SCCnt = HowMany(pJSONOrderStr, "]", Nothing, True)
                If MyTesting AndAlso Not DoingLastOrder AndAlso SBCnt - 1 <> SCCnt Then Stop

                Ndx0 = pJSONOrderStr.IndexOf("}}}")
                If Ndx0 < 0 Then
                    Ndx = Ndx
                End If

                ' Every }}} in the slice becomes }]}, which closes the item array opened just
                ' above.
                pJSONOrderStr = Replace(pJSONOrderStr, "}}}", "}]}")
                BCnt = HowMany(pJSONOrderStr, "{", Nothing, True)
                CCnt = HowMany(pJSONOrderStr, "}", Nothing, True)
                If MyTesting AndAlso MyTestingCheckBraces AndAlso BCnt <> CCnt Then Stop
                SBCnt = HowMany(pJSONOrderStr, "[", Nothing, True)
                SCCnt = HowMany(pJSONOrderStr, "]", Nothing, True)
                If MyTesting AndAlso MyTestingCheckBrackets AndAlso Not DoingLastOrder AndAlso SBCnt <> SCCnt Then Stop

                If Ndx2 > 0 Then
                    BCnt = HowMany(pJSONOrderStr, "{", Nothing, True)
                    CCnt = HowMany(pJSONOrderStr, "}", Nothing, True)
                    If MyTesting AndAlso MyTestingCheckBraces AndAlso BCnt <> CCnt Then Stop
                    SBCnt = HowMany(pJSONOrderStr, "[", Nothing, True)
                    SCCnt = HowMany(pJSONOrderStr, "]", Nothing, True)
                    If MyTesting AndAlso MyTestingCheckBrackets AndAlso Not DoingLastOrder AndAlso SBCnt <> SCCnt Then Stop
                End If
            Else
                BCnt = HowMany(pJSONOrderStr, "{", Nothing, True)
                CCnt = HowMany(pJSONOrderStr, "}", Nothing, True)
                If MyTesting AndAlso MyTestingCheckBraces AndAlso BCnt <> CCnt Then Stop

                ItemCon = "}}"
                ItemCon2 = "}"

                B = pJSONOrderStr.Contains(ItemCon)

                BCnt = HowMany(pJSONOrderStr, "{", Nothing, True)
                CCnt = HowMany(pJSONOrderStr, "}", Nothing, True)
                If MyTesting AndAlso MyTestingCheckBraces AndAlso BCnt <> CCnt Then Stop
            End If

            WhereAT = "FSDJI 55555 "

            BCnt = HowMany(pJSONOrderStr, "{", Nothing, True)
            CCnt = HowMany(pJSONOrderStr, "}", Nothing, True)
            If MyTesting AndAlso MyTestingCheckBraces AndAlso BCnt <> CCnt Then Stop

            Ndx = Ndx
            If MyTestingSDWrites Then
                My.Computer.FileSystem.WriteAllText(Ztemp & "Response" & MyDoing & "FixingItem" & ItemNo & ".json", pJSONOrderStr, False)
            End If

            Ndx2 = pJSONOrderStr.IndexOf("""publish""[")
            If MyTesting AndAlso Ndx2 > 0 Then
                Stop
            End If

            BCnt = HowMany(pJSONOrderStr, "{", Nothing, True)
            CCnt = HowMany(pJSONOrderStr, "}", Nothing, True)
            If MyTesting AndAlso MyTestingCheckBraces AndAlso BCnt <> CCnt Then Stop
            SBCnt = HowMany(pJSONOrderStr, "[", Nothing, True)
            SCCnt = HowMany(pJSONOrderStr, "]", Nothing, True)
            If MyTesting AndAlso MyTestingCheckBrackets AndAlso Not DoingLastOrder AndAlso SBCnt <> SCCnt Then Stop

        Next ItemNo

        If pFixDummyItem AndAlso Not ItemNames Is Nothing AndAlso cnt <> ItemNames.Length Then
            pOutReason = "Possible unknown item to SureDone. Number of items in array (" & cnt & ") <> number in items field (" & ItemNames.Length & "). " & pOutReason
            If ItemNames.Length > 1 Then
                For xCnt = 0 To ItemNo - 1

                Next
            End If

            ErrorLogHandling.WriteLog("WARNING" & vbTab & vbTab & vbTab & pOutReason, True, "", "", "", "", "", "")
        End If

        BCnt = HowMany(pJSONOrderStr, "{", Nothing, True)
        CCnt = HowMany(pJSONOrderStr, "}", Nothing, True)
        If MyTesting AndAlso MyTestingCheckBraces AndAlso BCnt <> CCnt Then Stop
        SBCnt = HowMany(pJSONOrderStr, "[", Nothing, True)
        SCCnt = HowMany(pJSONOrderStr, "]", Nothing, True)
        If MyTesting AndAlso MyTestingCheckBrackets AndAlso Not DoingLastOrder AndAlso SBCnt <> SCCnt Then Stop

        If MyTestingSDWrites Then
            My.Computer.FileSystem.WriteAllText(Ztemp & "Response" & MyDoing & "FixedItem" & ItemNo & ".json", pJSONOrderStr, False)
        End If

        WhereAT = "FSDJI exitiing "
        ReplacementData = pJSONOrderStr
gg:
        If pJSONOrderStr <> "" AndAlso MyJSONItem = "" Then
            Ndx = Ndx
        End If
        ' The exit log counts item arrays already in array form against those still in
        ' numbered-object form.
        Ndx = HowMany(ReplacementData, JSONItemArrayCon, Nothing, True)
        Ndx2 = HowMany(ReplacementData, JsonRAWItemArrayCon, Nothing, True)
        If pOutReason <> "" Then
            Ndx = Ndx
        End If
        fnDebug("Fix SD JSON Items Exit Reason=" & pOutReason & " GoodItemcnt=" & Ndx & " BadItemcnt=" & Ndx2, 5, False, True, True, False, False, 100000, 10000000L)
        Return ReplacementData

ErrRtn:
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "Fix SD JSON Items Err=" & Ern & " " & Erd
        If MyTesting Then
            Debugger.Break()
            Resume
        End If
        DoErrorsNoReturnStd(pOutReason, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume gg
    End Function

    ''' <summary>
    ''' Finds the last "oid":" entry in the module field MyJSONBlockStr, returns its value and sets
    ''' pOutFirstChars to the 30 characters starting at that key. Example: a key at 0-based 100
    ''' makes Ndx 101, then 108 after its 7 characters; a value 1234 closes at 0-based 111, so i is
    ''' 112 and Mid(…, 108, 4) returns 1234. When the key is not found the result stays Nothing and
    ''' pOutReason is set.
    ''' </summary>
    Private Function GetLastOrderInfo(MyJSONOrderStr As String, ByRef pOutFirstChars As String, Optional ByRef pOutReason As String = "") As String
        Dim Ndx As Integer
        Dim i As Integer
        Dim LastOrderInfoKeyCon As String = ""
        pOutReason = ""
        On Error GoTo ErrRtn
        Ndx = 1

        LastOrderInfoKeyCon = """oid"":"""

        Ndx = MyJSONBlockStr.LastIndexOf(LastOrderInfoKeyCon) + 1
        If Ndx <= 0 Then ' Could be in ThreeMonth or other group and is the last one 
            Ndx = Ndx
            pOutReason = "Cannot find oid string. string=" & LastOrderInfoKeyCon & " data=" & MyJSONOrderStr
        Else
            Ndx = Ndx + Len(LastOrderInfoKeyCon)
            i = MyJSONBlockStr.IndexOf("""", Ndx + 1) + 1
            GetLastOrderInfo = Mid(MyJSONBlockStr, Ndx, i - Ndx)

            pOutFirstChars = Mid(MyJSONBlockStr, Ndx - Len(LastOrderInfoKeyCon), 30)  ' Makes sure it is unique, back off what is found so as the beginning of the block for the last order

            Ndx = Ndx
        End If
gg:
        fnDebug("Get Last Order Info " & GetLastOrderInfo & " " & pOutReason, 6, False, True, True, False, False, 100000, 10000000L)
        Exit Function

ErrRtn:
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "Fix SD JSON Items Err=" & Ern & " " & Erd
        If MyTesting Then
            Debugger.Break()
            Resume
        End If
        DoErrorsNoReturnStd(pOutReason, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume gg
    End Function

    ' This JSON source is a mess.  There are all kinds of repaired needed.
    Private Function FixSDJSONOrders(ByVal JSONData4Block As String, ByRef OrderCnt As Integer, Optional ByRef pOutReason As String = "") As String
        Dim Ndx As Integer
        Dim Ndx0 As Integer
        Dim Ndx2 As Integer
        Dim BCnt As Integer
        Dim CCnt As Integer
        Dim SBCnt As Integer
        Dim SCCnt As Integer
        Dim Ndx3 As Integer
        Dim RecL As Integer
        Dim FindStr As String = ""
        Dim ItemCon As String = ""
        Dim SaveItemOrderInfo As String = ""
        Dim SaveXCon As String = ""
        Dim SaveId As String = ""
        Dim OrderItemInfoStr As String = ""
        Dim OrderBlockStr As String = ""
        Dim ReCon As String = ""
        FixSDJSONOrders = JSONData4Block
        Dim TempNdx1 As Integer
        Dim TempNdx2 As Integer
        Dim ItemNumberVal As String = ""

        On Error GoTo ErrRtn
        Dim OrderItemInfo As String = ""
        pOutReason = ""
        retB = 0
        Dim i As Integer
        Dim Ndx4 As Integer
        Dim PrevNdx2 As Integer
        Dim OidCnt As Integer
        Dim GuidCnt As Integer
        Dim MaxLen As Integer
        Dim TempNdx As Integer
        Dim XNdx3 As Integer
        Dim LastOrderNoStr As String

        fnDebug("Fix SD JSON Orders Entered ", 5, False, True, True, False, False, 100000, 10000000L)

        ' Section makes an Item to fit a JSON Array close
        Ndx = Ndx
        ' Orders whose item object is empty get the placeholder item array at once, before the
        ' numbered keys are touched.
        JSONData4Block = Replace(JSONData4Block, ItemArrayNullCon, "" & """item"":[{""guid"":""00ItemUnknownToSD"",""order_qty"":1,""order_price"":0,""sku"":""00ItemUnknownToSD""}]}")
        ' The page is wrapped as {"Orders":[ … ]}, so that once the numeric order keys are
        ' stripped the orders read as array elements.
        JSONData4Block = OpnCurlyBrace & """Orders"":[" & JSONData4Block & "]}"
        BCnt = HowMany(JSONData4Block, "{", Nothing, True)
        CCnt = HowMany(JSONData4Block, "}", Nothing, True)
        If MyTesting AndAlso MyTestingCheckBraces AndAlso BCnt <> CCnt Then Stop
        SBCnt = HowMany(JSONData4Block, "[", Nothing, True)
        SCCnt = HowMany(JSONData4Block, "]", Nothing, True)
        If MyTesting AndAlso SBCnt <> SCCnt Then Stop

        If MyTestingSDWrites Then
            My.Computer.FileSystem.WriteAllText(Ztemp & "ResponseFixedOrdersWithNumbers.json", JSONData4Block, False)
        End If

        WhereAT = "FSDJO, start loop1 " & OrderCnt
        ' The first pass strips each numbered order key, changing "i":{"oid to {"oid at the first
        ' match only. Example: {"Orders":[{"1":{"oid":…},"2":{"oid":…}}]} becomes
        ' {"Orders":[{"oid":…},{"oid":…}}]}, and the ending trim removes the extra brace.
        For i = 1 To OrderCnt
            WhereAT = "FSDJO, loop " & i & " out of " & OrderCnt
            SaveOrdNo = i
            If i = 21 Then Ndx = Ndx
            If SaveOrdNo = MaxOrdersPerBlock Then
                Ndx = Ndx
            End If
            If i >= 18 AndAlso TotalBlockCnt = 1 Then
                Ndx = Ndx
            End If
            BCnt = HowMany(JSONData4Block, "{", Nothing, True)
            CCnt = HowMany(JSONData4Block, "}", Nothing, True)
            If MyTesting AndAlso MyTestingCheckBraces AndAlso BCnt <> CCnt Then Stop

            If i = 1 Then
                BCnt = HowMany(JSONData4Block, "{", Nothing, True)
                CCnt = HowMany(JSONData4Block, "}", Nothing, True)
                If MyTesting AndAlso MyTestingCheckBraces AndAlso BCnt <> CCnt Then Stop

                ' on first id SuredoneOrderUnique is not yet defined
                FindStr = "{""" & i & """:{""oid"
                SaveId = SDOrderUnique & "{""oid"

                Ndx0 = JSONData4Block.IndexOf(FindStr)

                JSONData4Block = Replace(JSONData4Block, FindStr, SaveId, 1, 1)

                BCnt = HowMany(JSONData4Block, "{", Nothing, True)
                CCnt = HowMany(JSONData4Block, "}", Nothing, True)
                If MyTesting AndAlso MyTestingCheckBraces AndAlso BCnt <> CCnt - 1 Then Stop

                ' The page must end with four closing braces before ]}. One is dropped to balance
                ' the brace removed with the "1": key, and any other ending stops with a reason.
                If JSONData4Block.EndsWith("}}}}]}") Then
                    JSONData4Block = Microsoft.VisualBasic.Left(JSONData4Block, Len(JSONData4Block) - 6) & "}}}]}"
                Else
                    If MyTesting Then Stop
                    pOutReason = "Not ending in } "
                    GoTo gg
                End If

                BCnt = HowMany(JSONData4Block, "{", Nothing, True)
                CCnt = HowMany(JSONData4Block, "}", Nothing, True)
                If MyTesting AndAlso MyTestingCheckBraces AndAlso BCnt <> CCnt Then Stop

                FindStr = """}}},"""
                SaveId = """}},"""
                Ndx0 = JSONData4Block.IndexOf(FindStr)

                BCnt = HowMany(JSONData4Block, "{", Nothing, True)
                CCnt = HowMany(JSONData4Block, "}", Nothing, True)
                If MyTesting AndAlso MyTestingCheckBraces AndAlso BCnt <> CCnt Then Stop

                FindStr = """}}},"""
                SaveId = """}},"""
                Ndx0 = JSONData4Block.IndexOf(FindStr)

                BCnt = HowMany(JSONData4Block, "{", Nothing, True)
                CCnt = HowMany(JSONData4Block, "}", Nothing, True)
                If MyTesting AndAlso MyTestingCheckBraces AndAlso BCnt <> CCnt Then Stop

            Else
                WhereAT = "FSDJO, loop else " & i & " out of " & OrderCnt

                FindStr = """" & i & """:{""oid"
                SaveId = SDOrderUnique & "{""oid"

                Ndx0 = JSONData4Block.IndexOf(FindStr)

                JSONData4Block = Replace(JSONData4Block, FindStr, SaveId, 1, 1)

                BCnt = HowMany(JSONData4Block, "{", Nothing, True)
                CCnt = HowMany(JSONData4Block, "}", Nothing, True)
                If MyTesting AndAlso MyTestingCheckBraces AndAlso BCnt <> CCnt Then Stop

                FindStr = """}}},"""
                SaveId = """}},"""
                Ndx0 = JSONData4Block.IndexOf(FindStr)

            End If

            BCnt = HowMany(JSONData4Block, "{", Nothing, True)
            CCnt = HowMany(JSONData4Block, "}", Nothing, True)
            If MyTesting AndAlso MyTestingCheckBraces AndAlso BCnt <> CCnt Then Stop

            If Not JSONData4Block.Contains(FindStr) Then
                Ndx = Ndx
            End If

        Next i
        fnDebug("Fix SD JSON Orders Pass 2 ordno=" & i & " out of " & OrderCnt, 5, False, True, True, False, False, 100000, 10000000L)
        BCnt = HowMany(JSONData4Block, "{", Nothing, True)
        CCnt = HowMany(JSONData4Block, "}", Nothing, True)
        If MyTesting AndAlso MyTestingCheckBraces AndAlso BCnt <> CCnt Then Stop
        SBCnt = HowMany(JSONData4Block, "[", Nothing, True)
        SCCnt = HowMany(JSONData4Block, "]", Nothing, True)
        If MyTesting AndAlso SBCnt <> SCCnt Then Stop

        ' Remove all the no item fields
        FindStr = """}}},""all"":"
        BCnt = HowMany(JSONData4Block, "{", Nothing, True)
        CCnt = HowMany(JSONData4Block, "}", Nothing, True)
        If MyTesting AndAlso MyTestingCheckBraces AndAlso BCnt <> CCnt Then Stop

        If MyTestingSDWrites Then
            My.Computer.FileSystem.WriteAllText(Ztemp & "ResponseFixedOrdersNoNumbers.json", JSONData4Block, False)
        End If

        Ndx2 = 1
        WhereAT = "FSDJO, for loop start "
        ' The second pass cuts each order from its {"oid": start to its end marker, passes it to
        ' the per-order item routine and puts the result back in the same place.
        For i = 1 To OrderCnt

            WhereAT = "FSDJO, loop2 " & i
            SaveOrdNo = i
            If SaveOrdNo = MaxOrdersPerBlock Then DoingLastOrder = SaveOrdNo = MaxOrdersPerBlock

            SaveJSONStr = JSONData4Block
            If i >= 20 Then
                Ndx = Ndx
            End If

            Ndx4 = Ndx
            PrevNdx2 = Ndx2

            TempNdx1 = 0
            TempNdx2 = 0
            ItemNumberVal = ""

            ' IndexOf is 0-based, so adding 1 makes Ndx a 1-based position for Mid, and 0 then
            ' means not found.
            Ndx = JSONData4Block.IndexOf("{""oid"":", Ndx2) + 1
            If Ndx <= 0 Then
                pOutReason = "Order/Item fixing cannot find start string {""oid"": data=" & Left(JSONData4Block, 50)
                GoTo gg
            End If
            OrderBlockStr = Mid(JSONData4Block, Ndx, 1000)

            Ndx3 = JSONData4Block.IndexOf(SDOrderEndAltNoItemStr, Ndx) + 1
            ' An order normally ends at }}}, which closes the item, the item object and the order.
            ' The no-item ending is used when it comes first, and the last order ends at }}}]
            ' instead.
            Ndx2 = JSONData4Block.IndexOf("}}},", Ndx) + 1
            If Ndx3 < Ndx2 AndAlso Ndx3 > Ndx Then
                Ndx = Ndx
                Ndx2 = Ndx3
                Ndx2 = Ndx2 + (SDOrderEndAltNoItemStr.Length - 4)
                Ndx = Ndx
            End If
            RecL = Ndx2 - Ndx
            If Ndx2 <= 0 Then
                Ndx2 = JSONData4Block.IndexOf("}}}]", Ndx) + 1 ' At end of item[]  and no more Orders
            End If
            If Ndx2 <= 0 Then
                pOutReason = "Order/Item fixing cannot find end string }}}, data=" & Mid(JSONData4Block, Ndx0, 50)
                GoTo gg
            End If
            Ndx0 = Ndx

            ' Ndx2 moves past the four-character marker so the slice includes it. Example: a
            ' marker at 1-based 900 and an order start at 120 give Ndx2 904 and a slice of 784
            ' characters.
            Ndx2 = Ndx2 + Len("}}},")
            RecL = Ndx2 - Ndx

            OrderBlockStr = Mid(JSONData4Block, Ndx0, Ndx2 - Ndx) ' All of the items
            Ndx = Ndx

            If OrderBlockStr.Contains("""2441""") Then Ndx = Ndx

            OidCnt = HowMany(OrderBlockStr, """oid""", Nothing, True)
            GuidCnt = HowMany(OrderBlockStr, """guid""", Nothing, True)
            MaxLen = 2500 + GuidCnt * 500
            If OrderBlockStr.Length > MaxLen Then
                Ndx = Ndx
            End If

            OidCnt = HowMany(OrderBlockStr, """oid""", Nothing, True)
            ' More than two oids in one slice stops with a reason. Exactly two means the order had
            ' no item array and ran into the next order; if the text before the second oid has no
            ' "item": key, a placeholder item array is inserted.
            If OidCnt > 2 Then
                pOutReason = "Improper JSON oids>2 Cannot parse oidcnt=" & OidCnt & " Near Cnt=" & i & " near=" & Left(OrderBlockStr, 100)
                GoTo gg
            End If
            If OidCnt = 2 Then
                SaveXCon = "shiplabels"":"
                pOutReason = "Cannot parse OIDs OrderCnt" & OidCnt & " Near Cnt=" & i

                TempNdx = OrderBlockStr.IndexOf(SaveXCon)
                XNdx3 = TempNdx

                If TempNdx <= 0 Then
                    pOutReason = "improper JSON/ Item Array missing and shiplabels tag not found near & left(s,i)"
                    GoTo gg
                End If
                XNdx3 = OrderBlockStr.IndexOf("""oid""", 10)
                OrderItemInfoStr = Left(OrderBlockStr, XNdx3 - 1)
                If Not OrderItemInfoStr.Contains("""item"":") Then
                    ItemCon = """item"":"
                    TempNdx = OrderBlockStr.IndexOf("}", XNdx3) + 1
                    If TempNdx > 0 Then
                        SaveItemOrderInfo = OrderBlockStr
                        Ndx4 = XNdx3
                        'Don't add an item name when the sku does not exist in the store
                        OrderBlockStr = Left(SaveItemOrderInfo, TempNdx + 1) & """item"":[{""guid"":""00ItemUnknownToSD"",""order_qty"":1,""order_price"":0,""sku"":""00ItemUnknownToSD""}]}" & Mid(SaveItemOrderInfo, XNdx3 + Len(SaveXCon) + 7)
                        Ndx = Ndx
                    Else
                        pOutReason = "Invalid formatted json missing ""item"": and ending } " & SaveXCon & "order block=" & i & OrderBlockStr
                        GoTo gg
                    End If
                End If
            End If

            ' Now fix the items.
            WhereAT = "FSDJO, loop2 g 1111 " & i

            OidCnt = HowMany(OrderBlockStr, """oid""", Nothing, True)
            ' After that, exactly one oid must remain or the block stops with a reason.
            If OidCnt <> 1 Then
                pOutReason = "Cannot parse OIDs OrderCnt" & OidCnt & " Near Cnt=" & i
                GoTo gg
            End If

            MyJSONOrderStr = OrderBlockStr
            If TotalBlockCnt = 1 AndAlso i = 50 Then Ndx = Ndx

            If MyJSONOrderStr.Length > 5000 Then Ndx = Ndx
            If i >= 20 Then Ndx = Ndx

            ' The item routine gets the cart-default checkbox as pFixDummyItem, which decides
            ' whether a single-item placeholder takes the order's own sku, quantity and price.
            LastOrderNoStr = FixSDJSONItems(MyJSONOrderStr, ItemCon, OrderItemInfo, pFixDummyItem:=FormCartDefaults.chkFixSureDoneItemsArray.Checked, pOutReason:=pOutReason)
            If retB = MsgBoxResult.Cancel Then
                GoTo gg
            End If
            If pOutReason <> "" Then
                Ndx = Ndx
            End If
            If LastOrderNoStr = "" Then Ndx = Ndx
            BCnt = HowMany(LastOrderNoStr, "{", Nothing, True)
            CCnt = HowMany(LastOrderNoStr, "}", Nothing, True)
            If MyTesting AndAlso MyTestingCheckBraces AndAlso BCnt <> CCnt Then Stop
            SBCnt = HowMany(LastOrderNoStr, "[", Nothing, True)
            SCCnt = HowMany(LastOrderNoStr, "]", Nothing, True)
            If MyTesting AndAlso MyTestingCheckBrackets AndAlso Not DoingLastOrder AndAlso SBCnt <> SCCnt Then Stop

            If OrderItemInfo = "" Then
                Ndx = Ndx
            End If
            If OrderItemInfo <> "" AndAlso Not OrderItemInfo.Contains("""item"":") Then
                Ndx = Ndx
            End If
            ' Left up to Ndx0 - 1 and Mid from Ndx2 drop exactly the sliced order, which ran from
            ' 1-based Ndx0 to Ndx2 - 1, and the reworked text goes in its place.
            JSONData4Block = Left(JSONData4Block, Ndx0 - 1) & LastOrderNoStr & Mid(JSONData4Block, Ndx2)

            Ndx = Ndx
            If MyTestingSDWrites Then
                My.Computer.FileSystem.WriteAllText(Ztemp & "ResponseFixedOrdersFixingItems_" & i & ".json", JSONData4Block, False)
            End If
            ' The next search restarts at this order's 1-based start. As a 0-based IndexOf start
            ' that is one character past its opening brace, so the reworked order is skipped even
            ' if its length changed.
            Ndx2 = Ndx0

            WhereAT = "FSDJO, loop2 next " & i & " end=" & Ndx2
        Next i
        FixSDJSONOrders = JSONData4Block

' On an early exit the result is the input as received, because the function's name was last
' assigned before the page was wrapped.
gg:
        fnDebug("Fix SD JSON Orders Exit reason=" & pOutReason & " Block=" & TotalBlockCnt & " OrderNo=" & SaveOrdNo, 5, False, True, True, False, False, 100000, 10000000L)
        If pOutReason <> "" Then
            Ndx = Ndx
        End If
        If DebugLevel = 6 Then
            fnDebug("Fix SD JSON Orders Exit Funrc=" & FixSDJSONOrders, 5, False, True, True, False, False, 100000, 10000000L)
        End If
        Exit Function

ErrRtn:
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "Fix SD JSON Orders Err=" & Ern & " " & Erd
        If MyTesting Then
            Debugger.Break()
        End If
        DoErrorsNoReturnStd(pOutReason, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume gg
    End Function

    ''' <summary>
    ''' Cuts item text out of an order slice. With pAll it returns everything from the first
    ''' "item":{ (or item":[) to the end; otherwise it returns the first "guid": key through the
    ''' next closing brace. Example: in {"guid":"a"} the key is found at 1-based 2 and the brace at
    ''' 12, so Mid(…, 2, 11) returns "guid":"a"}. When nothing is found, pOutReason is set and the
    ''' result is Nothing, which equals "" in VB string compares.
    ''' </summary>
    Private Function PutItemInStr(pJSONOrderStr As String, ByVal pI As Integer, Optional ByVal pItemPtr As Integer = -3, Optional ByVal pAll As Boolean = False, Optional ByRef pOutReason As String = "") As String
        Dim Ndx As Integer
        Dim Ndx2 As Integer
        Dim Ndx4 As Integer
        Dim LenX As Integer
        Dim Ndx3 As Integer
        Dim SavePointerStr As String = ""

        On Error GoTo ErrRtn
        pOutReason = ""
        WhereAT = "PIIS Enter"

        If Len(pJSONOrderStr) > 5000 Then
            If MyTesting Then
                Ndx = Ndx
            End If
        End If

        Ndx = pI
        If Ndx <= 0 Then
            If pItemPtr >= 0 Then
                Ndx = pJSONOrderStr.IndexOf(Mid("""" & pItemPtr & """:{""guid""", 2)) - 1
            End If
        End If
        If pItemPtr > 0 Then
            Ndx = Ndx
        End If
        Dim ItemArrayDMY As String = "item:{""0"",{""guid"":""00ItemUnknownToSD"",""sku"":""00ItemUnknownToSD""}}},"
        Ndx = pJSONOrderStr.IndexOf("""item"":{}")

        If Ndx > 0 Then Ndx = Ndx
        ' In Suredone the item info can be appended any time
        If pAll Then

            WhereAT = "PIIS ALL "
            ' The +1 turns the 0-based IndexOf into a 1-based position, so -1 (not found) becomes
            ' 0 and fails the test below.
            Ndx2 = pJSONOrderStr.IndexOf(JsonRAWItemArrayCon) + 1

            If Ndx2 <= 0 Then
                Ndx2 = pJSONOrderStr.IndexOf("item"":[") + 1
            End If
            If Ndx2 <= 0 Then
                ' This record may nnot have items.
                pOutReason = "Item RAW Array not found " & JsonRAWItemArrayCon
            Else
                PutItemInStr = Mid(pJSONOrderStr, Ndx2)
            End If
        Else
            WhereAT = "PIIS Not ALL"
            SavePointerStr = """guid"":"
            Ndx2 = pJSONOrderStr.IndexOf(SavePointerStr) + 1

            If Ndx2 <= 0 Then
                pOutReason = "Item Array not found " & SavePointerStr
            Else
                Ndx4 = pJSONOrderStr.IndexOf("}", Ndx2) + 1
                PutItemInStr = Mid(pJSONOrderStr, Ndx2, Ndx4 - Ndx2 + 1)
                GoTo gg ' Right now only the ordinal items

                If Ndx > -1 Then
                    Ndx2 = pJSONOrderStr.IndexOf("}}}", Ndx)
                    If Ndx2 > -1 Then
                        Ndx4 = pJSONOrderStr.IndexOf("}", Ndx2)
                        Ndx3 = pJSONOrderStr.IndexOf("""shiplabels"":", Ndx)
                        LenX = Ndx2 - Ndx + 3
                        If Ndx4 > Ndx2 Then
                            PutItemInStr = Mid(pJSONOrderStr, Ndx + 1, Ndx4 - Ndx + 1)
                        Else
                            Ndx = Ndx
                        End If
                        Ndx = Ndx
                    Else
                        Ndx = Ndx
                    End If
                Else
                    Ndx = Ndx
                End If
            End If

        End If
' A failure also writes the whole slice to the debug log before the exit line.
gg:
        If pOutReason <> "" Then
            fnDebug("Put Item In Str data=" & pJSONOrderStr, 5, False, True, True, False, False, 100000, 10000000L)
        End If
        fnDebug("Put Item In Str Exit reason=" & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Function

ErrRtn:
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "Put Item In Str Err=" & Ern & " " & Erd
        If MyTesting Then
            Debugger.Break()
            Resume
        End If
        DoErrorsNoReturnStd(pOutReason, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume gg
    End Function

End Module
