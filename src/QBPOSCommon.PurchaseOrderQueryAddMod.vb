Imports Interop.qbposfc4

Partial Module QBPOSCommon


    ''' <summary>
    ''' Builds one purchase order query from the filters given, sends it, and when iterating
    ''' requests further pages until none remain. It fills PurchaseOrderCollection and
    ''' PurchaseOrderItemCollection. It returns True once any order is kept and False on no records,
    ''' a user stop, or an error shown before any order was kept. A vendor ListID outranks the
    ''' vendor code from pName, and a TxnID outranks a PO number, which outranks the modified-time
    ''' filter.
    ''' </summary>
    Public Function PurchaseOrderQuerySub(Optional ByRef pName As String = "", _
        Optional ByRef pRefNo As String = "", Optional ByRef pFromDate As String = "", Optional ByRef pToDate As String = "", _
         Optional ByRef pFromModDate As String = "", Optional ByRef pFromModTime As String = "", _
          Optional ByRef pToModDate As String = "", Optional ByRef pToModTime As String = "", Optional ByRef pMaxNum As String = "", _
           Optional ByRef pJob As String = "", Optional ByRef pGetLineItems As Boolean = True, Optional ByRef pGetLinkedTxns As Boolean = False, _
            Optional ByRef pClosed As String = "", Optional ByRef pReceived As String = "", _
            Optional ByRef pLineClosed As String = "", Optional ByRef pOwner As String = "0", _
            Optional ByVal pUseIteration As Boolean = True, Optional pIterationMax As Integer = 100, _
            Optional ByVal pStatus As String = "", _
            Optional ByVal pListID As String = "", Optional ByVal pTxnID As String = "") As Boolean

        Dim iPos As Integer
        Dim cTxnDate As String
        Dim cTime As String
        Dim dTxnDate As Date
        Dim iCount As Integer
        Dim cRefNumber As String
        Dim NotCompleted As Boolean
        'Variables for report via iterator
        Dim iRemainingCount As Integer
        Dim cIteratorID As String
        Dim bIteratorEnd As Boolean

        Dim iCount2 As Integer
        Dim lCount As Long
        Dim sStatus As String
        Dim i As Integer
        Dim j As Integer

        ' This first log call runs before On Error is set, so a failure in it is not caught by
        ' ERROR_Renamed.
        fnDebug("Purchase Order Query Sub Entered ", 5, False, True, True, False, False, 100000, 10000000)
        On Error GoTo ERROR_Renamed
        fnDebug("Purchase Order Query Sub Entered " & pName & "," & pRefNo & "/" & pFromDate & " to " & pToDate, 5, False, True, True, False, False, 100000, 10000000)
        CollectionClear(PurchaseOrderCollection)
        CollectionClear(PurchaseOrderItemCollection)
        ' Stays False unless some order reaches NextPurchaseOrder. Every early exit below
        ' therefore reports False when nothing was kept.
        PurchaseOrderQuerySub = False

        QBPOSOpen("", True, False, "", "")

        ' Clearing drops any request left by an earlier call, so the reply has a single response
        ' that GetAt(0) can read. With roeStop the request set stops processing at the first
        ' error.
        RequestMsgSetTQ.ClearRequests()
        RequestMsgSetTQ.Attributes.OnError = ENRqOnError.roeStop
        PurchaseOrderQuery = RequestMsgSetTQ.AppendPurchaseOrderQueryRq()

        QBPOSSetVal(PurchaseOrderQuery.PurchaseOrderStatusDesc, pStatus, False, "", Nothing, 0, True)

        cIteratorID = ""
        ' Iteration needs both the session flag and the caller's pUseIteration. A lookup by PO
        ' number or TxnID never iterates and is sent as one request.
        bIteratorEnd = IterationSupportedBol And pUseIteration
        iRemainingCount = 1
        If bIteratorEnd And pRefNo = "" And pTxnID = "" Then
            ' DoEvents lets a pending Stop click set bStop before anything is sent. bStop is
            ' cleared and retB is set to 2 so the caller can tell that the user stopped.
            Application.DoEvents()
            If bStop Then
                bStop = False
                retB = 2
                Return False
            End If
            ' Whatever the Ern checks find, bIteratorEnd ends True in this branch. The query
            ' therefore starts an iterator whose pages are capped at pIterationMax orders (100 by
            ' default).
            Ern = 0
            PurchaseOrderQuery.iterator.setValue(ENiterator.itStart)
            If Ern = 0 Then
                If Ern = 0 Then
                    PurchaseOrderQuery.MaxReturned.setValue(pIterationMax)
                End If
            Else
                bIteratorEnd = False
            End If
            bIteratorEnd = True
        Else
            ' Not iterating: the loop below sends one request and exits after reading its orders.
            bIteratorEnd = False
        End If

        If pListID <> "" Then
            PurchaseOrderQuery.VendorListID.setValue(pListID)
        Else
            QBPOSSetVal(PurchaseOrderQuery.ORVendorCodeFilters, pName, False, "", Nothing, 0, True)
        End If
        If pTxnID <> "" Then
            PurchaseOrderQuery.TxnID.setValue(pTxnID)
        Else
            If pRefNo <> "" Then
                PurchaseOrderQuery.ORPurchaseOrderNumberFilters.PurchaseOrderNumberFilter.PurchaseOrderNumber.setValue(pRefNo)
                ' Asks for an exact match on the PO number. The filter object is reached through
                ' CObj, so the criterion is set by late binding.
                CObj(PurchaseOrderQuery.ORPurchaseOrderNumberFilters.PurchaseOrderNumberFilter).MatchNumericCriterion.SetValue(ENMatchNumericCriterion.mnmnEqual)
            Else
                ' B starts True and becomes False once a time part is found. It is passed as the
                ' second argument of TimeModified.setValue. With no pFromModTime, a value such as
                ' a date, a space and "14:30" is split at the first space, and both halves are
                ' rebuilt by GetDateTimeDBFormat.
                If pFromModDate <> "" Then
                    B = True
                    cTxnDate = pFromModDate
                    If pFromModTime = "" Then
                        iPos = InStr(pFromModDate, " ")
                        If iPos > 0 Then
                            cTime = Trim(Mid(cTxnDate, iPos + 1))
                            cTxnDate = Trim(Left(cTxnDate, iPos - 1))
                            B = False
                            cTxnDate = GetDateTimeDBFormat(CDate(cTxnDate), cTime, " ")
                        End If
                    Else
                        cTxnDate = pFromModDate
                        cTxnDate = GetDateTimeDBFormat(CDate(cTxnDate), pFromModTime, " ")
                        B = False
                    End If
                    ' With no upper bound, the start time is passed through TimeGMTAdjust and sent
                    ' as a greater-than-or-equal TimeModified filter.
                    If pToModDate = "" Then
                        cTxnDate = TimeGMTAdjust(cTxnDate)
                        PurchaseOrderQuery.ORTimeModifiedFilters.TimeModifiedFilter.TimeModified.setValue(CDate(cTxnDate), B)
                        PurchaseOrderQuery.ORTimeModifiedFilters.TimeModifiedFilter.MatchNumericCriterion.setValue(ENMatchNumericCriterion.mnmnGreaterThanEqual)
                    Else
                        cTxnDate = TimeGMTAdjust(cTxnDate)
                        PurchaseOrderQuery.ORTimeModifiedFilters.TimeModifiedRangeFilter.FromTimeModified.setValue(CDate(cTxnDate), B)
                        B = True
                        cTxnDate = pToModDate
                        iPos = InStr(cTxnDate, " ")
                        If iPos > 0 Then
                            B = False
                            cTime = Trim(Mid(cTxnDate, iPos + 1))
                            cTxnDate = Trim(Left(cTxnDate, iPos - 1))
                            cTxnDate = GetDateTimeDBFormat(CDate(cTxnDate), cTime, " ")
                            B = False
                        Else
                            If pToModTime <> "" Then
                                cTime = pToModTime
                                B = False
                                cTxnDate = GetDateTimeDBFormat(CDate(cTxnDate), cTime, " ")
                            End If
                        End If
                        cTxnDate = TimeGMTAdjust(cTxnDate)
                        PurchaseOrderQuery.ORTimeModifiedFilters.TimeModifiedRangeFilter.ToTimeModified.setValue(CDate(cTxnDate), B)
                    End If
                End If
            End If
        End If
        cIteratorID = ""
        ' A remaining count of 1 makes the loop run at least once. Each iterating page then
        ' replaces the count with the server's remaining count.
        iRemainingCount = 1

        ' Counts orders across all pages for the progress label. It is never reset inside the
        ' loop.
        lCount = 0
        Do While iRemainingCount <> 0
            ' Cleared before each send so that, if DoRequests fails, the handler logs "Response is
            ' nothing" rather than the previous page's reply.
            ResponseMsgSetTQ = Nothing
            fnDebug("QBPOSTrace Request " & vbTab & RequestMsgSetTQ.ToXMLString, 29, False, True, True, False, False, 100000, 10000000)
            ResponseMsgSetTQ = QBPOSSessionManager.DoRequests(RequestMsgSetTQ)
            iCount = ResponseMsgSetTQ.ResponseList.Count
            Response = ResponseMsgSetTQ.ResponseList.GetAt(0)     '10/12/2009
            fnDebug("QBPOSTrace Response " & vbTab & Response.StatusCode & " " & Response.StatusMessage, 39, False, True, True, False, False, 100000, 10000000)
            StatusCode = Response.StatusCode
            StatusMessage = Response.StatusMessage                            '3/8/2012
            StatusSeverity = Response.StatusSeverity
            PurchaseOrderRetList = Response.Detail
            ' Status 1 means no matching records. The loop ends and the function returns its
            ' current value, which is False on the first page.
            If StatusCode = 1 Then  'no records
                Exit Do
            ElseIf StatusCode = 0 Then  'query worked fine.
            Else
                ' Any status other than 0 or 1 is shown to the user, and the function returns at
                ' once. An earlier page may already have set the result to True.
                Msg = "Purchase Order Query StatusCode=" & Response.StatusCode & " StatusMessage=" & Response.StatusMessage
                DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", _
                    vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
                Exit Function
            End If
            ' Only an iterating query reads these. A remaining count of 0 later ends the loop.
            If bIteratorEnd Then
                cIteratorID = Response.iteratorID
                iRemainingCount = Response.iteratorRemainingCount
            End If

            iCount2 = PurchaseOrderRetList.Count
            For i = 0 To PurchaseOrderRetList.Count - 1
                lCount = lCount + 1 '6/2/2011
                PurchaseOrderRet = PurchaseOrderRetList.GetAt(i)
                ' Reset per order so that no value carries over from the previous order.
                TxnId = ""
                cRefNumber = ""
                cName = ""
                ' cTxnDate, cTime and sStatus are reused as scratch targets for QBPOSGetVal here
                ' and in the item loop below.
                QBPOSGetVal(PurchaseOrderRet.PurchaseOrderStatusDesc, cTxnDate, False, False)
                dTxnDate = PurchaseOrderRet.TxnDate.GetValue
                TxnId = PurchaseOrderRet.TxnID.GetValue
                ' Preset so cRefNumber holds ***None*** unless QBPOSGetVal writes a number into
                ' it.
                cRefNumber = "***None***"
                QBPOSGetVal(PurchaseOrderRet.PurchaseOrderNumber, cRefNumber, False, False)
                ' Non-iterating progress: the label shows the order's index within this reply and
                ' is refreshed at the rate set by iRefCnt and iRefMax.
                If Not bIteratorEnd Then
                    iRefCnt = iRefCnt + 1
                    If iRefCnt >= iRefMax Then
                        iRefCnt = 0
                        frmMain.lblMsg.Text = "Doing Purchase Orders " & i & " out of " & PurchaseOrderRetList.Count
                        frmMain.Refresh()
                    End If
                End If
                ' An order with no item list skips the filters below and falls through to
                ' NextPurchaseOrder, so it is always kept.
                If Not PurchaseOrderRet.PurchaseOrderItemRetList Is Nothing Then
                    With PurchaseOrderRet.PurchaseOrderItemRetList
                        iCount = .Count
                        For j = 0 To .Count - 1
                            PurchaseOrderItemRet = .GetAt(j)
                            If Not PurchaseOrderItemRet Is Nothing Then         '5/21/2013
                                ' Each item is added before any filter is tested. Items of an
                                ' order that is later skipped still end up in
                                ' PurchaseOrderItemCollection.
                                PurchaseOrderItemCollection.Add(PurchaseOrderItemRet)
                                QBPOSGetVal(PurchaseOrderItemRet.ItemNumber, cTxnDate, False, False)
                                QBPOSGetVal(PurchaseOrderItemRet.ALU, cTxnDate, False, False)
                                QBPOSGetVal(PurchaseOrderItemRet.ExtendedCost, cTime, False, False)
                                QBPOSGetVal(PurchaseOrderItemRet.Qty, sStatus, False, False)
                                If Len(pJob) = 0 Then
                                    GoTo NextPurchaseOrder
                                Else
                                    ' With a pJob, an empty cName passes over the item. A cName
                                    ' equal to pJob, ignoring case, keeps the order at once.
                                    If Len(cName) = 0 Then
                                    ElseIf Len(cName) > 0 Then
                                        If UCase(cName) = UCase(pJob) Then
                                            GoTo NextPurchaseOrder
                                        End If
                                        ' Reads IsManuallyClosed through PurchaseOrderLineRet by
                                        ' late binding into NotCompleted. When pLineClosed is
                                        ' given and does not equal that flag, the whole order is
                                        ' skipped.
                                        QBPOSGetVal(CObj(PurchaseOrderLineRet).PurchaseOrderLineRet.IsManuallyClosed, NotCompleted, False, False)
                                        If Len(pLineClosed) > 0 Then
                                            If CBool(pLineClosed) = NotCompleted Then
                                            Else
                                                GoTo NextPurchaseOrderItem
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Next
                        ' Reached only when no item sent control to NextPurchaseOrder. The order
                        ' is then not added and does not affect the result.
                        GoTo NextPurchaseOrderItem
                    End With
                End If
