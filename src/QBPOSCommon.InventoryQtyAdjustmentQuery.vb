Imports VelmeLor.CommonM
Imports VelmeLor.WalMart
Imports AaaTeXAmazonSupportClass
Imports VelmeLor.QBPOSDB
Imports VelmeLor.aaaBase
Imports VelmeLor.ErrorLogHandling
Imports System.Windows.Forms
Imports Newtonsoft.Json
Imports System.Net.Http
Imports Newtonsoft.Json.Linq

Partial Module QBPOSCommon


#Region "Init Additional"

#Region "SalesReceipt Additional"
    ''' <summary>
    ''' Pages through stock quantity adjustments into pColTrns (one entry per adjustment) and
    ''' pColItems (one entry per item line). Both collections are cleared first and must not be
    ''' Nothing, because the first Add on Nothing raises an error and goes to ErrHndlr. pTxnID takes
    ''' priority over pRefNo, and either one skips the date filters. The result is True once every
    ''' page has been read, and False on an error status, a stop or from ErrHndlr.
    ''' </summary>
    Public Function InventoryQtyAdjustmentQuerySub(Optional ByVal pName As String = "",
                                      Optional ByVal pRefNo As String = "",
                                      Optional ByVal pListID As String = "",
                                      Optional ByVal pFromTrnsDate As String = "",
                                      Optional ByVal pToTrnsDate As String = "",
                                      Optional ByVal pFromModDate As String = "",
                                      Optional ByVal pToModDate As String = "",
                                      Optional ByVal pFromModTime As String = "",
                                      Optional ByVal pToModTime As String = "",
                                      Optional ByRef pColTrns As Collection = Nothing,
                                      Optional ByRef pColItems As Collection = Nothing,
                                      Optional ByVal pUseIteration As Boolean = True,
                                      Optional ByVal pIterationMax As Short = 500,
                                      Optional ByVal pGetLines As Boolean = True,
                                      Optional ByVal pTxnID As String = "",
                                      Optional ByRef pOutReason As String = "") _
                                       As Boolean

        Dim T_ As String = ""
        Dim TM As String = ""
        Dim TMT As String = ""
        Dim B_ As Boolean
        Dim IS_ As Boolean
        Dim J As Integer
        Dim J9 As Long
        Dim J10 As Integer
        Dim J99 As Long
        Dim RespNdx As Integer
        Dim RetNdx As Long
        Dim ItemNdx As Short

        On Error GoTo ErrHndlr
        retB = 0
        pOutReason = "" 'reset
        fnDebug("Inventory Qty AdjustmentQuerySub Query sub entry " & pName & "/" & pRefNo & "/" & pListID & "/" & pFromTrnsDate _
                  & "/" & pToTrnsDate & "/" & pFromModDate & "/" & pToModDate _
                  & "/" & pFromModTime & "/" & pToModTime, 5, False, True, True, False, False, 100000, 10000000L)


        ' Clearing here means a failed or stopped call leaves only the records gathered before the
        ' stop, never records from an earlier call.
        CollectionClear(pColTrns)
        CollectionClear(pColItems)


        RequestMsgSetTQ.ClearRequests()
        InventoryQtyAdjustmentQuery = RequestMsgSetTQ.AppendInventoryQtyAdjustmentQueryRq

        Application.DoEvents()
        ' A stop requested before any request is sent sets retB to 2 and returns B_, which is
        ' still False at this point.
        If bStop Then
            bStop = False
            retB = 2
            GoTo XIT
        End If

        T_ = ""

        B_ = False
        ' Paging is used only when the global flag and the caller both allow it, and only for
        ' open-ended searches; a single TxnID or reference number is fetched in one request.
        IS_ = IterationSupportedBol And pUseIteration
        J = 1

        If IS_ And pRefNo = "" And pTxnID = "" Then
            Ern = 0
            InventoryQtyAdjustmentQuery.iterator.SetValue(Interop.qbposfc4.ENiterator.itrStart)
            If Ern = 0 Then
                If Ern = 0 Then InventoryQtyAdjustmentQuery.MaxReturned.SetValue(pIterationMax)
            Else
                IS_ = False
            End If
            ' B_ does two jobs: it is the return value, and it switches off the per-record
            ' progress label when iteration already reports progress per page. An error status or
            ' a stop clears it before the exit through XIT; an empty page, the end of the records,
            ' keeps it True.
            B_ = True
        Else
            B_ = False
        End If

        If pTxnID <> "" Then
            InventoryQtyAdjustmentQuery.TxnID.SetValue(pTxnID)
            GoTo aa
        End If

        If pRefNo <> "" Then
            ' Reference numbers are matched with mncEqual, so only an adjustment with exactly that
            ' number is returned.
            InventoryQtyAdjustmentQuery.ORInventoryQtyAdjustmentNumberFilters.InventoryQtyAdjustmentNumberFilter.InventoryQtyAdjustmentNumber.SetValue(pRefNo)
            InventoryQtyAdjustmentQuery.ORInventoryQtyAdjustmentNumberFilters.InventoryQtyAdjustmentNumberFilter.MatchNumericCriterion.SetValue(Interop.qbposfc4.ENMatchNumericCriterion.mncEqual)
            GoTo aa
        End If


        QBPOSSetVal(InventoryQtyAdjustmentQuery.ORTxnDateFilters.TxnDateRangeFilter.FromTxnDate, pFromTrnsDate, False, "", Nothing, 0, True)
        QBPOSSetVal(InventoryQtyAdjustmentQuery.ORTxnDateFilters.TxnDateRangeFilter.ToTxnDate, pToTrnsDate, False, "", Nothing, 0, True)

        'MODIFIED TIME RANGE
        If pFromModDate <> "" Then
            B = True
            TM = pFromModDate
            ' With no separate time, a space in pFromModDate splits it into date and time. For
            ' example, "3/1/2020 14:30" gives TM "3/1/2020" and TMT "14:30", which
            ' GetDateTimeDBFormat joins again. B stays True only when no time part was found.
            If pFromModTime = "" Then
                J10 = InStr(pFromModDate, " ")
                If J10 > 0 Then
                    TMT = Trim(Mid(TM, J10 + 1))
                    TM = Trim(Left(TM, J10 - 1))
                    B = False
                    TM = GetDateTimeDBFormat(CDate(TM), TMT, " ")
                End If
            Else
                ' When a time is passed separately, pFromModDate must hold only a date, or CDate
                ' fails and control goes to ErrHndlr.
                TM = pFromModDate
                TM = GetDateTimeDBFormat(CDate(TM), pFromModTime, " ")
                B = False
            End If
            If pToModDate = "" Then
                ' The time-modified filter is applied only when no to-date is passed; TM is
                ' adjusted with TimeGMTAdjust first, and the match is greater-than-or-equal, so
                ' records modified at exactly that moment are included.
                TM = TimeGMTAdjust(TM)
                InventoryQtyAdjustmentQuery.ORTimeModifiedFilters.TimeModifiedFilter.TimeModified.
                    SetValue(CDate(TM), B)
                InventoryQtyAdjustmentQuery.ORTimeModifiedFilters.TimeModifiedFilter.MatchNumericCriterion.
                    SetValue(Interop.qbposfc4.ENMatchNumericCriterion.mncGreaterThanEqual)
            Else
                ' When a to-date is passed, TM goes into FromTimeModified and is rebuilt from
                ' pToModDate, using pToModTime as the time if pToModDate has no space, for
                ' ToTimeModified.
                TM = TimeGMTAdjust(TM)
                InventoryQtyAdjustmentQuery.ORTimeModifiedFilters.TimeModifiedRangeFilter.FromTimeModified.SetValue(CDate(TM), B)
                B = True
                TM = pToModDate
                J10 = InStr(TM, " ")
                If J10 > 0 Then
                    B = False
                    TMT = Trim(Mid(TM, J10 + 1))
                    TM = Trim(Left(TM, J10 - 1))
                    TM = GetDateTimeDBFormat(CDate(TM), TMT, " ")
                    B = False
                Else
                    If pToModTime <> "" Then
                        TMT = pToModTime
                        B = False
                        TM = GetDateTimeDBFormat(CDate(TM), TMT, " ")
                    End If
                End If
                TM = TimeGMTAdjust(TM)
                InventoryQtyAdjustmentQuery.ORTimeModifiedFilters.TimeModifiedRangeFilter.ToTimeModified.SetValue(CDate(TM), B)
            End If
        End If


aa:

        ' J starts at 1 so the loop runs at least once. After each page it holds the iterator's
        ' remaining count, and zero ends the loop.
        J = 1
        J9 = 0
        J99 = 0

        Do While J <> 0

            ResponseMsgSetTQ = Nothing

            fnDebug("QBPOSTrace Request " & vbTab & RequestMsgSetTQ.ToXMLString, 39, False, True, True, False, False, 100000, 10000000L)

            ' DoRequests runs every request queued in RequestMsgSetTQ; only one query is queued,
            ' so ResponseList normally holds one response.
            ResponseMsgSetTQ = QBPOSSessionManager.DoRequests(RequestMsgSetTQ)
            ResponseList = ResponseMsgSetTQ.ResponseList

            For RespNdx = 0 To ResponseList.Count - 1
                Response = ResponseList.GetAt(RespNdx)

                StatusCode = Response.StatusCode
                StatusMessage = Response.StatusMessage
                StatusSeverity = Response.StatusSeverity
                fnDebug("QBPOSTrace Response " & vbTab & Response.StatusCode & " " & Response.StatusMessage, 39, False, True, True, False, False, 100000, 10000000L)

                ' Only an error-severity status stops the query; nonzero statuses of lower
                ' severity fall through to the checks below.
                If StatusCode <> 0 And StatusSeverity = "Error" Then
                    Msg = "Error Processing InventoryQtyAdjustment Query, " & vbNewLine & StatusCode & " " & StatusMessage
                    DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    B_ = False
                    GoTo XIT
                End If

                InventoryQtyAdjustmentRetList = Response.Detail

                ' Status 1 ends the call without reading any records.
                If StatusCode = 1 Then
                    fnDebug("InventoryQtyAdjustment Query sub statuscode=" & StatusCode, 5, False, True, True, False, False, 100000, 10000000L)
                    GoTo XIT
                End If

                iRefCnt = 0

                If InventoryQtyAdjustmentRetList Is Nothing Then
                    fnDebug("Inventory Qty Adjustment Query sub InventoryQtyAdjustment Ret List is nothing statusmsg=" & StatusMessage, 5, False, True, True, False, False, 100000, 10000000L)
                    GoTo XIT
                End If

                Application.DoEvents()
                If bStop Then
                    bStop = False
                    retB = 2
                    B_ = False
                    GoTo XIT
                End If

                For RetNdx = 0 To InventoryQtyAdjustmentRetList.Count - 1
                    J9 += 1

                    InventoryQtyAdjustmentRet = InventoryQtyAdjustmentRetList.GetAt(RetNdx)

                    ' Per-record label updates happen only on the non-iterating path; the
                    ' iterating path updates the label once per page further down.
                    If Not B_ Then
                        iRefCnt += 1
                        If iRefCnt >= iRefMax Then
                            iRefCnt = 0
                            frmMain.lblMsg.Text = "Doing InventoryQtyAdjustments " & RetNdx & " out of " & InventoryQtyAdjustmentRetList.Count
                            frmMain.Refresh()
                        End If
                    End If

                    Application.DoEvents()
                    If bStop Then
                        bStop = False
                        frmMain.lblMsg.Text = "Stopping in InventoryQtyAdjustments Query Sub "
                        retB = 2
                        B_ = False
                        GoTo XIT
                    End If

                    ' Each adjustment is added whole. Its item lines are also added separately to
                    ' pColItems, so a caller can walk the lines without going back to each
                    ' adjustment.
                    pColTrns.Add(InventoryQtyAdjustmentRet)

                    If Not InventoryQtyAdjustmentRet.InventoryQtyAdjustmentItemRetList Is Nothing Then
                        Dim ItemRetList As Interop.qbposfc4.IInventoryQtyAdjustmentItemRetList = InventoryQtyAdjustmentRet.InventoryQtyAdjustmentItemRetList
                        Dim ItemRet As Interop.qbposfc4.IInventoryQtyAdjustmentItemRet
                        For ItemNdx = 0 To ItemRetList.Count - 1
                            ' J99 counts item lines across all adjustments and pages, and J9
                            ' counts adjustments; both appear in the exit log.
                            J99 += 1
                            ItemRet = ItemRetList.GetAt(ItemNdx)

                            J10 = InventoryQtyAdjustmentRet.InventoryQtyAdjustmentItemRetList.Count
                            pColItems.Add(ItemRet)
                            QBPOSGetVal(ItemRet.ListID, TM, False, False)
                        Next
                    End If

                Next

                If IS_ Then

                    Application.DoEvents()
                    If bStop Then
                        bStop = False
                        retB = 2
                        B_ = False
                        GoTo XIT
                    End If

                    ' Worked example with pIterationMax 500 and 1,250 matching records: the first
                    ' page returns 500 with 750 remaining, the second returns 500 with 250
                    ' remaining, and the third returns 250 with 0 remaining. The loop then ends
                    ' and falls through to ZIT.
                    J = Response.iteratorRemainingCount


                    T_ = Response.iteratorID

                    ' Each continuation needs a fresh request that carries the iterator ID from
                    ' the last response. With roeStop set on the message set, the requests that
                    ' follow are not processed after an error.
                    RequestMsgSetTQ.ClearRequests()
                    RequestMsgSetTQ.Attributes.OnError = Interop.qbposfc4.ENRqOnError.roeStop

                    InventoryQtyAdjustmentQuery = RequestMsgSetTQ.AppendInventoryQtyAdjustmentQueryRq
                    InventoryQtyAdjustmentQuery.iterator.SetValue(Interop.qbposfc4.ENiterator.itrContinue)
                    InventoryQtyAdjustmentQuery.iteratorID.SetValue(T_)
                    InventoryQtyAdjustmentQuery.MaxReturned.SetValue(pIterationMax)
                    frmMain.lblMsg.Text = "Doing InventoryQtyAdjustments Iteration Done " & Format(J9, "#,###,##0") & " to go " & Format(J, "#,###,##0")
                    frmMain.Refresh()
                    With frmMain.lblMsg
                        fnDebug(.Text, 5, False, True, True, False, False, 100000, 10000000L)
                    End With
                Else
                    ' Without iteration, one response holds everything, so control goes straight
                    ' to ZIT and returns True.
                    GoTo ZIT
                End If
            Next
        Loop

' ZIT is reached only after a complete read, either by the jump above or by falling out of the
' loop when the remaining count reaches zero.
ZIT:
        B_ = True
XIT:
        fnDebug("Inventory Qty Adjustment Query Sub exit  " & B_ & " " & pOutReason & "  Cnt= " & J9 & " items Cnt=" & J99, 5, False, True, True, False, False, 100000, 10000000L)
        Return B_

ErrHndlr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Inventory Qty Adjustment Query Sub Err=" & Ern & " " & Erd
        TM = "ERROR"
        ' This error number combined with the "Catastrophic failure" text is downgraded to a
        ' warning, and the session is closed through QBPOSClose before the dialog appears.
        If Ern = -2147418113 And InStr(Erd, "Catastrophic failure") > 0 Then
            TM = "WARNING"
            Call QBPOSClose(Msg)
        End If


        ' In test mode the debugger breaks and the function returns True at once, so nothing below
        ' runs.
        If MyTesting Then
            Debugger.Break()
            Return True
            If Ern = -2147418113 Then
                'Catastrophic failure 
                Resume
            End If
        End If

        ' The request and response XML are logged when present, so the query that failed can be
        ' rebuilt from the log.
        If RequestMsgSetTQ Is Nothing = False Then
            fnDebug("Request " & RequestMsgSetTQ.ToXMLString(), 5, False, True, True, False, False, 100000, 10000000L)
            If ResponseMsgSetTQ Is Nothing = False Then
                fnDebug("Response " & ResponseMsgSetTQ.ToXMLString(), 5, False, True, True, False, False, 100000, 10000000L)
            Else
                fnDebug("Response is nothing", 5, False, True, True, False, False, 100000, 10000000L)
            End If
        Else
            fnDebug("Request is nothing", 5, False, True, True, False, False, 100000, 10000000L)
        End If

        Msg = "An internal problem has prevented this order from being processed (IQAQS) " & vbCrLf & vbCrLf & Msg
        ' The dialog adds a Cancel choice. The function then ends without assigning a result, so
        ' it returns False.
        Call DoErrorsNoReturnStdCancel(Msg, TM, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, TM = "ERROR", False, True, MsgBoxResult.Ok, True, Nothing)
        If retB = MsgBoxResult.Cancel Then frmMain.lblMsg.Text = "Operation Canceled (QPDR0ERR0)"

    End Function


    ''' <summary>
    ''' Writes one vendor's company name, vendor code and ListID into the three parallel arrays. A
    ''' negative pNdx (the default is -3) appends at VendNdx and then moves VendNdx forward; a pNdx
    ''' of zero or more overwrites that slot and leaves VendNdx alone. For example, with VendNdx 5,
    ''' the default writes slot 5 and VendNdx becomes 6, while pNdx 2 overwrites slot 2 and VendNdx
    ''' stays 5.
    ''' </summary>
    Public Function AddVendorToAR(ByVal pVendorRet As Interop.qbposfc4.IVendorRet,
                             Optional ByVal pNdx As Integer = -3,
                             Optional ByRef pOutReason As String = "") As Boolean
        Dim J As Integer
        Dim TP As String = ""

        On Error GoTo ErrHndlr

        J = VendNdx
        If pNdx > -1 Then J = pNdx
        CheckVendorsBounds(False, 100, 100, -3, False)

        QBPOSGetVal(pVendorRet.CompanyName, TP, False, False)
        VendorCompanyNameAR(J) = TP

        QBPOSGetVal(pVendorRet.VendorCode, TP, False, False)
        VendorCodeAR(J) = TP

        ' ListID is read directly, not through QBPOSGetVal, as the other two fields are.
        VendorListIDAR(J) = pVendorRet.ListID.GetValue()
        If pNdx < 0 Then
            VendNdx = J + 1
        End If

        AddVendorToAR = True

