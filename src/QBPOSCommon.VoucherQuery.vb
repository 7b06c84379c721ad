Imports Interop.qbposfc4
Imports System.Data.OleDb
Imports System.Web
Imports System.Security.Cryptography

Partial Module QBPOSCommon
    'C:\ProgramData\Intuit\QuickBooks Point of Sale\Samples\QBPOS_FC_SDK4.0_Cplus_VB_Java_x86\bin\QBPOS_FC_SDK4.0_Samples.NET\Samples\VB\Customer
    'C:\ProgramData\Intuit\QuickBooks Point of Sale\Samples\QBPOS_FC_SDK4.0_Cplus_VB_Java_x86\bin\QBPOS_FC_SDK4.0_Samples.NET\Samples\VB\Item
    'C:\ProgramData\Intuit\QuickBooks Point of Sale\Samples\QBPOS_FC_SDK4.0_Cplus_VB_Java_x86\bin\QBPOS_FC_SDK4.0_Samples.NET\

    ''' <summary>
    ''' Returns True once every response is read; returns False on cancel, on an error-severity
    ''' status, on status code 1, on an empty detail list, or after the error handler runs. pColTrns
    ''' and pColItems are cleared first, then filled with each voucher and, flattened into one
    ''' collection, with each voucher's item lines.
    ''' </summary>
    Public Function VoucherQuerySub(Optional ByVal pName As String = "", Optional ByVal pRefNo As String = "", Optional ByVal pListID As String = "", Optional ByVal pFromTrnsDate As String = "", Optional ByVal pToTrnsDate As String = "", Optional ByVal pFromModDate As String = "", Optional ByVal pToModDate As String = "", Optional ByVal pFromModTime As String = "", Optional ByVal pToModTime As String = "", Optional ByRef pColTrns As Collection = Nothing, Optional ByRef pColItems As Collection = Nothing, Optional ByVal pUseIteration As Boolean = True, Optional ByVal pIterationMax As Short = 500, Optional ByVal pGetLines As Boolean = True, Optional ByVal pTxnID As String = "") As Boolean
        'pfrom/to trans are form pos...ie applydate on the gui
        'pfrom/to mod dats are used to get the mod time fort the DB to see if need to udapte or insert
        Dim Pos1 As Integer
        Dim StrDate As String = ""
        Dim StrTime As String = ""
        Dim ILi As Long
        CommonM.fnDebug("Voucher Query sub entry " & pName)
        On Error GoTo ErrorHandler
        CommonM.CollectionClear(pColTrns)
        CommonM.CollectionClear(pColItems)
        ' The shared request set may still hold the previous query, so it is emptied before the
        ' new voucher query is appended.
        RequestMsgSetTQ.ClearRequests()
        VoucherQuery = RequestMsgSetTQ.AppendVoucherQueryRq
        Application.DoEvents()
        ' Cancel check repeated through the function: bStop is reset so the next operation starts
        ' clean, and retB = 2 tells the caller the user stopped.
        If CommonM.bStop = True Then '  user probably canceled out quit
            CommonM.bStop = False
            CommonM.retB = 2
            Return False
        End If
        Dim pIteratorId As String = ""
        Dim IsIterator As Boolean = IterationSupportedBol And pUseIteration
        Dim pRemainingCnt As Integer = 1  'was an none so if curious put a one
        ' Iteration starts only for open-ended searches; a lookup by reference number or
        ' transaction ID sends one plain request.
        If IsIterator = True And pRefNo = "" And pTxnID = "" Then
            CommonM.Ern = 0
            VoucherQuery.iterator.SetValue(ENiterator.it_Start)
            If CommonM.Ern = 0 Then
                If CommonM.Ern = 0 Then
                    VoucherQuery.MaxReturned.SetValue(pIterationMax)
                End If
            Else
                IsIterator = False
            End If
            IsIterator = True
        Else
            IsIterator = False
        End If
        ' Filters are chosen in priority order: a transaction ID wins over a reference number,
        ' which wins over the date filters. A reference number that is not numeric makes CInt
        ' raise an error, which goes to the error handler.
        If pTxnID <> "" Then
            VoucherQuery.TxnID.SetValue(pTxnID)
        Else
            If pRefNo <> "" Then
                VoucherQuery.ORVoucherNumberFilters.VoucherNumberFilter.VoucherNumber.SetValue(CInt(pRefNo))
                VoucherQuery.ORVoucherNumberFilters.VoucherNumberFilter.MatchNumericCriterion.SetValue(Interop.qbposfc4.ENMatchNumericCriterion.emc_EqualTo)
            Else
                QBPOSSetVal(VoucherQuery.ORTxnDateFilters.TxnDateRangeFilter.FromTxnDate, pFromTrnsDate)
                QBPOSSetVal(VoucherQuery.ORTxnDateFilters.TxnDateRangeFilter.ToTxnDate, pToTrnsDate)
                ' When the modify date holds a date, a space and a time, and no separate time is
                ' given, it is split into its two parts and rebuilt with GetDateTimeDBFormat, and
                ' B becomes False. A date with no time part keeps B True, and B is passed as the
                ' second argument when the filter is set.
                If pFromModDate <> "" Then
                    CommonM.B = True
                    StrDate = pFromModDate
                    If pFromModTime = "" Then
                        Pos1 = InStr(pFromModDate, " ")
                        If Pos1 > 0 Then
                            StrTime = Trim(Mid(StrDate, Pos1 + 1))
                            StrDate = Trim(Left(StrDate, Pos1 - 1))
                            CommonM.B = False
                            StrDate = CommonM.GetDateTimeDBFormat(CDate(StrDate), StrTime)
                        End If
                    Else
                        StrDate = pFromModDate
                        StrDate = CommonM.GetDateTimeDBFormat(CDate(StrDate), pFromModTime)
                        CommonM.B = False
                    End If
                    ' A from-date with no to-date is applied as a modified-at-or-after filter;
                    ' with both dates a modified range filter is applied.
                    If pToModDate = "" Then
                        VoucherQuery.ORTimeModifiedFilters.TimeModifiedFilter.TimeModified.SetValue(CDate(StrDate), CommonM.B)
                        VoucherQuery.ORTimeModifiedFilters.TimeModifiedFilter.MatchNumericCriterion.SetValue(Interop.qbposfc4.ENMatchNumericCriterion.emc_GreaterThanEqualTo) 'mcGreaterthanequal
                    Else
                        VoucherQuery.ORTimeModifiedFilters.TimeModifiedRangeFilter.FromTimeModified.SetValue(CDate(StrDate), CommonM.B)
                        CommonM.B = True
                        StrDate = pToModDate
                        Pos1 = InStr(StrDate, " ")
                        If InStr(StrDate, " ") > 0 Then 'there is a time within the date to mod ie mod date is date time and will be converted to UTC
                            CommonM.B = False
                            StrTime = Trim(Mid(StrDate, Pos1 + 1))
                            StrDate = Trim(Left(StrDate, Pos1 - 1))
                            StrDate = CommonM.GetDateTimeDBFormat(CDate(StrDate), StrTime)
                            CommonM.B = False
                        Else
                            If pToModTime <> "" Then
                                StrTime = pToModTime
                                CommonM.B = False
                                StrDate = CommonM.GetDateTimeDBFormat(CDate(StrDate), StrTime)
                            End If
                        End If
                        VoucherQuery.ORTimeModifiedFilters.TimeModifiedRangeFilter.ToTimeModified.SetValue(CDate(StrDate), CommonM.B)
                    End If
                End If
            End If
        End If
        ' The loop runs at least once; in iteration mode it repeats until the SDK reports that no
        ' vouchers remain.
        pRemainingCnt = 1
        ILi = 0
        While pRemainingCnt <> 0
            ResponseMsgSetTQ = Nothing
            CommonM.fnDebug("QBPOSTrace Request " & vbTab & RequestMsgSetTQ.ToXMLString, 39)
            ResponseMsgSetTQ = QBPOSSessionManager.DoRequests(RequestMsgSetTQ)
            ResponseList = ResponseMsgSetTQ.ResponseList
            Dim i = 0
            For i = 0 To ResponseList.Count - 1
                Response = ResponseList.GetAt(i)
                StatusCode = Response.StatusCode
                StatusMessage = Response.StatusMessage
                StatusSeverity = Response.StatusSeverity
                CommonM.fnDebug("QBPOSTrace Response " & vbTab & Response.StatusCode & " " & Response.StatusMessage, 39)
                ' An error severity with a non-zero code is logged and ends the query; warnings
                ' and info statuses fall through to the detail checks below.
                If StatusCode <> 0 And StatusSeverity = "Error" Then
                    CommonM.Msg = "Error Processing Voucher Query, " & vbCrLf & StatusCode & " " & StatusMessage
                    ErrorLogHandling.DoErrorsNoReturn(CommonM.Msg, "ERROR" & vbTab & vbTab & vbTab & CommonM.Msg)
                    'error  status code vbcrlf+statusMessage
                    Return False
                End If
                VoucherRetList = Response.Detail
                If StatusCode = 1 Then
                    CommonM.fnDebug("Voucher Query sub statuscode=" & StatusCode)
                    Return False
                End If
                iRefCnt = 0
                If VoucherRetList Is Nothing Then
                    CommonM.fnDebug("Voucher Query sub Voucher Ret List is nothing statusmsg=" & StatusMessage)
                    Return False
                End If
                Application.DoEvents()
                If CommonM.bStop = True Then '  user probably canceled out quit
                    CommonM.bStop = False
                    CommonM.retB = 2
                    Return False
                End If
                ' LCt is reused as the loop counter, so the count it is declared with is
                ' overwritten at once.
                Dim LCt As Long = VoucherRetList.Count
                For LCt = 0 To VoucherRetList.Count - 1
                    ILi = ILi + 1
                    VoucherRet = VoucherRetList.GetAt(LCt)

                    If IsIterator = False Then
                        iRefCnt = iRefCnt + 1
                        ' Every iRefMax vouchers the label shows progress within this response;
                        ' iteration mode shows its own running total further down.
                        If iRefCnt >= iRefMax Then  'display a status every iRefmax
                            iRefCnt = 0
                            frmMain.lblMsg.Text = "Doing Vouchers " & LCt & " out of " & VoucherRetList.Count
                            frmMain.Refresh()
                        End If
                    End If
                    Application.DoEvents()
                    If CommonM.bStop = True Then '  user probably canceled out quit
                        CommonM.bStop = False
                        frmMain.lblMsg.Text = "Stopping in Vouchers Query Sub "
                        CommonM.retB = 2
                        Return False
                    End If
                    ' Each voucher is added before its lines, so pColItems lists item lines in the
                    ' same order as the vouchers in pColTrns.
                    pColTrns.Add(VoucherRet)
                    If VoucherRet.VoucherItemRetList IsNot Nothing Then
                        Dim VoucherItemRetList As IVoucherItemRetList = VoucherRet.VoucherItemRetList
                        Dim VoucherItemRetX As IVoucherItemRet
                        Dim J As Short
                        For J = 0 To VoucherItemRetList.Count - 1
                            VoucherItemRetX = VoucherItemRetList.GetAt(J)
                            Pos1 = VoucherRet.VoucherItemRetList.Count
                            pColItems.Add(VoucherItemRetX)
                            QBPOSGetVal(VoucherItemRetX.ItemNumber, StrDate)
                            QBPOSGetVal(VoucherItemRetX.ListID, StrDate)
                            QBPOSGetVal(VoucherItemRetX.ItemNumber.GetMaxValue(), StrDate)
                            Pos1 = Pos1 'for debuging
                        Next
                    End If
                Next

                If IsIterator Then
                    Application.DoEvents()
                    If CommonM.bStop = True Then '  user probably canceled out quit
                        CommonM.bStop = False
                        CommonM.retB = 2
                        Return False
                    End If
                    ' The remaining count and iterator ID come from this response and are needed
                    ' to build the continue request; when the remaining count is 0 the While ends
                    ' after this pass.
                    pRemainingCnt = Response.iteratorRemainingCount
                    pIteratorId = Response.iteratorID

                    ' The request set is rebuilt as a continue request carrying the same iterator
                    ' ID and page size, set to stop at the first error.
                    RequestMsgSetTQ.ClearRequests()
                    RequestMsgSetTQ.Attributes.OnError = ENRqOnError.roeStop 'roeStop  ' roeStop 'ignoreerrors 'stoponerror
                    ' Set up the request message
                    VoucherQuery = RequestMsgSetTQ.AppendVoucherQueryRq
                    VoucherQuery.iterator.SetValue(ENiterator.it_Continue)
                    VoucherQuery.iteratorID.SetValue(pIteratorId)
                    VoucherQuery.MaxReturned.SetValue(pIterationMax)
                    frmMain.lblMsg.Text = "Doing Vouchers Iteration Done " & Format(ILi, "#,###,##0") & " to go " & Format(pRemainingCnt, "#,###,##0")
                    frmMain.Refresh()
                Else
                    ' A query that does not iterate reads one response and then leaves the While.
                    Exit While
                End If
            Next
        End While
        CommonM.fnDebug("Voucher Query sub exit true ")
        Return True

