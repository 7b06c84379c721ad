Option Explicit On
Imports System
Imports System.Data.SqlClient
Imports System.Diagnostics
Imports System.IO
Imports System.Linq
Imports System.Web
Imports System.Xml
Imports System.Xml.Linq
Imports System.Xml.XPath
Imports AaaTeXAmazonSupportClass
Imports MSXML2
Imports Newtonsoft.Json
Imports VelmeLor.CommonM
Imports VelmeLor.ErrorLogHandling
Imports VelmeLor.QBPOSCommon
Imports WooCommerceNET

Partial Module awsChannelAdvisorsStuff

    'Channel Advisor CA key

    'CA const strings, converted from Export

    ''' <summary>
    ''' Replaced in CAReplaceKWs by the text chosen in cboCAQtyUpdateType.
    ''' </summary>
    Const KWCAQtyUpdateType As String = "%QtyUpdateType%"
    ''' <summary>
    ''' CAReplaceKWs uses this element to remove the distribution-center tag when its keyword
    ''' survived substitution or was filled with an empty value.
    ''' </summary>
    Const CAItemAndPriceDistCenterKW As String = "<web:DistributionCenterCode>%distcenter%</web:DistributionCenterCode>"

    'transient below

    ''' <summary>
    ''' Handles one SKU in one of three modes. In single mode every request is awaited and checked.
    ''' In multi-request mode up to txtCAItemsRequests requests run on a pool of XMLHTTP objects,
    ''' and the pool is checked once it fills. In block mode entries are collected until
    ''' MyDoSendXML, then sent together. Pool arrays, indexes and counters are module state shared
    ''' across calls, so calls for one store must run in sequence. Returns True when the item is
    ''' queued, or sent and not stopped. Returns False on a failed send, on a stop (retB = 2, reason
    ''' "Stopped") or on a handled error.
    ''' </summary>
    Private Function ChanneldAdvisorDoUpload1ItemStuff(ByRef MyDoingMutPerBlock As Boolean, ByRef pFirstTimePerIntegratorStore As Boolean, ByRef MyWaitFor As Boolean, ByRef MyDoingMultiRequests As Boolean, ByRef MyDoingBotReqAndBlock As Boolean, ByRef NoMore As Boolean, ByRef MyDoSendXML As Boolean, ByRef pItem As String, ByRef MyXMLRequest As String, ByRef pOutResponse As String, ByRef pQtyStr As String _
, ByRef pOutSucceededCnt As Integer, ByRef pOutIssuedCnt As Integer, ByRef pOutFailedCnt As Integer, ByRef pOutScheduledStr As String, ByRef MyResultsAR() As String, ByRef myAction As String, ByRef pOutMessage As String, ByRef pOutInXMLHTTPObjAR() As MSXML2.XMLHTTP, Optional ByRef pOutReason As String = "") As Object

        'just upload all items without checking
        On Error GoTo errorhandler
        ' retB = 2 is this routine's stop signal and is also read after error prompts, so it is
        ' cleared on entry.
        retB = 0
        ChanneldAdvisorDoUpload1ItemStuff = False
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim ErrStr As String = ""
        Dim DoRet As Boolean
        ' Cleared so the caller sees only reasons raised by this call.
        pOutReason = ""

        i = 0
        j = 0
        k = 0
        Dim RespStr As String = ""
        Dim ResponseText As String = ""
        Dim ResponseStatus As String = ""
        Dim MyResultStr As String = ""
        Dim stringtosearch As String = ""
        Dim myItemLine As String = ""
        'prep for multi-sync
        If Not MyDoingMutPerBlock And (pFirstTimePerIntegratorStore Or ItemSyncNdx <= 0) Then 'only renew xmlhttp each new item
            ' Multi-request mode issues requests without waiting so several can be in flight;
            ' single mode waits for each response.
            If MyDoingMultiRequests Then
                MyWaitFor = False
            Else
                MyWaitFor = True
            End If
            ReDim ItemSyncXMLHTTPobjAR(0)
            ReDim ItemSyncSKUs111AR(0)
            ReDim ItemSyncQtyNewAR(0)
            ItemSyncMulNdx = 0

            If FormSettings.chkCAMultiSendItemUpdates.Checked Then
                ' The arrays are sized with this value as their upper bound, so "4" gives slots 0
                ' to 4, and zero or less becomes 1 (two slots). Non-numeric text makes CInt raise
                ' an error, which goes to the error handler.
                i = CInt(FormSettings.txtCAItemsRequests.Text)
                If i <= 0 Then
                    i = 1
                End If
                ReDim ItemSyncXMLHTTPobjAR(i)
                ReDim ItemSyncSKUs111AR(i)
                ReDim ItemSyncQtyNewAR(i)
            End If
            ' Every slot gets a fresh object, so an unused slot later reports readyState 0 and is
            ' skipped when results are checked.
            For i = 0 To ItemSyncXMLHTTPobjAR.Length - 1
                ItemSyncXMLHTTPobjAR(i) = New MSXML2.XMLHTTPClass
            Next
            ItemSyncNdx = 0
        ElseIf MyDoingMutPerBlock And (pFirstTimePerIntegratorStore Or ItemSyncNdx <= 0) Then
            ' In block mode the per-call wait flag is left False so that items keep being
            ' collected until the block is sent.
            MyWaitFor = False   'counted down so that it continues doing each request until all items are in a block
            ' Block buffers are rebuilt only on the store's first call, or when the multi-request
            ' index has returned to 0.
            If pFirstTimePerIntegratorStore Or (MyDoingMultiRequests And ItemSyncNdx <= 0) Then
                ReDim ItemSyncXMLHTTPobjAR(0)
                ReDim ItemSyncSKUs111AR(0)
                ReDim ItemSyncQtyNewAR(0)
                ItemSyncMulNdx = 0
                If MyDoingBotReqAndBlock AndAlso MyDoingMultiRequests Then
                    i = CInt(FormSettings.txtCAItemsRequests.Text)
                    If i <= 0 Then
                        i = 1
                    End If
                    ReDim ItemSyncXMLHTTPobjAR(i)
                    ReDim ItemSyncSKUs111AR(i)
                    ReDim ItemSyncQtyNewAR(i)
                End If
                For i = 0 To ItemSyncXMLHTTPobjAR.Length - 1
                    ItemSyncXMLHTTPobjAR(i) = New MSXML2.XMLHTTPClass
                Next
                ItemSyncNdx = 0
                ' Val turns non-numeric text into 0, leaving one-slot block arrays (index 0 only).
                i = Val(FormCartDefaults.txtCAItemsPerBlock.Text)
                If MyDoingMutPerBlock Then
                    ReDim ItemSyncQtyNewMulBlockAR(i)
                    ReDim ItemSyncSKUsMulAR(i)
                End If
                ItemSyncMulNdx = 0
                XMLItemsForItemQtyUpdate = ""
                XMLItemsForItemQtyUpdateNdx = 0
            End If
        Else
            If MyDoingMutPerBlock Then
            Else
                If MyDoingMultiRequests Then
                    'enough requests being done?
                    If ItemSyncNdx + 1 >= Val(FormSettings.txtCAItemsRequests.Text) Then
                        MyWaitFor = True
                    Else
                        MyWaitFor = False
                    End If
                Else
                    If Not MyDoingMultiRequests Then
                        ' Single mode always waits, and the SKU and quantity are stored at index 1
                        ' of the pool arrays.
                        MyWaitFor = True
                        ItemSyncNdx = 1
                    End If
                End If
            End If
        End If

        ' In block mode the block carries this item's entry, so the template's filled entry is dropped.
        If MyDoingMutPerBlock Then MyXMLRequest = Replace(MyXMLRequest, CAReplaceKWs(CAItemAndPriceCon), "")

        If Not MyWaitFor Then
            ' Not waiting in block mode: the filled entry is added to the pending string and the
            ' SKU and quantity are recorded. Until MyDoSendXML is set, the call returns True
            ' without any network request.
            If MyDoingMutPerBlock Then
                XMLItemsForItemQtyUpdate &= CAReplaceKWs(CAItemAndPriceCon)
                XMLItemsForItemQtyUpdateNdx += 1
                ItemSyncSKUsMulAR(ItemSyncMulNdx) = pItem
                ItemSyncQtyNewMulBlockAR(ItemSyncMulNdx) = QtyStr
                ItemSyncMulNdx += 1
                If Not MyDoSendXML Then
                    ChanneldAdvisorDoUpload1ItemStuff = True
                    GoTo bye
                Else
                    ' TheCountsAR(28) is shown to the user as "items sent" and grows by the number
                    ' of entries in the block.
                    TheCountsAR(28) += ItemSyncMulNdx
                    MyXMLRequest = Replace(MyXMLRequest, CAUpdateQtyAndPriceEndListCon, XMLItemsForItemQtyUpdate & CAUpdateQtyAndPriceEndListCon)
                    XMLItemsForItemQtyUpdate = ""
                End If
            End If
        ElseIf MyWaitFor Then
            If MyDoingMutPerBlock Then
                ' Waiting in block mode: only the current item's entry is inserted and the pending
                ' count restarts at 0.
                XMLItemsForItemQtyUpdate = CAReplaceKWs(CAItemAndPriceCon)
                MyXMLRequest = Replace(MyXMLRequest, CAUpdateQtyAndPriceEndListCon, XMLItemsForItemQtyUpdate & CAUpdateQtyAndPriceEndListCon)        'insert string
                XMLItemsForItemQtyUpdate = ""
                XMLItemsForItemQtyUpdateNdx = 0
            End If
        End If

        ItemSyncPtr = ItemSyncNdx - 1
        ' TheCountsAR(27) is shown as "Request Blocks Sent".
        TheCountsAR(27) += 1   'telling user what request number this was, from 1 up to sync request max
        ' The don't-check option marks the item "F" and clears both the wait flag and the caller's
        ' multi-request flag (ByRef). After sending, control then takes the single-mode path,
        ' which skips response checks but still resets the buffers.
        If FormCartDefaults.chkCAMultiSendItemDontCheck.Checked Then
            pOutScheduledStr = "F"
            MyWaitFor = False
            MyDoingMultiRequests = False        'just to send XML and don't wait 
        Else
            If Not MyWaitFor Then
                pOutScheduledStr = "S"
            End If
        End If

        ' When the index outruns the pool, the arrays grow to index+10. Preserve keeps existing
        ' slots, and only empty new slots get objects.
        If ItemSyncNdx > ItemSyncSKUs111AR.Length - 1 Then
            ReDim Preserve ItemSyncSKUs111AR(ItemSyncNdx + 10)
            ReDim Preserve ItemSyncQtyNewAR(ItemSyncNdx + 10)
            ReDim Preserve ItemSyncXMLHTTPobjAR(ItemSyncNdx + 10)
            For i = ItemSyncNdx To ItemSyncXMLHTTPobjAR.Length - 1
                If ItemSyncXMLHTTPobjAR(i) Is Nothing Then
                    ItemSyncXMLHTTPobjAR(i) = New MSXML2.XMLHTTPClass
                End If
            Next
        End If

        ItemSyncSKUs111AR(ItemSyncNdx) = pItem
        ItemSyncQtyNewAR(ItemSyncNdx) = QtyStr
        ' The caller's array is grown so that XMLSoapDoRequest has a slot at ItemSyncNdx.
        If ItemSyncNdx > pOutInXMLHTTPObjAR.Length - 1 Then
            ReDim Preserve pOutInXMLHTTPObjAR(ItemSyncNdx + 10)
        End If

        If MyWaitFor Then
            FormWebUpload.lblMsg.Text = "Waiting for response "
            FormWebUpload.lblMsg.Refresh()
        End If

        ' The unfilled template is stripped so that only inserted entries are sent.
        MyXMLRequest = Replace(MyXMLRequest, CAItemAndPriceCon, "")  'remove it from template for next loop to insert new one

        ' Sends to InventoryService.asmx through the caller's object at ItemSyncNdx; the result
        ' picks either the failure branch or the response checks below.
        Dim rtn As Boolean = XMLSoapDoRequest(MyXMLRequest, pOutResponse, "", NoMore, myAction, CAInventoryServiceCon, pOutMessage, True, False, pOutInXMLHTTPObjAR(ItemSyncNdx), -5, pOutIssuedCnt, pOutSucceededCnt, pOutFailedCnt, -5, "", True, False, pOutReason)
        If Not rtn Then
            stringtosearch = pOutResponse
            stringtosearch = pOutResponse
            ' The failure reason is the text between <Message> and the next "<", flattened to one
            ' line. For example, "<Message>Bad" & vbCrLf & "sku</Message>" yields "Badsku", and
            ' tabs become spaces.
            i = InStr(stringtosearch, "<Message>")
            If i > 0 Then
                i += Len("<Message>")
                j = InStr(i, stringtosearch, "<")
                If j > 0 Then
                    MyResultStr = Mid(stringtosearch, i, j - i)
                    pOutResponse = Replace(Replace(Replace(Replace(MyResultStr, x, ""), vbCr, ""), Chr(10), ""), vbTab, " ")
                End If
            End If
            'need to create another obj if not waiting, else ready to take next response
            If Not MyDoingMultiRequests Then
                ItemSyncXMLHTTPobjAR(0) = New MSXML2.XMLHTTPClass
            ElseIf MyWaitFor Then
                'set all to nothing and create new ones
                For i = 0 To ItemSyncNdx - 1
                    ItemSyncXMLHTTPobjAR(i) = New MSXML2.XMLHTTPClass
                Next
                ItemSyncNdx = 0
            End If
        Else
            ' In multi-request mode the batch is complete when index+1 reaches the request limit
            ' (Val of the text).
            If ItemSyncNdx + 1 >= Val(FormSettings.txtCAItemsRequests.Text) And MyDoingMultiRequests Then       'done all requests then check results
                If FormCartDefaults.chkCAMultiSendItemDontCheck.Checked Then
                    GoTo bye

                Else
                    ' Each slot that was opened is checked by CACheckItemResults and logged as
                    ' WARNING or INFO against the SKU stored in the same slot; never-opened slots
                    ' (readyState 0) are skipped.
                    For i = 0 To ItemSyncXMLHTTPobjAR.Length - 1
                        If Not ItemSyncXMLHTTPobjAR(i) Is Nothing Then
                            FormWebUpload.lblMsg.Text = "Now Checking Item upload responses Request Blocks Sent=" & TheCountsAR(27) & ", items sent=" & TheCountsAR(28) _
                       & ", Succeeded=" & TheCountsAR(26) & ", Failed=" & TheCountsAR(25) & " for " & CartProfile & "/" & StoreName
                            FormMain.lblMsg.Text = FormWebUpload.lblMsg.Text
                            FormWebUpload.lblMsg.Refresh()
                            FormMain.lblMsg.Refresh()
                            If ItemSyncXMLHTTPobjAR(i).readyState = 0 Then
                            Else
                                If Not CACheckItemResults(stringtosearch, "", False, MyResultStr, False, ItemSyncXMLHTTPobjAR(i), , pOutReason) Then
                                    ErrStr = "Item Sync Failed for item=" & vbTab & ItemSyncSKUs111AR(i) & " Fault=" & MyResultStr & " for Interface=" & FormMain.cboStoreCurrent.Text
                                    myItemLine = "WARNING" & vbTab & vbTab & ItemSyncSKUs111AR(i) & vbTab & ErrStr
                                    WriteLog(myItemLine, False, "", "", "", "", "", "")
                                Else
                                    ErrStr = "Item Sync succeeded for item=" & vbTab & ItemSyncSKUs111AR(i) & " new qty=" & ItemSyncQtyNewAR(i) & " for Interface=" & FormMain.cboStoreCurrent.Text
                                    myItemLine = "INFO" & vbTab & vbTab & ItemSyncSKUs111AR(i) & vbTab & ErrStr
                                    WriteLog(myItemLine, False, "", "", "", "", "", "")
                                End If
                            End If
                        End If  'If Not ItemSyncXMLHTTPobjAR(i) Is Nothing Then 
                        ' DoEvents lets the Stop button set bStop. Stopping leaves the function
                        ' False, with retB = 2 and reason "Stopped".
                        DoEvents()
                        If bStop Then
                            bStopIgnore = False
                            retB = 2
                            pOutReason = "Stopped"
                            GoTo bye
                        End If
                    Next
                    ' All slots are emptied and renewed, so the next batch cannot report stale
                    ' SKUs or responses.
                    For i = 0 To ItemSyncXMLHTTPobjAR.Length - 1
                        ItemSyncSKUs111AR(i) = ""       'don't add SKU to ItemSuncNotDoneLimitedSKUsLine.
                        ItemSyncQtyNewAR(i) = ""
                        ItemSyncXMLHTTPobjAR(i) = New MSXML2.XMLHTTPClass
                    Next
                    ItemSyncNdx = 0
                End If 'If FormCartDefaults.chkCAMultiSendItemDontCheck.Checked Then

            ElseIf Not MyDoingMultiRequests Then
                If Not FormCartDefaults.chkCAMultiSendItemDontCheck.Checked Then
                    FormWebUpload.lblMsg.Text = "Now Checking Item upload responses , Request Blocks sent=" & TheCountsAR(27) & ", items sent=" & TheCountsAR(28) _
    & ", Succeeded=" & TheCountsAR(26) & ", Failed=" & TheCountsAR(25)
                    FormMain.lblMsg.Text = FormWebUpload.lblMsg.Text
                    FormWebUpload.lblMsg.Refresh()
                    FormMain.lblMsg.Refresh()
                    ' In block mode CACheckItemResults fills MyResultsAR with one tab-separated
                    ' line per item; those lines are logged below instead of the single INFO line.
                    If Not CACheckItemResults(stringtosearch, "", False, MyResultStr, False, ItemSyncXMLHTTPobjAR(0), MyResultsAR, pOutReason) Then
                        ErrStr = "Item Sync Failed for item=" & vbTab & pItem & " Fault=" & MyResultStr & " Center=" & theDistributionCenter
                        myItemLine = "WARNING" & vbTab & vbTab & pItem & vbTab & ErrStr
                        WriteLog(myItemLine, False, "", "", "", "", "", "")
                    Else
                        ErrStr = "Item Sync was succeedful for item=" & vbTab & pItem & " new qty=" & pQtyStr & " Center=" & theDistributionCenter
                        If Not MyDoingMutPerBlock Then
                            myItemLine = "INFO" & vbTab & vbTab & pItem & vbTab & ErrStr
                            WriteLog(myItemLine, False, "", "", "", "", "", "")
                        End If
                    End If
                    'look for an error code
                    If MyDoingMutPerBlock Then
                        If MyResultsAR IsNot Nothing AndAlso MyResultsAR.Length > 0 Then
                            For i = 0 To MyResultsAR.Length - 1
                                If MyResultsAR(i) <> "" Then     ' nothing if no error
                                    ' A line with other than four fields is padded to four, and an
                                    ' empty flag becomes False. A flag that CBool cannot convert
                                    ' raises an error, which goes to the error handler.
                                    sAR = Split(MyResultsAR(i), vbTab)    'split line into itemno/error code/your SKU/explanation
                                    If sAR.Length <> 4 Then       'set it to something if no error
                                        ReDim Preserve sAR(3)
                                        If sAR(1) = "" Then
                                            sAR(1) = False
                                        End If
                                    End If
                                    ErrStr = "INFO"
                                    DoRet = False
                                    ' A false flag is a WARNING. A missing SKU stays a logged
                                    ' warning, while any other explanation becomes an ERROR and a
                                    ' Yes/No/Cancel prompt.
                                    If Not CBool(sAR(1)) Then      'system error code
                                        ErrStr = "WARNING"
                                        If sAR(3) <> "The specified Sku does not exist!" Then
                                            ErrStr = "ERROR"
                                            DoRet = True
                                            pOutReason = "Item " & sAR(0) & " Qty Update failed " & sAR(3)
                                        End If
                                    End If  'If Not CBool(sAR(1)) Then
                                    If DoRet Then
                                        DoErrorsNoReturnCancelStop(pOutReason, "ERROR" & vbTab & vbTab & sAR(0) & vbTab & ErrStr, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                                    Else
                                        myItemLine = ErrStr & vbTab & vbTab & sAR(0) & vbTab & ErrStr
                                        WriteLog(myItemLine, False, "", "", "", "", "", "")
                                    End If
                                End If  'If MyResultsAR(i) <> "" Then     ' nothing if no error
                            Next
                        Else
                            ' An empty results array is only traced to the debug log.
                            fnDebug("Results empty ", 5, False, True, True, False, False, 100000, 10000000)
                        End If      'If MyResultsAR IsNot Nothing AndAlso MyResultsAR.Length > 0 Then
                    End If  'If MyDoingMutPerBlock Then
                End If      'If Not FormCartDefaults.chkCAMultiSendItemDontCheck.Checked Then
                'reset and get ready for next
                ItemSyncXMLHTTPobjAR(0) = New MSXML2.XMLHTTPClass
                ' The block buffers and counters are reset after every single-mode or block send,
                ' whether or not responses were checked.
                ReDim ItemSyncQtyNewMulBlockAR(0)
                ReDim ItemSyncSKUsMulAR(0)
                i = Val(FormCartDefaults.txtCAItemsPerBlock.Text)
                If MyDoingMutPerBlock Then
                    ReDim ItemSyncQtyNewMulBlockAR(i)
                    ReDim ItemSyncSKUsMulAR(i)
                End If
                ItemSyncMulNdx = 0
                XMLItemsForItemQtyUpdateNdx = 0
            Else        'not done all requests so increment ptr
                ' The batch is not yet full, so the next item takes the next pool slot.
                ItemSyncNdx += 1
            End If  'If ItemSyncNdx + 1 >= val(FormSettings.txtCAItemsRequests.Text) Then
            DoEvents()
            If bStop Then
                bStopIgnore = False
                retB = 2
                pOutReason = "Stopped"
            Else
                ChanneldAdvisorDoUpload1ItemStuff = True
            End If
        End If  'If Not rtn Then
' Common exit point; the return value and reason are traced here.
bye:

        fnDebug("Channel Addvisor Do Upload 1 Item Exit " & ChanneldAdvisorDoUpload1ItemStuff & " " & pOutReason & " resp=" & pOutResponse, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function

errorhandler:

        ' Error 70 prompts the user to free the held file; Yes retries the failing statement and
        ' anything else returns False. When MyTesting is set, the debugger breaks and the function
        ' returns False. Other errors record the message as the reason, report it and leave
        ' through bye.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Channel Advisor Do Upload 1 Item Stuff err=" & Ern & " " & Erd
        If Ern = 70 Then
            Msg = "Output file is being held by another process. Please free it then hit Yes." & x _
                   & Msg & x & Fn & x
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
            If retB = vbYes Then
                Resume
            End If
            Return False
        Else
            If MyTesting Then
                Debugger.Break()
                retB = 2
                Return False
                Resume
            End If
        End If
        pOutReason = Msg
        DoErrorsNoReturnStd(Msg, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume bye
    End Function

    '-----------------------------for orders

    Function CAReplaceKWs(ByVal pS As String) As String

        'replace keywords with values from calling or other procs
        On Error GoTo errorhandler

        ' Fills every keyword the request templates use, from module-level state. Callers must
        ' therefore set Item, QtyStr, theDistributionCenter and the credentials before calling.
        Dim OutStr As String = ""
        Dim token As String = ""
        OutStr = pS
        ' For such stores the export-state element is removed before substitution, so
        ' %exportstate% never reaches the request.
        If ThisStoreNdx < QBIndStoreNdx Then
            If frmWebDownLoad.chkOrderFlagIgnore(ThisStoreNdx).Checked Then
                OutStr = Replace(OutStr, SoapCAExportState, "")
            End If
        End If
        ' token starts as OrderIDStr, and GetFldIfThere may replace it with the pgmFOrderRealID
        ' field. A non-empty result is written back, and only the first %OrderID% and
        ' %ClientMarketPlaceOrderId% occurrences are replaced (start 1, count 1).
        token = OrderIDStr
        CommonHeadingsM.GetFldIfThere(token, pgmFOrderRealID, False, 0, False, Nothing, True)
        If token <> "" Then
            OrderIDStr = token
        End If
        OutStr = Replace(Replace(Replace(Replace(Replace(Replace(Replace(OutStr, "%DevlKeyKW%", CAKey), "%DevlPwdKW%", CApswd), "%OrderID%", token, 1, 1), "%ClientMarketPlaceOrderId%", ClientMarketPlaceOrderId, 1, 1), "%exportstate%", CAExportState), KWCAQtyUpdateType, FormSettings.cboCAQtyUpdateType.Text), "%AccntIdKW%", CAAccnt)
        OutStr = Replace(Replace(Replace(Replace(OutStr, "%item%", Item), "%qtyoh%", QtyStr), "%profileid%", ProfileID), "%distcenter%", theDistributionCenter)
        ' With an empty theDistributionCenter the element becomes
        ' "<web:DistributionCenterCode></web:DistributionCenterCode>" and is deleted; a non-empty
        ' centre keeps the element.
        OutStr = Replace(Replace(OutStr, CAItemAndPriceDistCenterKW, ""), CAItemAndPriceDistCenterKW.Replace("%distcenter%", ""), "")

        Return OutStr

errorhandler:

        ' On error 70 with a non-Yes answer, or after reporting any other error, the function ends
        ' without assigning a result, so callers get Nothing. Yes, or MyTesting, resumes the
        ' failing statement.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "CA Replace KWs err=" & Ern & " " & Erd
        If Ern = 70 Then
            Msg = "Output file is being held by another process. Please free it then hit Yes." & x _
                   & Msg & x & Fn & x
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
            If retB = vbYes Then
                Resume
            End If
        Else
            If MyTesting Then
                Debugger.Break()
                Resume
            End If
            DoErrorsNoReturnStd(Msg, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End If

    End Function

End Module     '-----------------  End of Module ------------------------