NextPurchaseOrder:
                ' Set True on the first kept order and never reset, so a later status error still
                ' leaves True.
                PurchaseOrderQuerySub = True
                PurchaseOrderCollection.Add(PurchaseOrderRet)
NextPurchaseOrderItem:
            Next
            ' After each iterating page the user may stop, and a continuation request replaces the
            ' query. With 250 matches and a page size of 100, the remaining counts go 150, 50, 0,
            ' so three requests are sent.
            If bIteratorEnd Then
                Application.DoEvents()
                If bStop Then
                    bStop = False
                    retB = 2
                    Return False
                End If
                cIteratorID = Response.iteratorID
                iRemainingCount = Response.iteratorRemainingCount
                RequestMsgSetTQ.ClearRequests()
                RequestMsgSetTQ.Attributes.OnError = ENRqOnError.roeStop
                ' The continuation request carries only the iterator mode, the iterator ID from
                ' the last response and the page size. The vendor, number and time filters are not
                ' set again.
                PurchaseOrderQuery = RequestMsgSetTQ.AppendPurchaseOrderQueryRq()
                PurchaseOrderQuery.iterator.setValue(ENiterator.itContinue)
                PurchaseOrderQuery.iteratorID.setValue(cIteratorID)
                PurchaseOrderQuery.MaxReturned.setValue(pIterationMax)
                frmMain.lblMsg.Text = "Doing Purchase Orders Iteration Done " & Format(lCount, "#,###,##0") & " to go " & Format(iRemainingCount, "#,###,##0")
                frmMain.Refresh()
            Else
                ' A non-iterating query always ends after its single reply.
                Exit Do
            End If
        Loop
        fnDebug("Purchase Order Query Sub Exit " & PurchaseOrderQuerySub, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function
' The handler records the error. In testing mode it breaks into the debugger and then retries the
' failing line, or skips it for error 438. Outside testing mode, 438 resumes at the next
' statement, and any other error logs the request and response XML and shows a dialog.
ERROR_Renamed:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Purchase Order Query Sub Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            If Ern = ErrFunctionNotSupported438 Then
                Resume Next
            End If
            Resume
        ElseIf Ern = ErrFunctionNotSupported438 Then
            Resume Next
        End If
        If Not (RequestMsgSetTQ Is Nothing) Then
            fnDebug("Request " & RequestMsgSetTQ.ToXMLString(), 5, False, True, True, False, False, 100000, 10000000)
            If Not ResponseMsgSetTQ Is Nothing Then
                fnDebug("Response " & ResponseMsgSetTQ.ToXMLString, 5, False, True, True, False, False, 100000, 10000000)
            Else
                fnDebug("Response is nothing", 5, False, True, True, False, False, 100000, 10000000)
            End If
        Else
            fnDebug("Request is nothing", 5, False, True, True, False, False, 100000, 10000000)
        End If
        ' After the dialog the function ends and returns whatever value it had when the error
        ' occurred.
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", _
            vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
    End Function

    ''' <summary>
    ''' Clears the caller's request set and appends an add request. Through the ByRef parameters the
    ''' caller gets back both the request set and pPurchaseOrderAdd. DoCommonPurchaseOrderAddModSub
    ''' fills the fields, and its result is returned. The request is not sent here.
    ''' </summary>
    Public Function PurchaseOrderAddSub(ByRef pPurchaseOrderAdd As IPurchaseOrderAdd, _
            ByRef pRequestMsgSet As IMsgSetRequest, ByVal pVendorListID As String, _
            Optional ByRef pDate As String = "", _
            Optional ByRef pMemo As String = "", Optional ByRef pPending As String = "", _
                            Optional ByRef pTemplate As String = "", Optional ByRef pTemplateListID As String = "", _
                Optional ByRef pToPrint As String = "", Optional ByRef pDueDate As String = "", _
                Optional ByRef pShipMethod As String = "", Optional ByRef pTerms As String = "", _
            Optional ByRef pClass As String = "", Optional ByRef pShipTo As String = "", _
            Optional ByRef pMsg As String = "", Optional ByVal pPOStatus As String = "", _
            Optional ByVal pStatus As String = "Open", _
            Optional ByVal pBillStore As String = "", Optional ByVal pShipStore As String = "") As Boolean
        On Error GoTo ERROR_Renamed
        Doing = "L"

        Dim iPendingup As String

        iPendingup = pPending

        fnDebug("Purchase Order Add Sub ", 5, False, True, True, False, False, 100000, 10000000)
        QBPOSOpen("", True, False, "", "")

        pRequestMsgSet.ClearRequests()
        pRequestMsgSet.Attributes.OnError = ENRqOnError.roeStop
        pPurchaseOrderAdd = pRequestMsgSet.AppendPurchaseOrderAddRq()
        With pPurchaseOrderAdd
            ' The arguments are positional. pTemplateListID and pBillStore are not forwarded;
            ' empty strings sit in their positions or nearby ones instead.
            PurchaseOrderAddSub = DoCommonPurchaseOrderAddModSub(pPurchaseOrderAdd, pVendorListID, _
                pDate, pMemo, pPending, pTemplate, "", pToPrint, pDueDate, pShipMethod, pTerms, _
                pClass, pShipTo, pMsg, pPOStatus, "", pShipStore, pStatus, "")
        End With
        If Not PurchaseOrderAddSub Then
            Exit Function
        End If
        Exit Function
ERROR_Renamed:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Purchase Order Add Sub Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            If Ern = ErrFunctionNotSupported438 Then
                Resume Next
            End If
            Resume
        End If
        ' Besides 438, error &H8004030B also resumes at the next statement. The line that raised
        ' it is skipped and building the request goes on.
        If Ern = &H8004030B Or Ern = ErrFunctionNotSupported438 Then          '07/12/2010
            Resume Next
        End If
        ' Any other error shows a dialog with Yes, No and Cancel. The function then returns the
        ' value held so far, which is False if the common routine never returned.
        DoErrorsNoReturnStd(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ",
            vbYesNoCancel, vbNo, False, False, True, vbOK, True, Nothing)
    End Function

    ''' <summary>
    ''' Clears the caller's request set and appends a modify request that names the order by pTxnID.
    ''' Only pVendorListID and a status of Open reach the common routine; every other field is sent
    ''' empty. It returns True once the request is built, whatever the common routine returned. As
    ''' with the add, the request is not sent here.
    ''' </summary>
    Public Function PurchaseOrderModSub(ByVal pTxnID As String, ByRef pPurchaseOrderMod As IPurchaseOrderMod, _
    ByRef pRequestMsgSet As IMsgSetRequest, _
    ByVal pVendorListID As String, Optional ByVal pDate As String = "", _
    Optional ByVal pMemo As String = "", Optional ByVal pPending As String = "", _
                        Optional ByVal pTemplate As String = "", Optional ByVal pTemplateListID As String = "", _
            Optional ByVal pToPrint As String = "", Optional ByVal pDueDate As String = "", _
            Optional ByVal pShipMethod As String = "", Optional ByVal pTerms As String = "", _
            Optional ByVal pClass As String = "", Optional ByVal pShipTo As String = "", _
            Optional ByVal pMsg As String = "") As Boolean

        On Error GoTo ERROR_Renamed
        Doing = "L"

        Dim iPendingup As Object

        iPendingup = pPending

        fnDebug("Purchase Order Add Sub ", 5, False, True, True, False, False, 100000, 10000000)
        QBPOSOpen("", True, False, "", "")

        pRequestMsgSet.ClearRequests()
        pRequestMsgSet.Attributes.OnError = ENRqOnError.roeStop
        pPurchaseOrderMod = pRequestMsgSet.AppendPurchaseOrderModRq()
        pPurchaseOrderMod.TxnID.setValue(pTxnID)
        With pPurchaseOrderMod
            Call DoCommonPurchaseOrderAddModSub(pPurchaseOrderMod, pVendorListID, _
                "", "", "", "", "", "", "", "", "", _
                "", "", "", "", "", "", "Open", "")                                 '4/24/2016
        End With
        PurchaseOrderModSub = True
        Exit Function
ERROR_Renamed:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Purchase Order mod Sub Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            If Ern = ErrFunctionNotSupported438 Then
                Resume Next
            End If
            Resume
        End If
        ' As in the add routine, errors 438 and &H8004030B resume at the next statement. After
        ' such a resume, reaching the True assignment still reports success.
        If Ern = &H8004030B Or Ern = ErrFunctionNotSupported438 Then          '07/12/2010
            Resume Next
        End If
        DoErrorsNoReturnStd(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ",
            vbYesNoCancel, vbNo, False, False, True, vbOK, True, Nothing)
    End Function
End Module
