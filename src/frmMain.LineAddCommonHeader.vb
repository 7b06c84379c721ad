Imports Interop.qbposfc4

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resolves the inventory item for the current import row, then builds the transaction header
    ''' and its line on whichever template option is checked: sales receipt, sales order or purchase
    ''' order. It returns True only when every step succeeds. Failures add text to pOutReason and
    ''' jump to Y, or leave the function directly, with False. For an Amazon settlement, pListID is
    ''' overwritten with the customer ListID found for the original order.
    ''' </summary>
    Public Function LineAddComHdr(Optional ByRef pDoTax As Boolean = True, Optional ByRef pShipMethod As String = "", Optional ByRef pGroup As Boolean = False, Optional ByRef pMemo As String = "", Optional ByRef pARAccnt As String = "", Optional ByRef pListID As String = "", Optional ByRef pDesc As String = Nothing,
    Optional ByRef pItem As String = "", Optional ByRef pDescOnly As Boolean = False, Optional ByRef pOffSet As Object = 0, Optional ByRef pRefNo As String = "", Optional ByRef pRep As String = "",
    Optional ByVal pManufacturer As String = "", Optional ByRef pOutReason As String = "") As Boolean
        ' Stays False until the final step at label exit, so any GoTo Y, Exit Function or
        ' exception makes the function return False.
        Dim cx As Boolean
        Dim oItemRet As IItemInventoryRet
        Dim oInvItemType As ENItemType
        Dim oItemWriteOffRet As IItemInventoryRet
        Dim oWriteOffType As ENItemType
        Dim oItemPmtRet As IItemInventoryRet
        Dim oPmtType As ENItemType
        Dim RetClsTrns As Integer = 0
        Dim i, k As Integer
        Dim retStr As String = ""
        Dim InvAcctListID As String = ""
        Dim DefMsg As String = ""
        Dim SalesAcctListID As String = ""
        Dim TaxStr As String = ""
        Dim ItemExpenseAcct As String = ""
        Dim RefNoStr As String
        Dim RetryCnt As Integer = 0
        ' retB is reset here and read after each DoErrorsNoReturnStdCancel call: 2 is the Cancel
        ' button and 6 is Yes, matching the VB message box constants.
        retB = 0
        pOutReason = ""
        Try
            fnDebug("Line Add Com Hdr Enter " & QBPOSCommon.Item & " " & cx, 5, False, True, True, False, False, 100000, 10000000)
            Dim rCustName As String
            ' Starts from the global customer name, but a checked fixed-customer option for this
            ' store replaces it with the name in that store's combo box.
            rCustName = useCustNm
            If optCust1Name(ThisStoreNdx).Checked Then rCustName = cboCustNoName(ThisStoreNdx).Text
            WhereAT = "LACH Entered "
            retStr = Flds(0)
            L = 5
' Retry target: a Yes answer on the item-not-found prompt jumps back here to query the item again.
Zlbl:
            ' Types 5, -994 (write off) and -888 (payment on account) skip the general item
            ' lookup. Type 5 gets no item lookup at all.
            If UseSalesReceiptType <> 5 AndAlso UseSalesReceiptType <> -994 AndAlso UseSalesReceiptType <> -888 Then
                ' A non-negative ThisItemNdx means the item was already resolved earlier, so its
                ' ListID comes from the cached array without a query.
                If ThisItemNdx > -1 Then
                    ThisItemListID = ItemXListIDAR(ThisItemNdx)
                Else
                    Dim RefNoDelimited As String = ""
                    Dim NameDelimited As String = ""
                    ' A blank item shows the prompt, but the order is skipped whatever button is
                    ' pressed.
                    If Item = "" Then
                        Msg = "Item is blank row=" & InCntWorkingOn & " Continue but skip the order? "
                        DoErrorsNoReturnStdCancel(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ",
        vbYesNoCancel, vbNo, False, False, True, vbOK, True, Nothing)
                        GoTo Y
                    End If
                    If Not QBPOSItemQuerySub(-9999, "", "", "", "", "", "", "", "", "", "", "", "", "", False, True, 100,
                    oItemRet, Nothing, oInvItemType, retStr, Nothing, False, False, -9999, True, Item, , ,
                    NameDelimited, RefNoDelimited, , "", "", "0", "", "", "", "", "", "", "", "", False, Nothing, "") Then
                        ' Cancel (retB = 2) stops at once. Otherwise the item is either created or
                        ' the user is asked to fix it.
                        pOutReason = "Item Query Failed " & pOutReason
                        If retB = 2 Then
                            GoTo Y
                        End If
                        If chkAddItem.Checked Then
                            retStr = cboInvItemType.Text
                            ' retStr goes in as the item type chosen in the combo box; afterwards
                            ' it is used as the new item's ListID.
                            If Not AddTheItem(Item, retStr, oJunk, oJunk, retStr, InvAcctListID, DefMsg, SalesAcctListID, ItemExpenseAcct, CostStr, TaxStr, "", pManufacturer, pOutReason) Then
                                GoTo Y
                            End If
                        Else
                            ' Counts lookup failures. The first three failures answered with Yes
                            ' each retry the query; on the fourth, RetryCnt is 4, the wording
                            ' changes and Yes no longer retries.
                            RetryCnt = RetryCnt + 1
                            DefMsg = "Hit yes if you can Fix in QuickBooks Point Of Sale®" & vbNewLine & vbNewLine & " NO to SKIP this order, Cancel to abort import " & vbNewLine
                            If RetryCnt > 3 Then
                                DefMsg = "Hit yes or No to continue skipping this order since max retry reached" & vbNewLine & vbNewLine & "NO to SKIP this order, Cancel to abort import " & vbNewLine
                            End If
                            Msg = "Item (" & Item & ") not found in QuickBooks Point Of Sale® Rec#" & InCntWorkingOn & " Name=" & TheName & vbNewLine & vbNewLine & DefMsg
                            ' The missing item name is copied to the clipboard so the user can
                            ' paste it into Point of Sale, except when clipboard use is off or
                            ' during a poll.
                            If Not bClipBoardDisabled AndAlso Not DoingPollNowBol Then
                                Clipboard.Clear()
                                Clipboard.SetText(Item)
                            End If
                            DoErrorsNoReturnStdCancel(Msg, "ERROR", "", vbYesNoCancel, , False, False, True, vbOK, True, Nothing)
                            If retB = MsgBoxResult.Cancel Then
                                lblMsg.Text = "Canceled (LACH08470)"
                            End If
                            ' Example: failures 1, 2 and 3 with Yes re-query; failure 4 falls
                            ' through to skip the order. No, Cancel, or Yes after three retries
                            ' all mark the order skipped.
                            If retB = MsgBoxResult.Yes AndAlso RetryCnt < 4 Then
                                GoTo Zlbl
                            End If

                            ' Marks the whole order as skipped, not just this line.
                            SkipOrder = OrderIDStr
                            pOutReason = pOutReason & Msg
                            GoTo Y
                        End If
                    End If
                    ' retStr is taken as the item's ListID, whether it came back from the query or
                    ' from AddTheItem.
                    ListID = retStr
                    ThisItemListID = ListID
                    ' Caches the item so later lines of the same item can resolve it through
                    ' ThisItemNdx instead of querying again.
                    AddItemToARandCollection(Item, oItemRet, oInvItemType, -4, True, Nothing, "", "")
                End If
            ElseIf UseSalesReceiptType = -994 Then 'write off
                Dim doTaxX As Boolean = True
                ' The write-off item name comes from settings, overriding both Desc and Item for
                ' this line.
                Desc = FormSettings.txtItemWriteOff.Text
                Item = FormSettings.txtItemWriteOff.Text
                'Dont want to figure cost for this
                If WriteOffListID <> "" Then
                    ThisItemListID = WriteOffListID
                    ListID = WriteOffListID
                Else
                    If Not QBPOSItemQuerySub(-9999, "", "", "", "", "", "", "", "", "", "", "", "", "", False, True, 100,
                    oItemWriteOffRet, Nothing, oWriteOffType, retStr, Nothing, False, False, -9999, True, Item, , ,
                    "", "", , "", "", "0", "", "", "", "", "", "", "", "", False, Nothing, "") Then
                        pOutReason = pOutReason & " Item Quuery Failed "

                        If chkAddItem.Checked Then
                            retStr = cboInvItemType.Text
                            If Not AddTheItem(Item, retStr, oJunk, oJunk, retStr, InvAcctListID, DefMsg, SalesAcctListID, ItemExpenseAcct, CostStr, TaxStr, "", pManufacturer, pOutReason) Then
                                pOutReason = pOutReason & " Item add Failed "
                                ' Unlike the general path, a failed add here returns False
                                ' straight away rather than passing through label Y.
                                Exit Function
                            End If
                        Else
                            Msg = "Item (" & Item & ") not found in QuickBooks Point Of Sale®"
                            DoErrorsNoReturnStdCancel(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, vbNo, False, False, True, vbOK, True, Nothing)
                            If retB = MsgBoxResult.Cancel Then
                                lblMsg.Text = "Canceled (LACH08470)"
                            End If
                            pOutReason = pOutReason & Msg
                            Exit Function
                        End If
                    End If
                    ListID = retStr
                    ThisItemListID = ListID
                    ThisItemListID = ListID
                    AddItemToARandCollection(Item, oItemWriteOffRet, oWriteOffType, -4, True, Nothing, "", "")
                End If
            ElseIf UseSalesReceiptType = -888 Then 'pmt on account
                Dim doTaxX As Boolean = True
                ' Item is set from the payment item name in settings, while the query below
                ' searches by the payment item number from settings.
                Item = FormSettings.txtItemPaymentOnAccount.Text
                Desc = FormSettings.txtItemPaymentOnAccount.Text
                PaymentListID = FormSettings.txtPaymentOnAccntListID.Text
                ' A ListID typed into settings is used directly, so the number query runs only
                ' when that box is empty.
                If PaymentListID <> "" Then
                    ThisItemListID = PaymentListID
                    ListID = PaymentListID
                Else
                    If Not QBPOSItemQuerySub(FormSettings.txtPaymentOnAccntNumber.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", False, True, 100,
                    oItemPmtRet, Nothing, oPmtType, retStr, Nothing, False, False, -9999, True, "", , ,
                    "", "", , "", "", "0", "", "", "", "", "", "", "", "", False, Nothing, "") Then
                        pOutReason = pOutReason & " Item Query 4 failed "

                        If chkAddItem.Checked Then
                            retStr = cboInvItemType.Text
                            If Not AddTheItem(Item, retStr, oJunk, oJunk, retStr, InvAcctListID, DefMsg, SalesAcctListID, ItemExpenseAcct, CostStr, TaxStr, "", pManufacturer, pOutReason) Then
                                Exit Function
                            End If
                        Else
                            Msg = "Item (" & Item & ") not found in QuickBooks Point Of Sale®"
                            DoErrorsNoReturnStdCancel(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, vbNo, False, False, True, vbOK, True, Nothing)
                            If retB = MsgBoxResult.Cancel Then
                                lblMsg.Text = "Canceled (LACH08470P)"
                            End If
                            Exit Function
                        End If
                    End If
                    ListID = retStr
                    ThisItemListID = ListID
                    PaymentListID = ListID
                    ' A failed cache add is only noted in pOutReason; the transaction is still
                    ' built.
                    If Not AddItemToARandCollection(Item, oItemPmtRet, oPmtType, -4, True, Nothing, "", "") Then
                        pOutReason = pOutReason & " add item 2 failed "
                    End If
                End If
            End If
            ' Renumbering: when the document-number field is numeric and its option starts with +
            ' or -, RefNoBaseLng is added. Example: sLastOrder "1001" with RefNoBaseLng 5000
            ' becomes "6001", and DocNumWithPrefix is the store prefix followed by "6001".
            GetFldIfThere(sLastOrder, pgmFDocNum, False, 0, False, Nothing, True)
            If IsNumeric(sLastOrder) Then
                ' The UBound check keeps the option lookup from running when OthOptsAR holds no
                ' options.
                If UBound(OthOptsAR) > 0 AndAlso (Strings.Left(OthOptsAR(pgmFDocNum), 1) = "+" OrElse Strings.Left(OthOptsAR(pgmFDocNum), 1) = "-") Then
                    L2 = Val(sLastOrder) + RefNoBaseLng
                    sLastOrder = L2
                    DocNumWithPrefix = txtTrnsNoPrefix(ThisStoreNdx).Text & sLastOrder
                End If
            End If
            WhereAT = "LACH 111111111P "
            ' TrnsObj is cleared before any header is built, so it stays Nothing whenever a header
            ' add fails.
            TrnsObj = Nothing
            ' Without a caller-supplied reference number, the next document number comes from
            ' GetDocNum.
            If pRefNo = "" Then
                retStr = GetDocNum(False)
                RefNoStr = retStr
            Else
                RefNoStr = pRefNo
            End If
            If optTempSalesReceipt.Checked Then
                WhereAT = "LACH 111111133 "
                If UseSalesReceiptType = -994 OrElse UseSalesReceiptType = 1 Then
                    ' For Amazon settlements, the customer of the original order is looked up so
                    ' the settlement receipt carries the same customer.
                    If CartProfile = "AmazonSettlement" AndAlso (UseSalesReceiptType = 1 OrElse UseSalesReceiptType = 3) Then 'Must be multi-payment for Amazon Settlments
                        ' With no related store set, the walk goes backward from the current
                        ' store, checking it first, and takes the nearest store whose cart name
                        ' starts with "Amazon". When none is found, only pOutReason records it and
                        ' processing continues.
                        If ThisStoreRelatedToNdx < 0 Then
                            k = ThisStoreNdx
                            While k >= 0
                                If FormStores.cboCart(k).Text.StartsWith("Amazon") Then Exit While
                                k = k - 1
                            End While
                            If k < 0 Then
                                pOutReason = "Could not find previous Amazon store for order=" & OrderIDStr
                            Else
                                ThisStoreRelatedToNdx = k
                            End If
                        End If
                        Dim xColl As Collection = Nothing
                        Dim SkipEndType() As ENSalesReceiptType = Nothing
                        ' Returns an index into the xOrderDone arrays; a negative value means the
                        ' order has no done-control record.
                        RetClsTrns = DoneCtlGetRecord(OrderIDStr, ThisStoreRelatedToNdx, "", "X", pOutReason) 'on good return xOrderDoneListIDAR(retClsTrns) = ListID for the order and...
                        'xOrderDoneRefNoAR(retClsTrns) = RefNumStr but above function is faster if we already have recX Trns
                        If RetClsTrns < 0 Then
                            pOutReason = "Could not find order in done control for order=" & OrderIDStr
                        ElseIf xOrderDoneListIDAR(RetClsTrns) <> "" Then
                            ThisCustomerListID = xOrderDoneListIDAR(RetClsTrns) 'Use this trns for other vals
                            pListID = ThisCustomerListID
                            rCustName = ""
                        Else
                            ' Otherwise the saved reference number is queried, and the customer of
                            ' the first matching receipt is taken.
                            retStr = xOrderDoneRefNoAR(RetClsTrns)
                            If retStr <> "" Then
                                If SalesReceiptQuerySub("", retStr, "", "", "", "", "", "", "", xColl, Nothing, True, 500, True, "", "", SkipEndType, Nothing, "", True) Then
                                    If Not xColl Is Nothing AndAlso xColl.Count > 0 Then 'we found a set
                                        Dim oSR As ISalesReceiptRet = xColl.Item(1)
                                        ThisCustomerListID = oSR.CustomerListID.GetValue
                                        pListID = ThisCustomerListID
                                        rCustName = ""
                                    End If
                                End If
                            Else
                                ' With no saved reference, the order id is used only when the
                                ' instructions field is mapped to "order-id". The query passes
                                ' srtSalesOrder as the only SkipEndType entry.
                                If GetOthMapNm(CommonHeadingsM.PgmNamesAR(pgmFInstructions), CommonHeadingsM.PgmMapNmAR, CommonHeadingsM.othMapNmAR, i, retStr, False) Then
                                    If LCase(retStr) = "order-id" AndAlso OrderIDStr <> "" Then
                                        ReDim SkipEndType(0)
                                        SkipEndType(0) = ENSalesReceiptType.srtSalesOrder
                                        If SalesReceiptQuerySub("", "", "", "", "", "", "", "", "", xColl, Nothing, True, 500, True, "", OrderIDStr, SkipEndType, Nothing, "", True) Then
                                            If Not xColl Is Nothing AndAlso xColl.Count > 0 Then 'we found a set
                                                Dim oSR As ISalesReceiptRet = xColl.Item(1)
                                                ThisCustomerListID = oSR.CustomerListID.GetValue
                                                pListID = ThisCustomerListID
                                                rCustName = ""
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                ' Builds the sales receipt header. On success TrnsObj is pointed at
                ' SalesReceiptAdd for use after this function.
                If Not SalesReceiptAddSubComHdr(rCustName, mMarkPending, pShipMethod, pMemo, pListID, RefNoStr,
                  CFTrnsAR, pRep, UseSalesReceiptType, -1, pOutReason) Then
                    pOutReason = pOutReason & " Sales Receipt Add sub Com Hdr 1 Failed "
                    GoTo Y
                End If
                TrnsObj = SalesReceiptAdd

                If Not (UseSalesReceiptType = -994 AndAlso UseSalesReceiptType <> -994 AndAlso UseSalesReceiptType <> 0 AndAlso UseSalesReceiptType <> 3) OrElse UseSalesReceiptType = 1 Then
                    ' A failed line add jumps to Y with False, but SalesReceiptAdd and TrnsObj
                    ' already hold the new header.
                    If Not SalesReceiptLineAddSubComHdr(rCustName, pItem, pDoTax, mMarkPending, pShipMethod, pGroup,
                                        pListID, pDesc, pDescOnly, pOffSet, CFData1PerLineAR, "", "", pOutReason) Then
                        GoTo Y
                    End If
                End If
            ElseIf optTempSalesOrder.Checked Then
                WhereAT = "LACH 1111111444 "
                ' Defaults to the plain sales order type. The layaway and work-order options
                ' replace it, with layaway checked first.
                Dim pEndType As ENSalesOrderType = ENSalesOrderType.srtsOr
                If optSalesOrderSubLayaway.Checked Then
                    pEndType = ENSalesOrderType.srtsLaO
                ElseIf optSalesOrderSubWorkOrder.Checked Then
                    pEndType = ENSalesOrderType.srtsWO
                End If
                ' A failed header add skips the item add and returns False with no extra reason
                ' text.
                If Not SalesOrderAddSubComHdr(rCustName, pShipMethod, pMemo, pListID, RefNoStr,
                       CFTrnsAR, pRep, pEndType, "") Then GoTo Y
                TrnsObj = SalesOrderAdd
                If Not SalesOrderItemAddSubComHdr(pOffSet, rCustName, pDoTax, pShipMethod, pGroup,
                      pListID, pDesc, pDescOnly, Desc2,
                      pItem, CFData1PerLineAR, "", "", "") Then
                    pOutReason = pOutReason & " Sales Order Item add failed "
                    GoTo Y
                End If
            ElseIf optTempPurchaseOrder.Checked Then
                WhereAT = "LACH POPOPOPO "
                ' The status comes from the row's status field and falls back to the company
                ' default. It is passed to the item add, while the header is always given "Open".
                GetFldIfThere(retStr, pgmfStatusCode, False, 0, False, Nothing, True)
                If retStr = "" Then
                    retStr = FormQBCompany.cboPurchaseOrderStatus.Text
                End If
                Dim ShipToStoreNo As String = ""
                GetFldIfThere(ShipToStoreNo, pgmfShipToStoreNo, False, 0, False, Nothing, True)
                ' The header is built only while PurchaseOrderAdd is Nothing, so later calls add
                ' their lines to the same purchase order.
                If PurchaseOrderAdd Is Nothing Then
                    If Not PurchaseOrderAddSubComHdr(PurchaseOrderAdd, TheNdxAR, Flds, Nothing, rCustName, pListID,
                        RefNoStr, "", "", "", CFTrnsAR, pMemo, "", "", "Open",
                        ShipToStoreNo,
                        pOutReason) Then
                        GoTo Y
                    End If
                End If
                TrnsObj = PurchaseOrderAdd
                If Not PurchaseOrderItemAddSubComHdr(PurchaseOrderAdd, "", "", CFData1PerLineAR, "",
                    pDescOnly, pListID, retStr, "",
                    pOutReason) Then
                    pOutReason = pOutReason & " Purchase Order Item add failed "
                    GoTo Y
                End If
            ElseIf optTempEstimate.Checked Then
            End If
            WhereAT = "LACH Exit "
            cx = True
        Catch ex As Exception
            ' Err.Number and any inner exception message are joined into pOutReason. After the
            ' CRITICAL prompt, control reaches Y with cx still False.
            pOutReason = "Line Add Com Hdr Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then pOutReason = pOutReason & " " & ex.InnerException.Message
            If MyTesting Then Stop
            DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason, "Click YES to continue, NO to terminate",
                vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
        End Try
Y:
        ' Every path that reaches label Y logs the result and pOutReason before returning. The
        ' Exit Function paths in the write-off and payment branches bypass this log.
        fnDebug("Line Add Com Hdr exit " & QBPOSCommon.Item & " " & cx & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        Return cx
    End Function

End Class