XIT:
        Exit Function
ErrHndlr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Add Vendor ToA R Err=" & Ern & " " & Erd
        If MyTesting Then
            Debugger.Break()
            ' In test mode, Resume runs the failing line again.
            Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        AddVendorToAR = False
        Resume XIT
    End Function
    ''' <summary>
    ''' Deletes one list record of the given type by ListID and returns True only when the last
    ''' response's status code is 0. An empty or missing response list leaves the result False.
    ''' There is no error handler, so an exception from the session goes to the caller.
    ''' </summary>
    Public Function QBPOSListDel(ByVal pListId As String,
                           ByVal pType As Interop.qbposfc4.ENListDelType) As Boolean
        Dim I As Integer = 0
        Dim Msg As String = ""
        RequestMsgSet.ClearRequests()
        Dim IListDelRq As Interop.qbposfc4.IListDel
        IListDelRq = RequestMsgSet.AppendListDelRq
        IListDelRq.ListDelType.SetValue(pType)
        IListDelRq.ListID.SetValue(pListId)

        ResponseMsgSet = QBPOSSessionManager.DoRequests(RequestMsgSet)

        ResponseList = ResponseMsgSet.ResponseList
        I = 0
        If ResponseMsgSet.ResponseList Is Nothing = False Then
            For I = 0 To ResponseList.Count - 1
                Response = ResponseMsgSet.ResponseList.GetAt(I)
                StatusCode = Response.StatusCode
                StatusMessage = Response.StatusMessage
                StatusSeverity = Response.StatusSeverity

                ' Each pass overwrites the result, so only the last response decides it.
                QBPOSListDel = StatusCode = 0

            Next


        End If
    End Function
    ''' <summary>
    ''' Finds a sales receipt through SalesReceiptQuerySub, passing pOrderId and Srl in the
    ''' positions shown. On success it returns the first receipt's customer ListID in pListId ("" for
    ''' a receipt without a customer). It returns False when the query fails or finds nothing, and
    ''' pListId is then left unchanged.
    ''' </summary>
    Public Function SalesReceiptFindByComments(pOrderId As String,
                                               ByRef pListId As String,
                                               Optional ByRef pOutSalesReceiptRet As Interop.qbposfc4.ISalesReceiptRet = Nothing,
                                               Optional ByRef pOutReason As String = ""
                                              ) As Boolean
        Dim SalesReceiptRet As Interop.qbposfc4.ISalesReceiptRet
        Dim Srl As Collection = New Collection
        Dim SalesReceiptTypeArray() As Interop.qbposfc4.ENSalesReceiptType = Nothing
        Dim ListID As String = ""

        pOutReason = ""
        pOutSalesReceiptRet = Nothing
        If SalesReceiptQuerySub("",
                                 "",
                                 "",
                                 "",
                                 "",
                                 "",
                                 "",
                                 "",
                                 "",
                                 Srl,
                                 Nothing,
                                 True,
                                 500,
                                 True,
                                 "",
                                 pOrderId,
                                 SalesReceiptTypeArray,
                                 pOutSalesReceiptRet,
                                 "",
                                 pOutReason) = True Then

            ' Collection indexes start at 1, so Item(1) is the first receipt returned; any later
            ' matches are ignored.
            If Srl Is Nothing = False AndAlso Srl.Count > 0 Then
                SalesReceiptRet = Srl.Item(1)
                ' The customer ListID is also stored in the shared ThisCustomerListID, so code
                ' that reads it later sees this customer. A receipt without a customer gives "".
                QBPOSGetVal(SalesReceiptRet.CustomerListID, ThisCustomerListID)

                pListId = ThisCustomerListID
                ListID = ""

                Return True
            End If
        End If
        Return False


    End Function


#End Region 'SalesReceipt Additional


#End Region 'init additional

End Module 'QBPOSCommon
