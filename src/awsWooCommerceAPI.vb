Imports System.IO
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

''' <summary>
''' Talks to the WooCommerce{API} store of ThisStoreNdx through the WooCommerce REST API v3. The
''' store's base URL comes from txtBaseURL, the consumer key from txtCartID and the consumer secret
''' from the password box. WooCommerceAPIGetOrders downloads the orders into FileToImport through
''' JSON2TDT, and WooCommerceAPIFlagOrder moves an imported order to the done status so the next
''' download, which asks for the accepted statuses, does not fetch it again.
''' </summary>
Module awsWooCommerceAPI
    Public Const WooCommerceAPIBaseURLCon As String = "https://[YourStoreURL].com/wp-json/wc/v3/"
    ''' <summary>
    ''' The order fields written to the import file under their own names, then the billing and
    ''' shipping address fields as billing_x and shipping_x, shipping_method, and each line item's
    ''' fields as item_x, one line item a row.
    ''' </summary>
    Private Const WCOrderFieldsCon As String = "id,number,status,currency,date_created,date_modified,date_paid,customer_id,customer_note,payment_method,payment_method_title,transaction_id,discount_total,shipping_total,total_tax,total"
    Private Const WCAddressFieldsCon As String = "first_name,last_name,company,address_1,address_2,city,state,postcode,country,email,phone"
    Private Const WCLineFieldsCon As String = "id,product_id,variation_id,sku,name,quantity,price,subtotal,total,total_tax"
    ''' <summary>Used when the store's Status Done box is blank.</summary>
    Private Const WCStatusDoneCon As String = "completed"
    ''' <summary>The REST API sends at most 100 records a page.</summary>
    Private Const WCMaxPerPageCon As Integer = 100

    ''' <summary>
    ''' Sends one call to pRoute (relative to the v3 root, e.g. "orders?page=1") and returns the
    ''' reply in pOutJSON. A base URL without "/wp-json/" gets "wp-json/wc/v3/" added. With
    ''' pUseAuthHeader the key and secret go in an HTTP Basic header, otherwise in the query string.
    ''' An error status returns False with the store's reply in pOutJSON and pOutReason.
    ''' </summary>
    Public Function WooCommerceAPISend(ByVal pRoute As String, ByVal pMethod As String, Optional ByVal pBody As String = "",
                                       Optional ByRef pOutJSON As String = "", Optional ByVal pUseAuthHeader As Boolean = True,
                                       Optional ByRef pOutReason As String = "") As Boolean
        Dim URL As String = Trim(FormStores.txtBaseURL(ThisStoreNdx).Text)
        Dim Key As String = FormStores.txtCartID(ThisStoreNdx).Text
        Dim Secret As String = DecodePSWD(FormStores.txtPW(ThisStoreNdx).Text)
        pOutJSON = ""
        pOutReason = ""
        Try
            If URL = "" Then
                pOutReason = "Base URL/WooCommerce API path is blank"
                Exit Try
            End If
            If Not URL.EndsWith("/") Then URL &= "/"
            If Not URL.Contains("/wp-json/") Then URL &= "wp-json/wc/v3/"
            URL &= pRoute
            If Not pUseAuthHeader Then
                URL &= If(URL.Contains("?"), "&", "?") & "consumer_key=" & Uri.EscapeDataString(Key) & "&consumer_secret=" & Uri.EscapeDataString(Secret)
            End If
            fnDebug("WooCommerce API Send " & pMethod & " " & pRoute, 5, False, True, True)
            Dim Request As HttpWebRequest = CType(WebRequest.Create(URL), HttpWebRequest)
            Request.Method = pMethod
            Request.Accept = "application/json"
            If pUseAuthHeader Then
                Request.Headers.Add("Authorization", "Basic " & Convert.ToBase64String(Encoding.UTF8.GetBytes(Key & ":" & Secret)))
            End If
            If pBody <> "" Then
                Dim Bytes As Byte() = Encoding.UTF8.GetBytes(pBody)
                Request.ContentType = "application/json"
                Using RequestStream As Stream = Request.GetRequestStream
                    RequestStream.Write(Bytes, 0, Bytes.Length)
                End Using
            End If
            Try
                Using Response As HttpWebResponse = CType(Request.GetResponse, HttpWebResponse)
                    Using sr As New StreamReader(Response.GetResponseStream)
                        pOutJSON = sr.ReadToEnd
                    End Using
                End Using
                WooCommerceAPISend = True
            Catch ex As WebException When ex.Response IsNot Nothing
                ' The store's error reply, e.g. {"code":"woocommerce_rest_shop_order_invalid_id",...}.
                Using sr As New StreamReader(ex.Response.GetResponseStream)
                    pOutJSON = sr.ReadToEnd
                End Using
                pOutReason = "HTTP " & CInt(CType(ex.Response, HttpWebResponse).StatusCode) & " " & pOutJSON
            End Try
        Catch ex As Exception
            pOutReason = "WooCommerce API Send Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then
                pOutReason &= " " & ex.InnerException.Message
            End If
        End Try
        fnDebug("WooCommerce API Send Exit " & WooCommerceAPISend & " " & pMethod & " " & pRoute & " Reason=" & pOutReason, 5, False, True, True)
    End Function

    ''' <summary>
    ''' Downloads the store's orders page by page (GET orders) into FileToImport, one row a line
    ''' item, through JSON2TDT. The download options of FormWebDownload choose the orders: the
    ''' last-ID and last-order options keep ids above the saved one, the ranges keep ids between
    ''' the two boxes, and the date options (or pMinDTtm/pMaxDTtm when given) send after/before,
    ''' as modified_after/modified_before when pUseModified is set. The accepted status codes, when
    ''' they hold no "=", go as status. pOutJSON returns every order received. Returns True when the
    ''' file was written; "No orders" in pOutReason means nothing matched.
    ''' </summary>
    Public Function WooCommerceAPIGetOrders(Optional ByVal pMinDTtm As String = "", Optional ByVal pMaxDTtm As String = "",
                                            Optional ByVal pUseModified As Boolean = True, Optional ByRef pOutJSON As String = "",
                                            Optional ByVal pFirstPageOnly As Boolean = False, Optional ByRef pOutReason As String = "") As Boolean
        Dim StartDateTm As Date = Now
        Dim StoreName As String = FormStores.cboStoreCurrent.Text
        Dim Parms As String = ""
        Dim IDFrom As Long = 0
        Dim IDTo As Long = 0
        Dim PerPage As Integer
        Dim PageNo As Integer
        Dim PageJSON As String = ""
        Dim AllOrders As New JArray
        Dim Pages As New List(Of String)
        Dim PastLowestID As Boolean
        pOutJSON = ""
        pOutReason = ""
        retB = 0
        Try
            fnDebug("WooCommerce API Get Orders Entered store=" & StoreName, 5, False, True, True)
            With FormWebDownload
                If .optNoParms(ThisStoreNdx).Checked Then
                    ' no filter: the store's defaults choose the orders
                ElseIf .optLastID(ThisStoreNdx).Checked Then
                    IDFrom = Val(Trim(.txtLastOrderID(ThisStoreNdx).Text)) + 1
                ElseIf .optLastOrder(ThisStoreNdx).Checked Then
                    IDFrom = Val(Trim(.txtLastOrder(ThisStoreNdx).Text)) + 1
                ElseIf .optOrderRange(ThisStoreNdx).Checked Then
                    IDFrom = Val(Trim(.txtFromOrder(ThisStoreNdx).Text))
                    IDTo = Val(Trim(.txtToOrder(ThisStoreNdx).Text))
                ElseIf .optIDRange(ThisStoreNdx).Checked Then
                    IDFrom = Val(Trim(.txtFromOrderID(ThisStoreNdx).Text))
                    IDTo = Val(Trim(.txtToOrderID(ThisStoreNdx).Text))
                ElseIf .optLastOrderDate(ThisStoreNdx).Checked Then
                    If pMinDTtm = "" Then pMinDTtm = Format(.dtpFromLast(ThisStoreNdx).Value, "yyyy-MM-dd") & "T" & Format(.dtpFromLastTime(ThisStoreNdx).Value, "HH:mm:ss")
                ElseIf .optDateRange(ThisStoreNdx).Checked Then
                    If pMinDTtm = "" Then pMinDTtm = Format(.dtpFrom(ThisStoreNdx).Value, "yyyy-MM-dd") & "T00:00:00"
                    If pMaxDTtm = "" Then pMaxDTtm = Format(.dtpTo(ThisStoreNdx).Value, "yyyy-MM-dd") & "T23:59:59"
                End If
                PerPage = Val(.txtLimitRecords(ThisStoreNdx).Text)
            End With
            If PerPage <= 0 OrElse PerPage > WCMaxPerPageCon Then PerPage = WCMaxPerPageCon

            If pMinDTtm <> "" Then Parms &= "&" & If(pUseModified, "modified_after", "after") & "=" & Uri.EscapeDataString(pMinDTtm)
            If pMaxDTtm <> "" Then Parms &= "&" & If(pUseModified, "modified_before", "before") & "=" & Uri.EscapeDataString(pMaxDTtm)
            ' Newest ids first, so paging can stop at the first id below the lower bound.
            If IDFrom > 0 OrElse IDTo > 0 Then Parms &= "&orderby=id&order=desc"
            Dim AcceptCodes As String = Replace(Trim(FormStores.txtOrderStatusCodesAccept(ThisStoreNdx).Text), " ", "")
            If AcceptCodes <> "" AndAlso Not AcceptCodes.Contains("=") Then Parms &= "&status=" & Uri.EscapeDataString(AcceptCodes)

            Dim Sfx As String = "_" & Format(StartDateTm, "yyyyMMdd_HHmmss")
            If MyTesting Then Sfx = ""
            FileToImport = DataPath & "LorveTorDownload_" & StoreName & Sfx & ".tdt"

            For PageNo = 1 To 9999
                DoEvents()
                If bStop Then
                    bStopIgnore = False
                    retB = 2
                    pOutReason = "User Stopped"
                    FileToImport = ""
                    Exit Try
                End If
                LabelUpdate(FormWebDownload.lblMsg, "Getting " & CartProfile & " orders page=" & PageNo & " for store=" & StoreName, True, False, 5)
                If Not WooCommerceAPISend("orders?per_page=" & PerPage & "&page=" & PageNo & Parms, "GET", "", PageJSON, True, pOutReason) Then
                    pOutReason = "Get orders page=" & PageNo & " failed " & pOutReason
                    FileToImport = ""
                    Exit Try
                End If
                ' Dates stay as the store wrote them.
                Dim PageOrders As JArray = JArray.Load(New JsonTextReader(New StringReader(PageJSON)) With {.DateParseHandling = DateParseHandling.None})
                Dim FlatOrders As New JArray
                For Each WCOrder As JObject In PageOrders
                    Dim OrderID As Long = CLng(WCOrder("id"))
                    If IDFrom > 0 AndAlso OrderID < IDFrom Then PastLowestID = True : Continue For
                    If IDTo > 0 AndAlso OrderID > IDTo Then Continue For
                    AllOrders.Add(WCOrder)
                    ' An order without line items gives no row to import.
                    If WCOrder("line_items") Is Nothing OrElse Not WCOrder("line_items").HasValues Then Continue For
                    FlatOrders.Add(WCFlattenOrder(WCOrder))
                Next
                If FlatOrders.Count > 0 Then Pages.Add(FlatOrders.ToString(Formatting.None))
                If PastLowestID OrElse pFirstPageOnly OrElse PageOrders.Count < PerPage Then Exit For
            Next

            pOutJSON = AllOrders.ToString(Formatting.None)
            If Pages.Count = 0 Then
                pOutReason = "No orders received from " & CartProfile & " for store=" & StoreName
                FileToImport = ""
                Exit Try
            End If
            If Not JSON2TDT(Pages, pOutReason) Then
                pOutReason = "Failed to create tdt from JSON " & pOutReason & " for interface=" & StoreName
                FileToImport = ""
                Exit Try
            End If
            ' The next last-order-date download starts where this one started.
            FormWebDownload.dtpFromLast(ThisStoreNdx).Value = StartDateTm.Date
            FormWebDownload.dtpFromLastTime(ThisStoreNdx).Value = StartDateTm
            LabelUpdate(FormWebDownload.lblMsg, CartProfile & " Download completed orders=" & AllOrders.Count & " file to import " & FileToImport, True, False, 5)
            WooCommerceAPIGetOrders = True
        Catch ex As Exception
            pOutReason = "WooCommerce API Get Orders Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then
                pOutReason &= " " & ex.InnerException.Message
            End If
            FileToImport = ""
            If MyTesting Then Debugger.Break()
            DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try
        fnDebug("WooCommerce API Get Orders Exit " & WooCommerceAPIGetOrders & " orders=" & AllOrders.Count & " Reason=" & pOutReason, 5, False, True, True)
    End Function

    ''' <summary>
    ''' One order as the import reads it: the fields of WCOrderFieldsCon, the billing and shipping
    ''' addresses, the first shipping line's method, and the line items under "line_items", every
    ''' value as text on one line.
    ''' </summary>
    Private Function WCFlattenOrder(ByVal pOrder As JObject) As JObject
        Dim Flat As New JObject
        For Each Fld As String In Split(WCOrderFieldsCon, ",")
            Flat(Fld) = WCFieldText(pOrder(Fld))
        Next
        For Each Fld As String In Split(WCAddressFieldsCon, ",")
            Flat("billing_" & Fld) = WCFieldText(pOrder.SelectToken("billing." & Fld))
        Next
        For Each Fld As String In Split(WCAddressFieldsCon, ",")
            Flat("shipping_" & Fld) = WCFieldText(pOrder.SelectToken("shipping." & Fld))
        Next
        Flat("shipping_method") = WCFieldText(pOrder.SelectToken("shipping_lines[0].method_title"))
        Dim Lines As New JArray
        For Each LineItem As JObject In pOrder("line_items")
            Dim FlatLine As New JObject
            For Each Fld As String In Split(WCLineFieldsCon, ",")
                FlatLine("item_" & Fld) = WCFieldText(LineItem(Fld))
            Next
            Lines.Add(FlatLine)
        Next
        Flat("line_items") = Lines
        Return Flat
    End Function

    ''' <summary>A field's text with tabs and line breaks made spaces; "" when absent or null.</summary>
    Private Function WCFieldText(ByVal pToken As JToken) As String
        If pToken Is Nothing OrElse pToken.Type = JTokenType.Null Then Return ""
        Return pToken.ToString.Replace(vbCr, " ").Replace(vbLf, " ").Replace(vbTab, " ")
    End Function

    ''' <summary>
    ''' Sets the order's status (PUT orders/{id}) to the store's Status Done text, "completed" when it
    ''' is blank. The reply comes back in pOutJSON; pUnFlag (False from the one caller) is not used.
    ''' </summary>
    Public Function WooCommerceAPIFlagOrder(ByVal pOrderID As String, Optional ByVal pUnFlag As Boolean = False,
                                            Optional ByRef pOutJSON As String = "", Optional ByRef pOutReason As String = "") As Boolean
        Dim Status As String = Trim(frmStoresAdvanced.txtStatusDone(ThisStoreNdx).Text)
        If Status = "" Then Status = WCStatusDoneCon
        WooCommerceAPIFlagOrder = WooCommerceAPISend("orders/" & Trim(pOrderID).Replace("#", ""), "PUT", "{""status"":" & JsonConvert.ToString(Status) & "}", pOutJSON, True, pOutReason)
        fnDebug("WooCommerce API Flag Order Exit " & WooCommerceAPIFlagOrder & " order=" & pOrderID & " status=" & Status & " Reason=" & pOutReason, 5, False, True, True)
    End Function
End Module