ErrorHandler:
        CommonM.Ern = Err.Number : CommonM.Erd = Err.Description
        CommonM.Msg = "Voucher Query Sub Err=" & CommonM.Ern & " " & CommonM.Erd
        StrDate = "ERROR"
        ' This specific COM error with the text Catastrophic failure is downgraded to a warning
        ' and the SDK session is closed through QBPOSClose, with the message passed along.
        If CommonM.Ern = -2147418113 And InStr(CommonM.Erd, "Catastrophic failure") > 0 Then 'int parm 
            StrDate = "WARNING"
            QBPOSClose(CommonM.Msg) 'close is notify of error
        End If
        ' In testing mode execution breaks here, and Resume retries the failing line for every
        ' error except the catastrophic one, which would only fail again.
        If CommonM.MyTesting Then
            Stop
            If CommonM.Ern <> -2147418113 Then Resume
        End If
        ' The request XML, and the response XML when one came back, are written to the debug log
        ' so the failing exchange can be replayed.
        If RequestMsgSetTQ Is Nothing = False Then
            CommonM.fnDebug("Request " & RequestMsgSetTQ.ToXMLString)
            If ResponseMsgSetTQ Is Nothing = False Then
                CommonM.fnDebug("Response " & ResponseMsgSetTQ.ToXMLString)
            Else
                CommonM.fnDebug("Response is nothing")
            End If
        Else
            CommonM.fnDebug("Request is nothing")
        End If
        CommonM.Msg = "An internal problem has prevented this order from being processed  (VouQS)" & vbCrLf & vbCrLf & CommonM.Msg
        ' The last argument is True only for a plain error, not for the catastrophic-failure
        ' warning. The user's choice comes back through CommonM.retB, where 2 marks a cancel.
        ErrorLogHandling.DoErrorsNoReturnStdCancel(CommonM.Msg, StrDate, "Click YES to continue, NO to terminate, Cancel to STOP ", , , (StrDate = "ERROR"))

        If CommonM.retB = MsgBoxResult.Cancel Then
            frmMain.lblMsg.Text = "Operation Canceled (QPDR0ERR0)"
        End If
        Return False
    End Function
    ''' <summary>
    ''' Returns False only when the item query fails; the department query's result is not checked,
    ''' so a failed department load still returns True.
    ''' </summary>
    Public Function GetLists() As Boolean
        'pulls in ItemCollection and DepartmentCollection
        Dim ItemInventoryRet As Interop.qbposfc4.IItemInventoryRet = Nothing

        CommonM.CollectionClear(ItemCollection)
        ' Both collections are emptied even when the item query is bypassed, so a bypass leaves
        ' ItemCollection empty instead of stale.
        CommonM.CollectionClear(DepartmentCollection) 'need here as the product query combines groups based on this
        If aaaBase.FormSettingsBase.chkBypassItemQuery.Checked = False Then
            ' Iteration is used only when the iteration-max setting is above zero; Val turns blank
            ' or non-numeric text into 0, which turns iteration off.
            If QBPOSItemQuerySub(-9999, , , , , , , , , , , , , , False, Val(aaaBase.FormSettingsBase.txtIterationMax.Text) > 0, Val(aaaBase.FormSettingsBase.txtIterationMax.Text), ItemInventoryRet, Nothing, , , ItemCollection) = False Then
                Return False
            End If
            ' Called with the item count so the item arrays can be matched to the number of items
            ' just loaded.
            CheckItemXBounds(, ItemCollection.Count)
        End If
        QBPOSDepartmentQuerySub(, , , , , , , , DepartmentCollection) 'load the dept collectin is something in it besdies the ordering stuff that is a pain
        Return True
    End Function
    ''' <summary>
    ''' Result is on-hand, plus on-order when the plus-POs box is checked, minus customer-order and
    ''' pending, and it can be clamped at zero. For example, with 10 on hand, 5 on order, 3 on
    ''' customer order and 4 pending, the result is 8 with the plus-POs box checked and 3 with it
    ''' unchecked. With 2 on hand and no purchase orders the result is -5, or 0 when the
    ''' negative-is-zero box is checked.
    ''' </summary>
    Public Function CalculateQtyAvail(ByVal pQtyOHDbl As Double, ByVal pQtyOnPODbl As Double, ByVal pQtyOnCustomerOrderDbl As Double, Optional ByVal pQtyPendingDbl As Double = 0.0, Optional ByRef pItemRet As IItemInventoryRet = Nothing, Optional ByRef pOutReason As String = "") As Double

        Dim PQty As Integer = 0
        Dim iRetCnt As Integer = 0
        Dim RetQty = pQtyOHDbl
        On Error GoTo ErrorHandler
        CommonM.retB = 0
        pOutReason = ""

        ' For inventory and inventory-assembly items the four quantities are read from the SDK
        ' record and override the values passed in; for other item types, or with no record, the
        ' arguments are used as given.
        If pItemRet Is Nothing = False AndAlso (pItemRet.ItemType.GetValue() = Interop.qbposfc4.ENItemType.iit_Inventory OrElse pItemRet.ItemType.GetValue() = Interop.qbposfc4.ENItemType.iit_InventoryAssembly) Then
            pQtyOHDbl = pItemRet.QuantityOnHand.GetValue()
            RetQty = pQtyOHDbl
            pQtyOnPODbl = pItemRet.QuantityOnOrder.GetValue()
            pQtyOnCustomerOrderDbl = pItemRet.QuantityOnCustomerOrder.GetValue()
            pQtyPendingDbl = pItemRet.QuantityOnPendingOrder.GetValue()
        End If

        If aaaBase.FormWebUpload.chkAvaiPlusPOs.Checked Then
            RetQty += pQtyOnPODbl
        End If

        RetQty = RetQty - (pQtyOnCustomerOrderDbl + pQtyPendingDbl)
        If aaaBase.FormWebUpload.chkInventoryQtyNegIs0.Checked Then
            If RetQty < 0 Then RetQty = 0
        End If

Exit_Sub:

        Return RetQty

' After logging, Resume Exit_Sub returns RetQty as it stood when the error struck, which may be
' the raw on-hand figure.
ErrorHandler:
        CommonM.Ern = Err.Number : CommonM.Erd = Err.Description
        CommonM.Msg = "Calculate Qty Avail Err=" & CommonM.Ern & " " & CommonM.Erd
        If CommonM.MyTesting Then
            Stop
            Resume
        End If
        ErrorLogHandling.DoErrorsNoReturnCancelStop(CommonM.Msg)

        If CommonM.retB = MsgBoxResult.Cancel Then
            frmMain.lblMsg.Text = "Operation Canceled " & CommonM.Msg
        End If
        Resume Exit_Sub
    End Function

    ''' <summary>
    ''' Copies slot pFromNdx of the eight current item arrays into slot pToNdx of the eight Prev
    ''' arrays. Returns True only when the copy completed; otherwise it returns False and pOutReason
    ''' says which check failed.
    ''' </summary>
    Public Function Copy1FromItemX2Prev(ByVal pToNdx As Integer, ByVal pFromNdx As Integer, Optional ByRef pOutReason As String = "")
        'copy from 1 index to another
        Dim bol As Boolean
        Dim FromNdx As Integer = pFromNdx
        Dim ToNdx As Integer = pToNdx
        On Error GoTo ErrorHandler
        CommonM.retB = 0
        pOutReason = ""
        ' The checks run in order: the current list-ID array, then the Prev list-ID array, then
        ' the To index, then the From index. The first one that fails sets pOutReason and the copy
        ' is skipped.
        If ItemXListIDAR Is Nothing Then
            pOutReason = "To array is nothing "
        Else
            If ItemXListIDPrevAR Is Nothing Then
                pOutReason = "From array is nothing "
            Else
                ' Only the two list-ID arrays are bounds-checked; a shorter array in either set
                ' causes an index error, which goes to the error handler.
                If ToNdx < 0 OrElse ToNdx > ItemXListIDPrevAR.Length - 1 Then
                    pOutReason = "To index is invalid " & ToNdx & "/" & ItemXListIDPrevAR.Length
                Else
                    If FromNdx < 0 OrElse FromNdx > ItemXListIDAR.Length - 1 Then
                        pOutReason = "from index is invalid " & FromNdx & "/" & ItemXListIDAR.Length
                    Else

                        ' The list ID is copied with its names and quantities so that a Prev slot
                        ' always describes one item consistently.
                        ItemXListIDPrevAR(ToNdx) = ItemXListIDAR(FromNdx)
                        ItemXFNPrevAR(ToNdx) = ItemXFNAR(FromNdx)
                        ItemXNamePrevAR(ToNdx) = ItemXNameAR(FromNdx)
                        ItemXQtyOnHandPrevAR(ToNdx) = ItemXQtyOnHandAR(FromNdx)
                        ItemXQtyOnCustomerOrderPrevAR(ToNdx) = ItemXQtyOnCustomerOrderAR(FromNdx)
                        ItemxQtyOnPOPrevAR(ToNdx) = ItemxQtyOnPOAR(FromNdx)
                        ItemXQtyPendingPrevAR(ToNdx) = ItemXQtyPendingAR(FromNdx)
                        ItemXQtyMyCalcAvailPrevAR(ToNdx) = ItemXQtyMyCalcAvailAR(FromNdx)
                        bol = True
                    End If
                End If
            End If
        End If
Exit_Sub:
        ' Any failed or explained exit is logged with both indices so that mismatched slots can be
        ' traced.
        If bol = False OrElse pOutReason <> "" Then
            CommonM.fnDebug("Update Item X prevs Exit " & bol & " " & pOutReason & " from=" & pFromNdx & " to=" & pToNdx)
        End If
        Return bol

ErrorHandler:
        CommonM.Ern = Err.Number : CommonM.Erd = Err.Description
        CommonM.Msg = "Copy 1 From Item X 2 Prev Err=" & CommonM.Ern & " " & CommonM.Erd
        If CommonM.MyTesting Then
            Stop
            Resume
        End If
        ErrorLogHandling.DoErrorsNoReturnCancelStop(CommonM.Msg)

        If CommonM.retB = MsgBoxResult.Cancel Then
            frmMain.lblMsg.Text = "Operation Canceled " & CommonM.Msg
        End If
        ' After an error, bol is still False unless every assignment had already finished, so the
        ' caller sees the copy as failed.
        Resume Exit_Sub
    End Function
End Module
