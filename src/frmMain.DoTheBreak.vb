Imports Interop.qbposfc4
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

#Region "DoTheBreak"
    ''' <summary>
    ''' Turns the order just read into one point-of-sale transaction (sales receipt, sales
    ''' order, estimate or purchase order) and sends it. It first sums the order's donation,
    ''' shipping, fee, handling and other charge fields into shared totals, converts them with
    ''' ThisXRateToBaseDbl and adds the matching lines. It then finds, updates or adds the
    ''' customer, settles the payment and tender amounts, compares the computed total with the
    ''' record's amount, and calls qbPOSDoRequest. On success it reads the returned transaction
    ''' for its TxnID, totals and reference number, posts any sales order deposit and flags the
    ''' order with FlagTheOrder. Nearly all state lives in shared form and module fields, so the
    ''' reset under the done label must run after every order; the result is True when the order
    ''' counts as handled, and pOutReason holds the last message.
    ''' </summary>
    Public Function DoTheBreak(Optional ByRef pOutReason As String = "") As Boolean
        Dim i, cnt As Short, cj As Short
        Dim sX As String
        Dim s, ss As String
        Dim s2 As String
        Dim Resp As IResponse
        Dim CustResp As IResponse
        Dim MyResp As IMsgSetResponse = Nothing
        Dim RtnField As String = ""
        Dim ZZ As Short
        Dim CustSequence As String = ""
        Dim TheTxnID As String = ""
        Dim GetRet As Boolean
        Dim TranCollPoint As Microsoft.VisualBasic.Collection
        Dim TopDoneMsg As String
        Dim TempTransRet As String
        Dim NameRet As String
        Dim TempForeignAmt As String
        Dim Amt As String
        Dim RetMsg As String
        Dim ChangeDataNotOK As Boolean
        Dim VarGetOrderTot As Double
        Dim ThisItemListID As String
        Dim CustVendDisableInsert As Boolean
        Dim GetAddrFields As Boolean
        Dim SOPaymentAdd As Boolean = False
        Dim E As Short
        Dim RstStr As String
        Dim D6 As Double
        Dim D7 As Double
        Dim VarCredit2 As Decimal
        Dim DiscountUsesItemCostDbl As Boolean

        ' CommonM.retB holds the answer to the last message box shown by the DoErrors helpers.
        ' Clearing it here stops a Cancel or No left over from the previous order from
        ' steering the tests below.
        CommonM.retB = 0
        pOutReason = ""
        ThisTransRet = Nothing
        Resp = Nothing

        Try
            GetDocNum(True)
            CommonM.L = Len(QBPOSCommon.RequestMsgSet.ToXMLString)
            ' An order that has already raised errors or is marked to skip is not sent, and
            ' neither is a request set whose XML is no longer than MinReqLen. The jump to
            ' done2 still writes the done array, runs the purchase order break and clears the
            ' error flags, and it returns True even though no request was made.
            If (AnyErrsThisTransBol OrElse SkipSPLs) OrElse Len(QBPOSCommon.RequestMsgSet.ToXMLString) <= MinReqLen Then
                fnDebug("Do The Break Entered ANDALSO exit, errors, AnyErrsThisTransBol=" & AnyErrsThisTransBol & ", SkipSPLs=" & SkipSPLs & ", len(MS)=" & Len(QBPOSCommon.RequestMsgSet.ToXMLString) & " Skip Order=" & SkipOrder, 5, False, True, True, False, False, 100000, 10000000)
                DoTheBreak = True
                CommonM.retB = 0
                GoTo done2
            End If

            cnt = InCntWorkingOn

            ' OrderIDAR grows by 100 only when the count has passed its upper bound, while the
            ' two parallel arrays are resized to OrderIDCnt + 100 on every call. All three
            ' therefore always hold a slot at OrderIDCnt, and that slot (OrderIDCnt - 1 after
            ' the increment) receives the TxnID and the imported flag once the request
            ' succeeds.
            If OrderIDCnt > UBound(OrderIDAR) Then
                ReDim Preserve OrderIDAR(OrderIDCnt + 100)
            End If
            ReDim Preserve OrderIDImportedAR(OrderIDCnt + 100)
            ReDim Preserve OrderIDTxnIDAR(OrderIDCnt + 100)

            ' The order is registered before any checks run, so an order that fails later
            ' still holds its slot, with the imported flag left False and no TxnID.
            OrderIDAR(OrderIDCnt) = OrderIDStr
            OrderIDCnt = OrderIDCnt + 1

            ' do this work to handle duplicate invoice #, one returned and one not requested
            If (CartProfile = "ChannelAdvisors") AndAlso (CAInvoiceNoCnt > 0) Then
                ' For ChannelAdvisors runs driven by a FILE: order range, the requested
                ' invoice numbers are in CAInvoiceNoAR. A match jumps straight to i9999; an
                ' order ID missing from the list was returned by the cart without being asked
                ' for, and the user is warned.
                If (OrderIDStr <> "") Then
                    If frmWebDownLoad.optOrderRange(ThisStoreNdx).Checked Then
                        If UCase(frmWebDownLoad.txtFromOrder(ThisStoreNdx).Text) = UCase("FILE:") Then
                            For cj = 0 To CAInvoiceNoCnt - 1
                                If OrderIDStr = CAInvoiceNoAR(cj) Then
                                    GoTo i9999
                                End If
                            Next cj
                            pOutReason = "Order " & OrderIDStr & " was returned but not requested "
                            DoErrorsNoReturnStd(pOutReason, "WARNING", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                            ' Only Cancel ends the order here. Yes and No both fall through to
                            ' i9999, so an order that was returned but not requested is still
                            ' imported.
                            If CommonM.retB = MsgBoxResult.Cancel Then
                                lblMsg.Text = "Operation Aborted (CA123CA)"
                                GoTo done
                            End If
                        End If
                    End If
                End If
            End If

i9999:
            ' The AR account fields are cleared here and again below so that nothing from the
            ' previous order reaches DoPayment.
            ThisARAccnt = ""
            ThisARAccntListID = ""

            GetRet = ThisCustomerQueriedBol

            ' CustomerNewName is cleared so that a name chosen for the previous customer
            ' cannot carry into the rename or add logic below.
            QBPOSCommon.CustomerNewName = ""

            s = ""
            DoTheBreak = False
            DidShipAppend = False
            fnDebug("Do The Break Entered ", 5, False, True, True, False, False, 100000, 10000000)

            Resp = Nothing
            ThisTransRet = Nothing
            ThisTxnID = ""

            TheTxnID = "" '                              get next TxnID
            ThisARAccnt = ""
            ThisARAccntListID = ""

            ' A skip request jumps to done2, where SkipSPLs and AnyErrsThisTransBol are reset
            ' so that the next order starts clean.
            If SkipSPLs Then
                lblMsg.Text = "Skipping due to previous error "
                fnDebug("Do the Break " & lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000)
                CommonM.retB = 0
                GoTo done2
            End If

            CommonM.WhereAT = "DTB - init"
            ' The document number and the payment method come from the mapped input fields.
            ' When replacement is on, the payment method is run through the replacement table
            ' and written back, so later reads of that field see the replaced value.
            GetFldIfThere(sDocNum, pgmFDocNum, False, 0, False, Nothing, True)
            GetFldIfThere(PaymentMethod, pgmFPaymentMethod, False, 0, False, Nothing, True)
            If chkReplacePayMethod.Checked Then
                PaymentMethod = MakeReplace(PaymentMethod, RepPayMethodFndAR, RepPayMethodAR, RepPMNdx, Nothing, Nothing, False, False, False, False, False, Nothing, "", "")
            End If
            PutFldIfThere(PaymentMethod, pgmFPaymentMethod, 0)
            sX = PaymentMethod

            ' With chks(8) checked, colons in the payment method are replaced by
            ' txtReplaceColonWith; for example 'Visa:Web' with '-' gives 'Visa-Web'. The
            ' result is stored only when it differs and is not empty, so ':' with an empty
            ' replacement leaves ':' in place.
            If chks(8).Checked Then
                sX = Replace(PaymentMethod, ":", txtReplaceColonWith.Text)
            End If
            If PaymentMethod <> sX AndAlso sX <> "" Then
                PaymentMethod = sX
                PutFldIfThere(PaymentMethod, pgmFPaymentMethod, 0)
            End If

            ' The chosen template sets the line collection handed to qbPOSDoRequest, the
            ' DoingTrnsNdx used to step txtNextNo after a successful add, and the DoingTrns
            ' name that the customer and tender code compare against. Both sales receipt
            ' options produce identical settings.
            DoingTrns = ""
            TranCollPoint = Nothing
            DoingTrnsFormChar = ""
            If optTempSalesReceiptIfPaid.Checked Then
                TranCollPoint = QBPOSCommon.SalesReceiptLineCollection
                DoingTrnsNdx = 1 '   actually POS sales receipt
                DoingTrns = "SalesReceipt"
                DoingTrnsFormChar = "r"
            ElseIf optTempSalesReceipt.Checked Then
                TranCollPoint = QBPOSCommon.SalesReceiptLineCollection
                DoingTrnsNdx = 1 '   actually POS sales receipt
                DoingTrns = "SalesReceipt"
                DoingTrnsFormChar = "r"
            ElseIf optTempEstimate.Checked Then
                TranCollPoint = QBPOSCommon.EstimateLineCollection
                DoingTrnsNdx = 3
                DoingTrns = "Estimate"
            ElseIf optTempSalesOrder.Checked Then
                DoingTrnsNdx = 2
                TranCollPoint = QBPOSCommon.SalesOrderItemCollection
                DoingTrns = "SalesOrder"
                DoingTrnsFormChar = "s"
            ElseIf optTempPurchaseOrder.Checked Then
                DoingTrnsNdx = 4
                TranCollPoint = QBPOSCommon.PurchaseOrderItemCollection
                DoingTrns = "PurchaseOrder"
                DoingTrnsFormChar = ""
            Else
                pOutReason = "Invalid Order Type "
                DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
            End If

            CommonM.WhereAT = "DTB - 1111111111"

            ' Each charge total is zeroed for the new order unless its combine option is
            ' checked. When it is checked, the amount already accumulated is kept and this
            ' order's amounts are added on top. Discounts also keep their total while
            ' DoingQBOE is set.
            If Not chkCombineFees.Checked Then
                dTotalFees = 0
                sTotalFees = ""
            End If
            If Not chkCombineShippingCharges.Checked Then
                dTotalShipping = 0
                sShippingAmt = ""
            End If
            If Not chkCombineHandlingCharges.Checked Then
                dTotalHandling = 0
                sHandlingAmt = ""
            End If
            If Not chkCombineOtherCharges.Checked Then
                dTotalOther = 0
                sOtherAmt = ""
            End If
            If Not chkCombineAnotherCharges.Checked Then
                dTotalAnother = 0
                sAnotherAmt = ""
            End If
            If Not chkCombineDiscounts.Checked AndAlso Not DoingQBOE Then
                dTotalDiscount = 0
                ' Unlike the other display strings, which are cleared to empty, the discount
                ' string is reset to '0.00'.
                sTotalDiscount = VB6.Format(dTotalDiscount, "0.00")
            End If
            If Not chkCombineDonations.Checked Then
                dTotalDonations = 0
                sDonationsAmt = ""
            End If
            ' DoTheBreakDiscounts may reject the order, and it leaves a value in s. That value
            ' is read again when deciding whether a subtotal line is needed.
            If Not DoTheBreakDiscounts(s, pOutReason) Then
                GoTo done
            End If

            ' Up to three donation fields are summed, and a field with no text is skipped. The
            ' donation total goes straight into TotalTransTenderAmt, which later becomes the
            ' order's tender amount.
            TempForeignAmt = GetAmt(pgmFDonationAmt, Nothing, 0, False, 0, "", "")
            If Len(TempForeignAmt) > 0 Then
                dTotalDonations += FixVal(TempForeignAmt, False, True)
            End If

            TempForeignAmt = GetAmt(pgmFDonationAmt2, Nothing, 0, False, 0, "", "")
            If Len(TempForeignAmt) > 0 Then
                dTotalDonations += FixVal(TempForeignAmt, False, True)
            End If

            TempForeignAmt = GetAmt(pgmFDonationAmt3, Nothing, 0, False, 0, "", "")
            If Len(TempForeignAmt) > 0 Then
                dTotalDonations += FixVal(TempForeignAmt, False, True)
            End If
            TotalTransTenderAmt += dTotalDonations
            ' Three shipping fields are summed in the order's currency. An empty field is
            ' skipped, so an order with only the second shipping field still counts it.
            TempForeignAmt = GetAmt(pgmFShippingAmt, Nothing, 0, False, 0, "", "")
            If Len(TempForeignAmt) > 0 Then
                dTotalShipping += FixVal(TempForeignAmt, False, True)
            End If
            TempForeignAmt = GetAmt(pgmFShippingAmt2, Nothing, 0, False, 0, "", "")
            If Len(TempForeignAmt) > 0 Then
                dTotalShipping += FixVal(TempForeignAmt, False, True)
            End If
            TempForeignAmt = GetAmt(pgmFShippingAmt3, Nothing, 0, False, 0, "", "")
            If Len(TempForeignAmt) > 0 Then
                dTotalShipping += FixVal(TempForeignAmt, False, True)
            End If
            ' sShippingAmt keeps the amount in the order's currency, and dTotalShipping is
            ' then converted. For example, 10.00 at a rate of 1.25 leaves sShippingAmt as
            ' '10.00' and dTotalShipping as 12.5.
            If dTotalShipping <> 0 Then
                sShippingAmt = VB6.Format(dTotalShipping, "0.00")
            End If
            dTotalShipping = dTotalShipping * ThisXRateToBaseDbl
            If UseSalesReceiptType = CType(1, ENSalesReceiptType) Then
                TotalTransTenderAmt += dTotalShipping
            Else
                TotalTransTenderAmt += dTotalShipping
            End If

            ' The fee fields are the consecutive indices from pgmFFeeAmt to pgmFFeeAmt5. Each
            ' fee is rounded to cents and negated before it is added, so a 1.50 fee
            ' contributes -1.50. dTotalFees is therefore normally negative and lowers the
            ' computed order total.
            For cj = pgmFFeeAmt To pgmFFeeAmt5
                GetFldIfThere(TempForeignAmt, cj, False, 0, False, Nothing, True)
                D2 = FixVal(TempForeignAmt, False, True)
                D2 = -(Math.Round(D2, 2))
                dTotalFees += D2
            Next cj

            ' sTotalFees keeps the unconverted sum. As with shipping, the exchange rate is
            ' applied only after formatting.
            If dTotalFees <> 0 Then
                sTotalFees = VB6.Format(dTotalFees, "0.00")
            End If

            dTotalFees *= ThisXRateToBaseDbl
            TotalTransTenderAmt += dTotalFees

            ' Handling follows the same pattern as shipping: three fields, empty ones skipped,
            ' formatted in the order's currency, then converted and added to the tender total.
            TempForeignAmt = GetAmt(pgmFHandlingAmt, Nothing, 0, False, 0, "", "")
            If Len(TempForeignAmt) > 0 Then
                dTotalHandling += FixVal(TempForeignAmt, False, True)
            End If
            TempForeignAmt = GetAmt(pgmFHandlingAmt2, Nothing, 0, False, 0, "", "")
            If Len(TempForeignAmt) > 0 Then
                dTotalHandling += FixVal(TempForeignAmt, False, True)
            End If
            TempForeignAmt = GetAmt(pgmFHandlingAmt3, Nothing, 0, False, 0, "", "")
            If Len(TempForeignAmt) > 0 Then
                dTotalHandling += FixVal(TempForeignAmt, False, True)
            End If
            If dTotalHandling <> 0 Then
                sHandlingAmt = VB6.Format(dTotalHandling, "0.00")
            End If
            dTotalHandling *= ThisXRateToBaseDbl
            TotalTransTenderAmt += dTotalHandling

            ' pgmFOtherAmtNoOf consecutive fields starting at pgmFOtherAmt are summed; with 4
            ' such fields the indices run from pgmFOtherAmt to pgmFOtherAmt + 3. The 'another'
            ' group below always reads exactly three fields.
            For cj = pgmFOtherAmt To pgmFOtherAmt + pgmFOtherAmtNoOf - 1
                TempForeignAmt = GetAmt(cj, Nothing, 0, False, 0, "", "")
                If Len(TempForeignAmt) > 0 Then
                    dTotalOther += FixVal(TempForeignAmt, False, True)
                End If
            Next cj
            If dTotalOther <> 0 Then
                sOtherAmt = Format(dTotalOther, "0.00")
            End If
            dTotalOther = dTotalOther * ThisXRateToBaseDbl
            TotalTransTenderAmt += dTotalOther
            For cj = pgmFAnotherAmt To pgmFAnotherAmt + 3 - 1
                TempForeignAmt = GetAmt(cj, Nothing, 0, False, 0, "", "")
                If Len(TempForeignAmt) > 0 Then
                    dTotalAnother += FixVal(TempForeignAmt, False, True)
                End If
            Next cj
            If dTotalAnother <> 0 Then
                sAnotherAmt = Format(dTotalAnother, "0.00")
            End If
            dTotalAnother = dTotalAnother * ThisXRateToBaseDbl
            TotalTransTenderAmt += dTotalAnother

            Dim dbltemp As String
            ' The record's sales tax is converted to base currency into D. Here it only
            ' decides whether a subtotal line is added; the tax lines themselves come from
            ' DoTaxes.
            GetFldIfThere(dbltemp, pgmFSalesTax, False, 0, False, Nothing, True)
            TempForeignAmt = GetAmt(pgmFSalesTax, Nothing, 0, False, 0, "", "")
            D = FixVal(TempForeignAmt, False, True)
            D = D * ThisXRateToBaseDbl

            ' A subtotal line goes in only when something that works on the item subtotal
            ' follows it: record sales tax, tax already set on lines, a discount total, or a
            ' nonzero value left in s by the discount step.
            If D <> 0 OrElse dTotalTaxSetIn4Line <> 0 OrElse dTotalDiscount <> 0 OrElse Val(s) <> 0 Then
                DoSubTotal(s)
            End If ' if there was any discounts
            CommonM.WhereAT = "DTB - before discount"

            ' A discount failure ends the order only when the user chose Cancel; otherwise the
            ' charge lines are still added.
            If Not DoTheBreakDoDiscounts(s) Then
                If CommonM.retB = MsgBoxResult.Cancel Then
                    GoTo done
                End If
            End If

            CommonM.WhereAT = "DTB - before Donations"

            ' Charge lines are added in a fixed order after the items and discount: donations,
            ' shipping, handling, other, fees. A failure in shipping, handling, other or fees
            ' jumps to done, which skips done2, so the request built so far is never sent.
            DoDonations()

            CommonM.WhereAT = "DTB - before shipping"

            If Not DoShipping("") Then
                GoTo done
            End If

            If Not DoHandling() Then
                GoTo done
            End If

            If Not DoOther(False, "") Then
                GoTo done
            End If
            If Not DoFees() Then
                GoTo done
            End If

            ' The result of DoTaxes does not stop the order. Any message it leaves in
            ' pOutReason stays there until pOutReason is cleared before the request.
            If Not DoTaxes(pOutReason) Then
                i = i
            End If

            ' Computed base-currency total = items + shipping + tax set on lines - discount +
            ' other + handling + fees + another, each rounded to cents. Fees are already
            ' negative. Example: 100.00 + 5.00 + 8.25 - 10.00 + 0 + 2.00 - 3.00 + 0 = 102.25.
            dTotalOrderAmt = Math.Round(Math.Round(dTotalOrderAmt, 2) + Math.Round(dTotalShipping, 2) + Math.Round(dTotalTaxSetIn4Line, 2) - Math.Round(dTotalDiscount, 2) + Math.Round(dTotalOther, 2) + Math.Round(dTotalHandling, 2) + Math.Round(dTotalFees, 2), 2) + Math.Round(dTotalAnother, 2)

            CommonM.WhereAT = "DTB - After Tax"

            QBPOSCommon.ListID = ""

            CustResp = Nothing

            TempTransRet = ""
            ' Customer work runs only when adding or updating customers is enabled. If the
            ' customer was already queried for this order, its stored edit sequence is reused.
            ' Otherwise it is looked up now by full, first and last name.
            If chkUpdateCust.Checked OrElse chkAddCust.Checked Then
                If ThisCustomerQueriedBol Then
                    If useCustNm = "" Then

                        pOutReason = "Customer is blank (rtn RTB 2)"
                        DoErrorsNoReturnStdCancel(pOutReason, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
                        If CommonM.retB = MsgBoxResult.Cancel Then
                            lblMsg.Text = "Processing Terminated (DTB05720)"
                        End If
                        GoTo done
                    End If

                    CustSequence = ThisCustomerEditSequence
                Else
                    ' A blank customer name is an error for every transaction type except a
                    ' sales receipt. A sales receipt with no name skips all customer work and
                    ' is sent without a customer.
                    If useCustNm = "" AndAlso DoingTrns.Replace(" ", "") <> "SalesReceipt" Then
                        pOutReason = "Customer is blank (rtn RTB)"
                        DoErrorsNoReturnStdCancel(pOutReason, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
                        If CommonM.retB = MsgBoxResult.Cancel Then
                            lblMsg.Text = "Processing Terminated (DTB05721)"
                        End If

                        GoTo done
                    End If
                    If useCustNm = "" AndAlso DoingTrns.Replace(" ", "") = "SalesReceipt" Then
                        GoTo CneverDoCustomerOnSRs
                    End If
                    ThisCustomerQueriedBol = True
                    If useCustNm = "" AndAlso useCustFirstNm = "" Then
                        fnDebug("PIT  7819, Names blank ", 5, False, True, True, False, False, 100000, 10000000)
                    End If
                    ' On a match, the query returns the stored name in TempTransRet, the
                    ' ListID in ThisCustomerListID and the edit sequence in CustSequence. The
                    ' matching customer object becomes CustomerRet, which the store numbering
                    ' and store credit steps read later.
                    If QBPOSCustomerQuerySub(useCustNm, useCustFirstNm, useCustLastNm, False, Nothing, "", "", "", True, 300, Nothing, False, TempTransRet, True, ThisCustomerListID, CustSequence, QBPOSCommon.ThisCustomerRet, "", False, "ListID,TimeCreated,TimeModified,EditSequence,Name,FullName,IsActive,ParentRef,Sublevel,IsAcceptingChecks,IsUsingCharngeAccount,IsUsingQithQB,CustomerDiscType,CustomerDiscPercent,CompanyName,Salutation,FirstName,MiddleName,LastName,Suffix,BillAddress,BillAddressBlock,PrintAs,Phone,Phone2,Phone3,Phone4,Fax,Email,Contact,AltContact,CustomerType,PriceLevelNumber,StoreExchangeStatus,TaxCategory,SalesRepRef,Balance,TotalBalance,SalesTaxCodeRef,ItemSalesTaxRef,SalesTaxCountry,ResaleNumber,AccountBalance,AccountNumber,AccountLimit,PreferredPaymentMethodRef,CreditCardInfo,JobStatus,JobStartDate,JobProjectedEndDate,JobEndDate,JobDesc,JobTypeRef,Notes,IsStatementWithParent,DeliveryMethod,PriceLevelRef,DataExtRet", "", "", Nothing, "", "", False, pOutReason) Then
                        CustResp = QBPOSCommon.Response
                        ' we got all we need take the 1st one off the que and use it
                        QBPOSCommon.CustomerRet = QBPOSCommon.ThisCustomerRet
                    End If
                End If

                ' A customer was found. If its stored name differs from the order's name, the
                ' stored name replaces useCustNm so the transaction points at the existing
                ' customer.
                If ThisCustomerListID <> "" Then
                    If useCustNm <> TempTransRet AndAlso TempTransRet <> "" Then
                        QBPOSCommon.CustomerNewName = TempTransRet
                        useCustNm = TempTransRet
                    End If
                    CommonM.WhereAT = "DTB - Atfer Customer Query"
                    ChangeDataNotOK = False
' GetCustMod is also the jump target of the reversed-name lookup below. When arriving that way,
' CustSequence holds the edit sequence of the customer found there.
GetCustMod:
                    If chkUpdateCust.Checked Then
                        sX = ""
                        If dTotalTaxSetIn4Line > 0 Then
                            sX = "True"
                        End If

                        ' The edit sequence from the query is passed so that the modify
                        ' request applies to the version just read. sX is 'True' when tax was
                        ' set on the order lines and empty otherwise.
                        If QBPOSCommon.CustomerModSubComHdr(ThisCustomerListID, CustSequence, sX) = False Then
                            CommonM.WhereAT = "DTB - aft mod cust failed 123"
                        Else
                            CommonM.WhereAT = "DTB - aft mod cust 123"
                            TheCountsAR(11) += 1
                            ' bCFCustomerDiffAR holds one flag per custom field name. Each
                            ' incoming value, read from pgmFCustomFldCust01 onward, is
                            ' compared with this customer's stored value, and an empty
                            ' incoming value never counts as a change. The loop covers every
                            ' index except the last.
                            ReDim bCFCustomerDiffAR(UBound(CustomFldNames4CustomersCboAR))
                            bCFCustomerDiffAny = False
                            ChangeDataNotOK = False
                            If ThisCustomerNdx > -1 Then
                                For cj = 0 To UBound(CustomFldNames4CustomersCboAR) - 1
                                    GetFldIfThere(sX, cj + pgmFCustomFldCust01, False, 0, False, Nothing, True)
                                    ss = CustomFldNames4CustomersCboAR(cj)
                                    If Len(sX) > 0 Then
                                        ' if this field is there and different from the one on file, mark it
                                        If sX <> CustomerCustomFldValuesAR(cj, ThisCustomerNdx) Then
                                            bCFCustomerDiffAR(cj) = True
                                            bCFCustomerDiffAny = True
                                        End If
                                    End If
                                Next cj
                                ChangeDataNotOK = False
                                ' DoCustomerCFModify is called only when at least one custom
                                ' field differs. A True result counts as a second modification
                                ' in TheCountsAR(11).
                                If bCFCustomerDiffAny Then '                                                                 show the window if there are dif
                                    If DoCustomerCFModify(ThisCustomerNdx) Then
                                        ChangeDataNotOK = True
                                    End If
                                End If
                            End If
                            If ChangeDataNotOK Then
                                TheCountsAR(11) += 1
                            End If
                        End If
                        CommonM.WhereAT = "DTB, going 12938"
                        ErrorLogHandling.WriteLog("INFO" & vbTab & InCntWorkingOn & vbTab & useCustNm & vbTab & "Repeat Customer? / data changed via RefNo=" & tDocNum, False, "", "", "", "", "", "")
                    End If

                Else
                    ' No customer was found. CustomerNewName carries the order's name into
                    ' AddTheCustomer, unless the reversed-name search below replaces it.
                    QBPOSCommon.CustomerNewName = useCustNm ' this causes add cust to use the name in MapName()

                    ' Unless reversal is bypassed or names are built as first-last or
                    ' last-first with phone, the name is reversed and searched again. A hit
                    ' jumps back to GetCustMod and updates that customer instead of adding a
                    ' new one.
                    If Not FormSettings.chkNameReverseBypass.Checked Then
                        If Not optCustFLNamePhone(ThisStoreNdx).Checked AndAlso Not optCustLFNamePhone(ThisStoreNdx).Checked Then
                            NameRet = NameReverse(useCustNm, "")
                            fnDebug("Do The Break, doing name reverse was " & useCustNm & " now " & NameRet, 5, False, True, True, False, False, 100000, 10000000)
                            If NameRet <> useCustNm AndAlso NameRet <> "" AndAlso Not GetRet Then
                                ThisCustomerQueriedBol = True
                                If NameRet = "" AndAlso QBPOSCommon.CustomerNewName = "" AndAlso CustomerFirstNameNew = "" Then
                                    fnDebug("DTB  7888, Names blank ", 5, False, True, True, False, False, 100000, 10000000)
                                End If
                                If QBPOSCustomerQuerySub(NameRet, CustomerFirstNameNew, "", False, Nothing, "", "", "", True, 300, Nothing, False, QBPOSCommon.CustomerNewName, False, QBPOSCommon.TheCustomerListID, CustSequence, "", "", True, "ListID,TimeCreated,TimeModified,EditSequence,Name,FullName,IsActive,ParentRef,Sublevel,IsAcceptingChecks,IsUsingCharngeAccount,IsUsingQithQB,CustomerDiscType,CustomerDiscPercent,CompanyName,Salutation,FirstName,MiddleName,LastName,Suffix,BillAddress,BillAddressBlock,PrintAs,Phone,Phone2,Phone3,Phone4,Fax,Email,Contact,AltContact,CustomerType,PriceLevelNumber,StoreExchangeStatus,TaxCategory,SalesRepRef,Balance,TotalBalance,SalesTaxCodeRef,ItemSalesTaxRef,SalesTaxCountry,ResaleNumber,AccountBalance,AccountNumber,AccountLimit,PreferredPaymentMethodRef,CreditCardInfo,JobStatus,JobStartDate,JobProjectedEndDate,JobEndDate,JobDesc,JobTypeRef,Notes,IsStatementWithParent,DeliveryMethod,PriceLevelRef,DataExtRet", "", "", Nothing, "", "", False, "") Then
                                    fnDebug("Do The Break update cust, name reverse found was " & useCustNm & " use=" & QBPOSCommon.CustomerNewName & ",Listid=" & QBPOSCommon.TheCustomerListID, 5, False, True, True, False, False, 100000, 10000000)
                                    ThisCustomerEditSequence = CustSequence
                                    GoTo GetCustMod
                                End If
                                ' If the earlier customer search kept a response, it is
                                ' restored so that the status tested next comes from that
                                ' search. Status 500 is passed over; any other status is
                                ' reported, and Cancel ends the order.
                                If Not CustResp Is Nothing Then ' for speed we use the one we got with the customer search
                                    QBPOSCommon.Response = CustResp
                                End If

                                CommonM.WhereAT = "DTB - Atfer Customer Query failed "
                                If QBPOSCommon.Response.StatusCode <> 500 Then
                                    pOutReason = "Error from Customer Query " & vbCrLf & pOutReason
                                    DoErrorsNoReturnCancelStop(pOutReason, "ERROR" & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                                    If CommonM.retB = MsgBoxResult.Cancel Then
                                        lblMsg.Text = "Operation Canceled (DTB06716)"
                                        GoTo done
                                    End If
                                End If
                            End If
                        End If
                    End If
                    CommonM.WhereAT = "DTB - b4 check add cust "

                    ' A customer is added only when adding is on, the store is not set to one
                    ' shared customer name (optCust1Name), and the customer query is not
                    ' bypassed. The order's own name is used if no other name was chosen.
                    If chkAddCust.Checked AndAlso Not optCust1Name(ThisStoreNdx).Checked Then
                        If Not FormSettingsBase.chkBypassCustomerQuery.Checked Then
                            If QBPOSCommon.CustomerNewName = "" Then
                                QBPOSCommon.CustomerNewName = useCustNm
                            End If
                            AddTheCustomer(QBPOSCommon.CustomerNewName, "", "B", "")
                        End If
                    End If
                End If
            End If

' Sales receipts without a customer name join the main path here.
CneverDoCustomerOnSRs:
            CommonM.WhereAT = "DTB - 333"
            If IsNothing(QBPOSCommon.TrnsObj) Then
                QBPOSCommon.TrnsObj = Nothing
            End If

            ' The payment amount is taken, in order of preference, from a value already held
            ' in UsePaymentAmtStr; the pgmFPayAmt field; the computed order total when
            ' pgmFPaymentAmt is not mapped; otherwise pgmFPaymentAmt. Field values are made
            ' positive, and a zero result becomes an empty string. Only the last two routes
            ' store their result in UsePaymentAmtStr.
            PaymentAmtStr = ""
            If UsePaymentAmtStr <> "" Then
                PaymentAmtStr = UsePaymentAmtStr
            Else
                If TheNdxAR(pgmFPayAmt) > -1 Then
                    GetFldIfThere(PaymentAmtStr, pgmFPayAmt, False, 0, False, Nothing, True)
                    PaymentAmtStr = GetAmt(pgmFPayAmt, Nothing, 0, False, 0, "", "")
                    PaymentAmtDbl = Math.Abs(FixVal(PaymentAmtStr, False, True))
                Else
                    If TheNdxAR(pgmFPaymentAmt) < 0 Then
                        PaymentAmtDbl = dTotalOrderAmt
                        PaymentAmtStr = VB6.Format(PaymentAmtDbl, "0.00")
                    Else
                        GetFldIfThere(PaymentAmtStr, pgmFPaymentAmt, False, 0, False, Nothing, True)
                        PaymentAmtStr = GetAmt(pgmFPaymentAmt, Nothing, 0, False, 0, "", "")
                        PaymentAmtDbl = Math.Abs(FixVal(PaymentAmtStr, False, True))
                    End If

                    If PaymentAmtDbl > 0 Then
                        PaymentAmtStr = VB6.Format(PaymentAmtDbl, "0.00")
                    Else
                        PaymentAmtStr = ""
                    End If
                    UsePaymentAmtStr = PaymentAmtStr
                End If
            End If

            ' Unless the pgmFPayAmt field supplied the amount, PaymentAmtDbl is read again from
            ' UsePaymentAmtStr, so that string decides the amount used from here on.
            If UsePaymentAmtStr <> "" OrElse PaymentAmtStr = "" Then
                PaymentAmtDbl = FixVal(UsePaymentAmtStr, False, True)
            End If
            bDoAuto = False
            CommonM.WhereAT = "DTB - 44444"
            ' Payment-only path: for any template other than sales receipt or purchase order,
            ' a record that added no lines is treated as a payment, provided the payment item
            ' is not a '-- DO NOT' choice. DoPayment posts it, and control jumps to
            ' SkipProcessIt, so no transaction request is sent.
            If Not optTempSalesReceipt.Checked AndAlso Not optTempPurchaseOrder.Checked AndAlso iAddedLines = 0 AndAlso UCase(Strings.Left(cboPaymentItem.Text, 9)) <> "-- DO NOT" Then
                If chkAutoApply.Checked Then
                    DoTheBreak = True ' true because that will increment the fic cnt, etc. if retun is false we must not increment this order
                    bDoAuto = True
                Else
                    ' Without auto-apply, a payment needs a document number to match against.
                    ' When there is none, the user is warned and auto-apply is used anyway.
                    If Len(sDocNum) = 0 Then

                        pOutReason = "Not AutoApply and no trns #, doing AutoApply, rec#=" & InCnt - 1
                        DoErrorsNoReturn(pOutReason, "WARNING" & vbTab & InCntWorkingOn & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

                        bDoAuto = True
                    End If
                End If
                ' TheTxnID was cleared above, so the payment is matched against
                ' QBPOSCommon.TxnId.
                If TheTxnID = "" Then
                    TheTxnID = QBPOSCommon.TxnId
                End If
                ' A pgmFPaymentAmt value overrides the amount. UsePaymentAmtStr is filled from
                ' it only if still empty, and FixAmt then sets the final number.
                Amt = GetAmt(pgmFPaymentAmt, Nothing, 0, False, 0, "", "")

                If Amt <> "" Then
                    PaymentAmtDbl = FixVal(Amt, False, True)
                    PaymentAmtStr = VB6.Format(PaymentAmtDbl, "0.00")
                End If

                If UsePaymentAmtStr = "" Then
                    UsePaymentAmtStr = PaymentAmtStr
                End If
                If UsePaymentAmtStr <> "" Then
                    PaymentAmtDbl = FixAmt(UsePaymentAmtStr, False, True)
                End If

                If Not DoPayment(TheTxnID, ThisCustomerListID, ThisARAccnt, ThisARAccntListID, UsePaymentAmtStr) Then
                    ' A failed payment makes the method return False even when auto-apply had
                    ' set True earlier; Cancel also ends the order.
                    DoTheBreak = False
                    If CommonM.retB = MsgBoxResult.Cancel Then
                        GoTo done
                    End If
                End If
                GoTo SkipProcessIt
            ElseIf Strings.Left(cboPaymentItem.Text, 1) = "-" Then

            ElseIf (IsPaid AndAlso optTempSalesReceiptIfPaid.Checked) Then ' all payment lines have been added
                ' With the sales-receipt-if-paid template and a paid order, a payment line
                ' follows the item lines. A negative payment uses AmtStr as the line amount,
                ' otherwise PaymentAmtStr is used. A failure ends the order.
                If iAddedLines <> 0 Then
                    If (PaymentAmtDbl < 0) Then
                        If LineAdd(useCustNm, "", cboPaymentItem.Text, "", "", AmtStr, "Payment received", False, ShipMethod, Template, Associate, UseClass, "", mMarkPending, False, "", "", "", ARAccnt, TheCustomerListID, "", "", True, pOutReason) = False Then
                            GoTo done
                        End If
                    Else
                        If LineAdd(useCustNm, "", cboPaymentItem.Text, "", "", PaymentAmtStr, "Payment received", False, ShipMethod, Template, Associate, UseClass, "", mMarkPending, False, "", "", "", ARAccnt, TheCustomerListID, "", "", True, pOutReason) = False Then
                            GoTo done
                        End If
                    End If
                End If
            End If
            ' TheAmtsAR(0) accumulates the computed total of every order that reaches this
            ' point, before any overage or shortage line.
            TheAmtsAR(0) += dTotalOrderAmt

            VarGetOrderTot = 0
            ThisItemListID = ""
            ' Purchase orders skip both the on-account tender and the balance check against
            ' the record's amount.
            If optTempPurchaseOrder.Checked Then
            Else
                ' With the short-is-on-account option, the part of a sales receipt not covered
                ' by the payment goes to an account tender. A 100.00 total paid with 60.00
                ' puts 40.00 on account.
                If optTempSalesReceipt.Checked AndAlso chkSalesReceiptShortIsOnAccount.Checked Then
                    D2 = dTotalOrderAmt - PaymentAmtDbl ' insure on account
                    QBPOSCommon.TenderAccountAdd = QBPOSCommon.SalesReceiptAdd.TenderAccountAddList.Append
                    QBPOSCommon.TenderAccountAdd.TenderAmount.SetValue(D2)
                    fnDebug("Do The Break - on account SR " & D2 & " " & dTotalOrderAmt & " " & PaymentAmtDbl, 5, False, True, True, False, False, 100000, 10000000)
                End If

                ' The balance check runs unless the not-in-balance option is active. It also
                ' needs at least one of the following: checking before the request with an
                ' amount present, shortage-as-shipping, an overage item, or a shortage item.
                If Not FormQBCompany.chkNotInBalActive.Checked AndAlso Not ((chkCheckOrderTotalAfter.Checked OrElse Not chkCheckOrderTotal.Checked OrElse Len(QBPOSCommon.AmtStr) <= 0) AndAlso Not chkShortageIsShipping.Checked AndAlso FormQBCompany.cboItemOverage.Text = "" AndAlso FormQBCompany.cboItemShortage.Text = "") Then
                    D2 = FixVal(QBPOSCommon.AmtStr, False, True)
                    ' Difference = record amount - computed total, rounded to cents. A record
                    ' of 105.00 against a computed 102.25 gives +2.75.
                    VarGetOrderTot = Math.Round(D2 - dTotalOrderAmt, 2)
                    ' For PayPal{XML} the fees are added back to the difference and removed
                    ' from the total. With fees of -3.00, a difference of 2.75 becomes -0.25,
                    ' and a total of 102.25 becomes 105.25.
                    If cboCart(ThisStoreNdx).Text = "PayPal{XML}" Then
                        VarGetOrderTot = Math.Round(VarGetOrderTot + dTotalFees, 2)
                        dTotalOrderAmt = Math.Round(dTotalOrderAmt - dTotalFees, 2)
                        D = dTotalOrderAmt
                    End If

                    ' Differences of one cent or less are ignored. With neither an overage nor
                    ' a shortage item set, a larger difference can only be reported, and
                    ' Cancel stops the run.
                    If Math.Abs(VarGetOrderTot) > 0.01 Then
                        If FormQBCompany.cboItemOverage.Text = "" AndAlso FormQBCompany.cboItemShortage.Text = "" Then
                            ' no overage or shortage item to apply the difference to
                            pOutReason = "Calculated Order Amt (" & VB6.Format(dTotalOrderAmt, "0.00") & ") <> Record Order Amt (" & VB6.Format(D2, "0.00") & "), Diff=" & VB6.Format(FixVal(QBPOSCommon.AmtStr, False, True) - dTotalOrderAmt, "#,##0.00") & ", rec=" & InCnt - 1 & ", order=" & tDocNum
                            fnDebug(pOutReason, 5, False, True, True, False, False, 100000, 10000000)
                            DoErrorsNoReturnStd(pOutReason, "WARNING", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                            If CommonM.retB = MsgBoxResult.Cancel Then
                                lblMsg.Text = "Operation Stopped (727)"
                                SetCtls(True)
                                GoTo done
                            End If
                        Else
                            sX = ""
                            ' A negative difference means the computed total is above the
                            ' record's amount, and the overage item gets a negative line. A
                            ' positive difference is a shortage.
                            If VarGetOrderTot < 0 Then
                                sX = FormQBCompany.cboItemOverage.Text
                                ThisItemListID = ItemOverageListID
                                Desc = ItemOverageDesc
                                Desc2 = ItemOverageDesc2
                            Else
                                ' With shortage-as-shipping, the shortage is folded into
                                ' shipping and DoShipping runs again. On success the total
                                ' grows by the shortage and no adjustment line is added; if
                                ' DoShipping fails, the shortage item is used instead.
                                If chkShortageIsShipping.Checked Then
                                    dTotalShipping = dTotalShipping + Math.Round(VarGetOrderTot, 2)
                                    If DoShipping("") Then
                                        dTotalOrderAmt = dTotalOrderAmt + VarGetOrderTot
                                        GoTo OutOfIt
                                    End If
                                End If

                                ThisItemListID = ItemShortageListID
                                Desc = ItemShortageDesc
                                Desc2 = ItemShortageDesc2
                                sX = FormQBCompany.cboItemShortage.Text
                            End If
                            ' The adjustment line carries the signed difference; a 2.75
                            ' shortage adds a 2.75 line with the shortage item's ListID. On
                            ' success the difference is logged with the order ID, customer
                            ' name and row.
                            If LineAdd(useCustNm, "", sX, "", "", Format(VarGetOrderTot, "0.00"), "", True, "", "", "", "", "", "", False, "", "", "", "", "", "", ThisItemListID, True, "") = False Then
                                If CommonM.retB = MsgBoxResult.Cancel Then
                                    GoTo done
                                End If
                            Else
                                pOutReason = "Order difference of " & Format(VarGetOrderTot, "-00.00") & " detected for Order=" & OrderIDStr & ", name=" & TheName & " applied as " & sX & ", Row=" & InCntWorkingOn
                                ErrorLogHandling.WriteLog(pOutReason, False, Format(VarGetOrderTot, "0.00"), "", "", "", "", "")
                            End If

                        End If
                    End If
                End If

            End If
OutOfIt:

            CustVendDisableInsert = False

            ' CustVendDisableInsert is True exactly when customer adding is off. It and
            ' GetAddrFields are passed to qbPOSDoRequest.
            If Not chkAddCust.Checked Then
                CustVendDisableInsert = True
            End If

            GetAddrFields = True

            ' With the gift message placed last, txtGiftMsgBlanksB4Aft blank lines come first.
            ' If txtGiftMsgPreTxtBlanks is 0, the prefix and message share one line. Otherwise
            ' the prefix line, that many blank lines and the message follow; for example 2 and
            ' 1 give blank, blank, 'Gift:', blank, 'Happy'. Each added line counts in
            ' iAddedLines.
            If FormSettings.optGiftMsgDescLast.Checked AndAlso GiftMsg <> "" Then
                For ZZ = 1 To Val(FormSettings.txtGiftMsgBlanksB4Aft.Text)
                    LineAdd("", "", "", "", "", "", "", True, "", "", "", "", "", "", False, "", "", "", ARAccnt, "", "", "", True, "")
                    iAddedLines += 1
                Next ZZ

                RetMsg = GiftMsg
                RetMsg = Trim(FormSettings.txtGiftMsg.Text & " " & GiftMsg)
                If RetMsg <> "" Then
                    If Val(FormSettings.txtGiftMsgPreTxtBlanks.Text) = 0 Then
                        If LineAdd("", "", "", "", "", "", RetMsg, True, ShipMethod, "", "", "", "", "", False, "", "", "", ARAccnt, "", "", "", True, "") = False Then
                            GoTo done
                        End If
                        iAddedLines += 1
                    Else
                        If LineAdd("", "", "", "", "", "", FormSettings.txtGiftMsg.Text, True, ShipMethod, "", "", "", "", "", False, "", "", "", ARAccnt, "", "", "", True, "") = False Then
                            i = i
                        Else
                            iAddedLines += 1
                        End If
                        For ZZ = 1 To Val(FormSettings.txtGiftMsgPreTxtBlanks.Text)
                            LineAdd("", "", "", "", "", "", "", True, "", "", "", "", "", "", False, "", "", "", ARAccnt, "", "", "", True, "")
                            iAddedLines += 1
                        Next ZZ
                        If LineAdd("", "", "", "", "", "", GiftMsg, True, ShipMethod, "", "", "", "", "", False, "", "", "", ARAccnt, "", "", "", True, "") = False Then
                            i = i
                        Else
                            iAddedLines += 1
                        End If
                    End If
                End If
            End If
            ' The transaction result fields are cleared so that a failed request cannot leave
            ' the previous order's TxnID in place.
            Resp = Nothing
            ThisTransRet = Nothing
            TheTxnID = ""
            ThisTxnID = ""
            CommonM.WhereAT = "DTB - Do the QB request"
            ' TheTDet and TheLDet come from the built transaction object when there is one,
            ' otherwise from the template option. They are passed to the custom field updates
            ' below.
            If Not QBPOSCommon.TrnsObj Is Nothing Then
                GetTypesFromObj(QBPOSCommon.TrnsObj, TheTDet, TheLDet)
            Else
                GetTypesFromTempOpt(TheTDet, TheLDet)
            End If
            CommonM.WhereAT = "DTB, After GTFROM OBJ"
            If thisPV >= 7 Then
                CommonM.WhereAT = "DTB - Check Tax settings"
                ' Store-specific numbering reads the current number from the customer's custom
                ' field named in cboCFCustStoreSpNum. A value that is not blank and not
                ' numeric is reported, and the numbering is skipped for this order.
                If FormStoreControls.optStoreSpNumCF(ThisStoreNdx).Checked Then
                    If FormStoreControls.cboCFCustStoreSpNum(ThisStoreNdx).Text <> "" Then
                        s2 = FormStoreControls.cboCFCustStoreSpNum(ThisStoreNdx).Text
                        If Not QBPOSCommon.CustomerRet Is Nothing Then
                            QBPOSCommon.TheCustomerListID = QBPOSCommon.CustomerRet.ListID.GetValue '  this one is for the customers custom field
                            If QBPOSCommon.GetCustomFieldsForObject(QBPOSCommon.CustomerRet, RtnField, s2) Then
                                If RtnField <> "" AndAlso Not IsNumeric(RtnField) Then
                                    pOutReason = "Invalid numeric for custom field " & s2 & " for customer " & TheName & " could not perform special numbering"
                                    DoErrorsNoReturnStd(pOutReason, "WARNING", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                                Else
                                    ' The stored number is incremented and zero-padded to
                                    ' lblStoreSpNumMinDigits digits. '41' with 5 digits gives
                                    ' '00042', and a blank field counts as 0 and gives
                                    ' '00001'. A digit setting of 0 or less uses the format
                                    ' '0'.
                                    L = Val(RtnField)
                                    L = L + 1
                                    E = FormStoreControls.lblStoreSpNumMinDigits(ThisStoreNdx).Text
                                    RstStr = "0"
                                    If E > 0 Then
                                        RstStr = New String("0"c, E)
                                    End If
                                    TempTransRet = VB6.Format(L, RstStr)

                                    TheSpNum = TempTransRet

                                    ' The new number is shown in txtStoreSpNumRefNo and kept
                                    ' in TheSpNum. When chkCFCustStoreSpNumUpdCust is checked,
                                    ' it is also written back to the customer's field so the
                                    ' next order continues from it; the result of that write
                                    ' does not affect the order.
                                    FormStoreControls.txtStoreSpNumRefNo(ThisStoreNdx).Text = TempTransRet
                                    ' now update this in the data file for that customer at his listid
                                    ss = FormStoreControls.cboCFCustStoreSpNum(ThisStoreNdx).Text
                                    s = FormStoreControls.txtStoreSpNumRefNo(ThisStoreNdx).Text
                                    If FormStoreControls.chkCFCustStoreSpNumUpdCust(ThisStoreNdx).Checked Then
                                        If Not QBPOSCommon.DataExtModListSub(ss, s, TheCustomerListID, TheLDet, "0", True, "") Then
                                            i = i
                                        End If
                                    End If
                                End If
                            End If
                        End If

                    End If
                End If
            End If

            ' The returned-total fields are cleared so that the values GetQBRets fills after
            ' this request cannot be mixed up with the previous order's.
            QBPOSCommon.sQBRetTxnSubSubTot = ""
            QBPOSCommon.sQBRetTxnAmt = ""
            QBPOSCommon.sQBRetTxnTaxTotal = ""
            QBPOSCommon.sQBRetTxnTax1Total = ""
            QBPOSCommon.sQBRetTxnTax2Total = ""
            QBPOSCommon.dQBRetTxnSubSubTot = 0
            QBPOSCommon.dQBRetTxnAmt = 0
            QBPOSCommon.dQBRetTxnTaxTotal = 0
            QBPOSCommon.dQBRetTxnTax1Total = 0
            QBPOSCommon.dQBRetTxnTax2Total = 0
            pOutReason = ""

            ' A configured special process runs before the request, and a False result ends
            ' the order without sending it.
            If SpecialProcess <> "" Then
                If FormSettings.DoSpecialProcessB4QBDo() = False Then
                    GoTo done
                End If
            End If
            If MyTesting Then

                If Strings.Left(QBPOSCommon.RequestMsgSet.RequestList.GetAt(0).Detail.Type.GetAsString, 4) = "Item" Then

                    i = i
                End If
            End If

            ' iAddedLines counts every line added for this order, including gift message and
            ' payment lines. Zero lines prompts the user, and Cancel ends the order.
            If iAddedLines = 0 Then
                ' this also stops when there are no line items at all
                pOutReason = "It looks like there were no line items in this order. Continue anyway?"
                DoErrorsNoReturnStdCancel(pOutReason, "WARNING", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                If CommonM.retB = MsgBoxResult.Cancel Then
                    lblMsg.Text = "Operation Canceled (DTB6261)"
                    GoTo done
                End If
            End If

            ' The order weight goes into TransDblsAR(0) only when the field has text;
            ' otherwise the slot keeps its value from the cleanup.
            GetFldIfThere(s, pgmFWeightOrder, False, 0, False, Nothing, True)

            D3 = FixVal(s, False, True)
            If s <> "" Then
                TransDblsAR(0) = D3
            End If

            QBPOSCommon.ResponseMsgSet = Nothing
            s = FormSettings.cboTaxCategory.Text
            Dim D4 As Double = 0
            Dim D5 As Double = 0
            Dim dd6 As Double = 0
            TopDoneMsg = "WARNING"
            ' Unless a tender is added per item, one tender covers the whole order. D4 is the
            ' rounded payment amount, and D5, the amount to tender, starts from
            ' TotalTransTenderAmt.
            TotalTransTenderAmt = Math.Round(TotalTransTenderAmt, 2)
            D5 = Math.Round(TotalTransTenderAmt, 2)
            Amt = ""
            If Not chkTendorForEachItem.Checked Then
                TotalTransTenderAmt = Math.Round(TotalTransTenderAmt, 2)

                Amt = GetAmt(pgmFPaymentAmt, Nothing, 0, B3, D, "", pOutReason)
                D4 = Math.Round(FixVal(Amt, False, True), 2)
                DiscountUsesItemCostDbl = False
                ' Sales orders always tender the payment amount. Other types tender it
                ' whenever it is nonzero, and TotalTransTenderAmt is replaced by it only when
                ' positive, so a negative payment keeps the computed total for the balance
                ' test.
                If DoingTrns = "SalesOrder" Then
                    TotalTransTenderAmt = D4
                    DiscountUsesItemCostDbl = True
                    D5 = D4

                Else
                    ' D5 should be our pos amount
                    If FixVal(Amt, False, True) <> 0 Then
                        D = FixVal(Amt, False, True)
                        DiscountUsesItemCostDbl = True
                        D5 = D4
                        If D > 0 Then

                            TotalTransTenderAmt = D4

                        End If
                    End If

                End If
                If D4 <> 0 Then
                    ' dd6 = tender total - payment + tax set on lines. A 100.00 total paid
                    ' with 90.00 and no line tax gives 10.00 short; paid with 110.00 it gives
                    ' -10.00 over.
                    dd6 = Math.Round(TotalTransTenderAmt - D4 + dTotalTaxSetIn4Line, 2)

                    ' Shortage: a Yes answer, or the shortage-to-account option, adds the
                    ' difference as a tender of type 6, negated for sales receipt type 1,
                    ' while D5 stays at the payment amount. Cancel leaves through done2.
                    If dd6 > 0 AndAlso Not DiscountUsesItemCostDbl Then
                        pOutReason = "Payment amount < transaction Amount and Sales Receipts must be in balance. Apply diff to account (YES) " & vbCrLf & "Trans Amt=" & Format(TotalTransTenderAmt, "#,##0.00") & " Payment Amt=" & Format(D4, "#,##0.00") & " Diff=" & Format(dd6, "#,###0.00") & " row#=" & InCntWorkingOn
                        TopDoneMsg = "WARNING"
                        CommonM.retB = 0
                        If chkPaymentShortageGoesToAccnt.Checked Then
                            CommonM.retB = MsgBoxResult.Yes
                            pOutReason = "INFO" & vbTab & InCntWorkingOn & vbTab & tDocNum & vbTab & pOutReason

                            ErrorLogHandling.WriteLog(pOutReason & " Difference (shortage) applied to account ", True, "", "", "", "", "", "")
                        Else
                            DoErrorsNoReturnCancelStop(pOutReason, TopDoneMsg, "Hit Yes to apply difference to Account, No to let it attempt and error, Cancel to stop all import processing", MsgBoxStyle.YesNoCancel, CType(-11, MsgBoxResult), False, False, True, MsgBoxResult.Ok, True, Nothing)
                        End If
                        If CommonM.retB = MsgBoxResult.Cancel Then
                            lblMsg.Text = "Canceled (DTB007273A) " & pOutReason
                            GoTo done2
                        ElseIf CommonM.retB = MsgBoxResult.Yes Then ' the difference (shortage) goes on account
                            D = dd6
                            If UseSalesReceiptType = CType(1, ENSalesReceiptType) Then
                                D = -D
                            End If
                            If AddToTender(QBPOSCommon.TrnsObj, Math.Round(D, 2), CType(6, ENTenderType), False, "") = False Then
                                If CommonM.retB = MsgBoxResult.Cancel Then
                                    GoTo done2
                                End If
                            End If
                            D5 = D4
                        ElseIf CommonM.retB = MsgBoxResult.No Then

                        End If
                    ElseIf dd6 < 0 Then
                        TopDoneMsg = "ERROR"

                        pOutReason = "Payment amount > transaction Amount and Sales Receipts must be in balance. Only apply Trans Amount?" & vbCrLf & "Trans Amt=" & Format(TotalTransTenderAmt, "#,##0.00") & " Payment Amt=" & Format(D4, "#,##0.00") & " Diff=" & Format(dd6, "#,###0.00") & " row#=" & InCntWorkingOn
                        CommonM.retB = 0
                        If chkPaymentOverageIsIgnored.Checked Then
                            CommonM.retB = MsgBoxResult.Yes
                            pOutReason = "WARNING" & vbTab & InCntWorkingOn & vbTab & tDocNum & vbTab & pOutReason

                            ErrorLogHandling.WriteLog(pOutReason & " Difference (Overage) ignored ", True, "", "", "", "", "", "")
                        Else

                            DoErrorsNoReturnCancelStop(pOutReason, TopDoneMsg, "Hit Yes to continue using Trans total for payment, No to use the payment amt, cancel to stop import", MsgBoxStyle.YesNoCancel, CType(-11, MsgBoxResult), False, False, True, MsgBoxResult.Ok, True, Nothing)
                        End If
                        AnyErrsThisTransBol = False
                        SkipSPLs = False
                        If CommonM.retB = MsgBoxResult.Cancel Then
                            lblMsg.Text = "Canceled (DTB007280A) " & pOutReason
                            GoTo done2
                        ElseIf CommonM.retB = MsgBoxResult.No Then ' use the payment amount
                            D5 = (D4)
                        End If
                    End If
                End If

                ' From thisPV 8 on, a sales receipt with a store credit amount applies it
                ' through DoStoreCredit, unless the store uses one shared customer. The credit
                ' actually used comes back in VarCredit2 and lowers the cash tender; 50.00
                ' with 20.00 of credit leaves 30.00.
                If thisPV >= 8 AndAlso optTempSalesReceipt.Checked Then

                    GetFldIfThere(Amt, pgmFStoreCreditAmt, False, 0, B3, Nothing, True)
                    If FixVal(Amt, False, True) <> 0 Then
                        If Not optCust1Name(ThisStoreNdx).Checked Then
                            VarCredit2 = 0

                            If Not DoStoreCredit(QBPOSCommon.CustomerRet, Amt, QBPOSCommon.TrnsObj, VarCredit2, pOutReason) Then
                                If CommonM.retB = MsgBoxResult.Cancel Then
                                    GoTo done
                                End If
                            Else
                                D5 -= VarCredit2
                            End If


                        End If
                    End If
                End If
                ' A zero amount adds no tender. For sales receipt types 3 and 1,
                ' cboRefundTenderType picks the tender type from 'Cash' or 'Check', and any
                ' other text keeps UseTenderType. Type 1 receipts tender the absolute amount,
                ' so -45.00 is added as 45.00.
                If D5 <> 0 Then
                    D = D5
                    If UseSalesReceiptType = CType(3, ENSalesReceiptType) OrElse UseSalesReceiptType = CType(1, ENSalesReceiptType) Then
                        Select Case cboRefundTenderType.Text
                            Case "Cash"
                                UseTenderType = CType(1, ENTenderType)
                            Case "Check"
                                UseTenderType = CType(2, ENTenderType)
                        End Select
                    End If

                    If UseSalesReceiptType = CType(1, ENSalesReceiptType) Then
                        D = Math.Abs(D)
                    End If
                    If AddToTender(QBPOSCommon.TrnsObj, Math.Round(D, 2), UseTenderType, False, "") = False Then
                        If CommonM.retB = MsgBoxResult.Cancel Then
                            GoTo done2
                        End If
                    End If

                Else
                    fnDebug("DTB, No Tender ", 5, False, True, True, False, False, 100000, 10000000)
                End If
            End If

            ' The tender total is cleared before the request so that nothing carries into the
            ' next order, whatever the request returns.
            TotalTransTenderAmt = 0

            ' this goes to qbpos
            GetRet = QBPOSCommon.qbPOSDoRequest("Process Trns", True, Nothing, MyResp, True, True, TranCollPoint, True, CustVendDisableInsert, GetAddrFields, False, pOutReason)
            ' These customer and tax values are cleared whether or not the request succeeded.
            ' ThisCustomerListID is filled again from the returned transaction below.
            Taxes.useCustTaxCategory = ""
            QBPOSCommon.CustTaxCategory = ""
            ThisCustomerListID = ""
            ThisTxnID = ""
            Taxes.UseTaxCategory = ""
            ' On failure, Cancel ends the order, and No returns True through CantAddTrns, the
            ' same place as done. Otherwise the failure is reported, and a True result from
            ' DoErrorsNoReturn also ends the order returning True.
            If Not GetRet Then
                QBPOSCommon.ResponseMsgSet = MyResp
                s = FormSettings.cboTaxCategory.Text

                If CommonM.retB = MsgBoxResult.Cancel Then
                    GoTo done
                End If
                If CommonM.retB = MsgBoxResult.No Then
                    DoTheBreak = True
                    GoTo CantAddTrns
                End If
                pOutReason = "Failed to add transaction for " & TheName & " Order=" & OrderIDStr & " Record#=" & InCntWorkingOn
                If DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & TheRefNo & vbTab & pOutReason, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing) Then
                    If CommonM.retB = MsgBoxResult.Cancel Then
                        SetCtls(True)
                        lblMsg.Text = "Operation stopped (8383)"
                        GoTo done
                    End If
                    DoTheBreak = True
                    GoTo done
                End If
                CommonM.WhereAT = "DTB - After QB request - failed "
                fnDebug("DTB - QB DO Failed", 5, False, True, True, False, False, 100000, 10000000)
            Else
                QBPOSCommon.ResponseMsgSet = MyResp
                ' only try to divide the orderAmt if its one of these transaction types
                If DoingTrnsNdx > -1 AndAlso txtNextNo(DoingTrnsNdx).Text <> "" Then
                    NewNumLng = NewNumLng + 1
                    NewNumStr = CType(NewNumLng, String)

                    txtNextNo(DoingTrnsNdx).Text = NewNumStr
                End If

                CommonM.WhereAT = "DTB - After QB request - OK "

                tDocNum = ""
                ThisTxnID = ""
                ThisARAccnt = ""
                ThisARAccntListID = ""
                ' Only the first response of the set is read. Its Detail is the added
                ' transaction, and without it the order leaves through done2.
                Resp = QBPOSCommon.ResponseMsgSet.ResponseList.GetAt(0)

                If Resp Is Nothing Then
                    CloseWmsg("Doing the break, this response is nothing")
                End If
                CommonM.WhereAT = "DTB - After QB request - OK cont"

                ThisTransRet = Resp.Detail
                If ThisTransRet Is Nothing Then
                    fnDebug("Do the break, This Ret is nothing", 5, False, True, True, False, False, 100000, 10000000)
                    GoTo done2
                End If

                If Not GetTypesFromObj(ThisTransRet, TheTDet, TheLDet) Then
                    If CommonM.retB = MsgBoxResult.Cancel Then
                        GoTo done2
                    Else
                        GoTo done2
                    End If
                End If
                If Not ThisTransRet Is Nothing Then
                    CommonM.WhereAT = "DTB - After QB request - OK cont 121212 "
                    ' A detail type of 1 supplies the customer ListID and 11 the vendor
                    ' ListID. Each is taken only if not already known, so a ListID set earlier
                    ' wins.
                    If TheTDet = CType(1, ENListDataExtType) Then
                        QBPOSGetVal(ThisTransRet.CustomerListId, s, False, False)

                        If s <> ThisCustomerListID AndAlso ThisCustomerListID <> "" Then
                            i = i
                        End If
                        If ThisCustomerListID = "" Then
                            ThisCustomerListID = s
                        End If
                    ElseIf TheTDet = CType(11, ENListDataExtType) Then
                        If QBPOSCommon.ThisVendorListID = "" Then
                            QBPOSCommon.ThisVendorListID = ThisTransRet.VendorListID.GetValue
                        End If
                    End If
                    ' The new TxnID goes into the slot registered for this order at the start,
                    ' and the order is marked imported.
                    ThisTxnID = ThisTransRet.TxnId.getValue
                    TheTxnID = ThisTxnID
                    If OrderIDAR(OrderIDCnt - 1) <> OrderIDStr Then
                        i = i
                    End If
                    OrderIDImportedAR(OrderIDCnt - 1) = True
                    OrderIDTxnIDAR(OrderIDCnt - 1) = TheTxnID

                    CommonM.WhereAT = "DTB - After QB request - OK cont 343434 "
                    ' GetQBRets fills the returned totals. A nonzero returned amount replaces
                    ' the computed total, and the payment follows it unless pgmFPayAmt is
                    ' mapped, in which case that field is used, made positive.
                    GetQBRets(ThisTransRet, "")
                    If QBPOSCommon.dQBRetTxnAmt <> 0 Then
                        dTotalOrderAmt = QBPOSCommon.dQBRetTxnAmt

                        If TheNdxAR(pgmFPayAmt) > -1 Then
                            GetFldIfThere(PaymentAmtStr, pgmFPayAmt, False, 0, False, Nothing, True)
                            PaymentAmtDbl = Math.Abs(Val(PaymentAmtStr))
                        Else
                            PaymentAmtDbl = dTotalOrderAmt
                        End If
                        PaymentAmtStr = VB6.Format(PaymentAmtDbl, "0.00")
                    End If
                End If
                GetFldIfThere(s, pgmFAmt, False, 0, B2, Nothing, True)
                ' When B2 comes back True, the check-after option is on and the record has an
                ' amount, the returned total is compared with the record, fees added back. For
                ' example, record 105.00, returned 102.00 and fees -3.00 give 3.00 - 3.00 = 0,
                ' so there is no warning.
                If B2 AndAlso chkCheckOrderTotalAfter.Checked AndAlso Len(QBPOSCommon.AmtStr) > 0 Then '                       if they said to check the amount and we have an amount
                    D2 = FixVal(QBPOSCommon.AmtStr, False, True)
                    VarGetOrderTot = Math.Round(D2 - dTotalOrderAmt, 2)
                    VarGetOrderTot = Math.Round(VarGetOrderTot + dTotalFees, 2)
                    If Math.Abs(VarGetOrderTot) > 0.01 Then
                        pOutReason = "QuickBooks Point Of Sale® Order Amt Returned (" & Format(dTotalOrderAmt, "0.00") & ") <> Record Order Amt (" & VB6.Format(D2, "0.00") & "), Diff=" & VB6.Format(FixVal(QBPOSCommon.AmtStr, False, True) - dTotalOrderAmt, "#,##0.00") & ", rec=" & InCnt - 1 & ", order=" & tDocNum
                        fnDebug(pOutReason, 5, False, True, True, False, False, 100000, 10000000)

                        DoErrorsNoReturnStd(pOutReason, "WARNING", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                        If CommonM.retB = MsgBoxResult.Cancel Then
                            lblMsg.Text = "Operation Stopped (727)"
                            SetCtls(True)
                            GoTo done
                        End If
                    End If
                End If

                ' When the record gave no amount, AmtStr takes the order total, so TheAmt and
                ' TheAmtDbl always carry a figure.
                If Val(QBPOSCommon.AmtStr) = 0 Then
                    QBPOSCommon.AmtStr = Format(dTotalOrderAmt, "0.00")
                End If
                TheAmt = QBPOSCommon.AmtStr
                TheAmtDbl = Val(TheAmt)

                ' The reference number is read from the field matching the transaction type's
                ' prefix. An estimate matches none of the prefixes and leaves TheRefNo and
                ' TheQBRefNo unchanged.
                If Strings.Left(ThisTransRet.type.Getasstring, 6) = "SalesO" Then
                    TheRefNo = ThisTransRet.salesordernumber.getValue
                    TheQBRefNo = ThisTransRet.salesordernumber.getValue
                ElseIf Strings.Left(ThisTransRet.type.Getasstring, 6) = "SalesR" Then
                    TheRefNo = ThisTransRet.SalesReceiptNumber.getValue
                    TheQBRefNo = ThisTransRet.SalesReceiptNumber.getValue
                ElseIf Strings.Left(ThisTransRet.type.Getasstring, 9) = "PurchaseO" Then
                    TheRefNo = ThisTransRet.PurchaseOrderNumber.getValue
                    TheQBRefNo = ThisTransRet.PurchaseORderNumber.getValue
                End If
                TheDate = ThisTransRet.TxnDate.getValue
                TheQBDate = ThisTransRet.TxnDate.getValue
                CommonM.WhereAT = "DTB - After QB request - OK 11111 "
                TheCountsAR(12) += 1
                ' A zero total falls back to the transaction's Total. For every type except a
                ' purchase order, the returned tax is then added, so the logged amount
                ' includes tax.
                If dTotalOrderAmt = 0 Then dTotalOrderAmt = ThisTransRet.Total.GetValue

                If Strings.Left(ThisTransRet.type.Getasstring, 9) <> "PurchaseO" Then
                    QBPOSGetVal(ThisTransRet.TaxAmount, RtnField, False, False)
                    dTotalOrderAmt += Val(RtnField)
                End If
                Amt = "Trns (" & DoingTrns & ") Added RefNo=" & tDocNum & ", Name=" & useCustNm & ", Amt=" & VB6.Format(dTotalOrderAmt, "0.00")
                s = "INFO" & vbTab & InCntWorkingOn & vbTab & tDocNum & vbTab & Amt & New String(ControlChars.Tab, 5) & "TxnID=" & vbTab & ThisTransRet.TxnId.getValue
                ErrorLogHandling.WriteLog(s, False, VB6.Format(dTotalOrderAmt, "0.00"), "", "", "", "", "")

                With FormStoreControls

                    CommonM.WhereAT = "DTB - After QB request - OK 11111 "

                    If thisPV >= 7 Then
                        CommonM.WhereAT = "DTB - Check Tax settings"
                        ' When the store number is not written to the customer, it is stored
                        ' in the new transaction's custom field instead, keyed by TheTxnID and
                        ' TheTDet.
                        If FormStoreControls.optStoreSpNumCF(ThisStoreNdx).Checked AndAlso Not FormStoreControls.chkCFCustStoreSpNumUpdCust(ThisStoreNdx).Checked Then
                            If FormStoreControls.cboCFCustStoreSpNum(ThisStoreNdx).Text <> "" Then
                                s = FormStoreControls.cboCFCustStoreSpNum(ThisStoreNdx).Text
                                ss = FormStoreControls.txtStoreSpNumRefNo(ThisStoreNdx).Text
                                If Not QBPOSCommon.DataExtModTxnSub(s, ss, TheTxnID, "", TheTDet, "0", True) Then
                                    i = i
                                End If
                            End If
                        End If

                        ' A threshold ending in '%' is divided by 100, so '2%' becomes 0.02,
                        ' and the result is compared with the absolute tax difference. A cart
                        ' tax of 8.25 against a returned 8.30 differs by 0.05 and triggers the
                        ' warning.
                        If FormSettings.txtTaxWarningThreshhold.Text.EndsWith("%") Then
                            s = FormSettings.txtTaxWarningThreshhold.Text
                            s = Strings.Left(s, Len(s) - 1)
                            D7 = Math.Round(Val(s) / 100, 2)
                        Else
                            D7 = Val(FormSettings.txtTaxWarningThreshhold.Text)
                        End If
                        If (FormSettings.optTaxLetQBCalculateCheckChange.Checked OrElse FormSettings.optTaxLetQBCalculateCheckWarning.Checked) AndAlso Not (FormStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(13)) Then
                            ' check the accuracy of the tax calculation

                            QBPOSGetVal(ThisTransRet.TaxAmount, sTransTaxFromQB, False, False)

                            dTransTaxFromQB = Val(sTransTaxFromQB)
                            D6 = dTransTaxFromQB - dTotalTaxSetIn4Line
                            If Math.Abs(D6) > D7 Then
                                ' The warning is shown only with the warning option. Cancel
                                ' ends the order through done, after the transaction has
                                ' already been added.
                                If FormSettings.optTaxLetQBCalculateCheckWarning.Checked Then
                                    pOutReason = "QB tax amount=" & sTransTaxFromQB & " is not = Cart Tax amount=" & Format(dTotalTaxSetIn4Line, "") & ", Diff=" & Format(D6, "0.00") & ", Cust=" & useCustNm & ", Order=" & sDocNum
                                    DoErrorsNoReturn(pOutReason, "WARNING" & vbTab & InCntWorkingOn & CustomerNm & vbTab & pOutReason, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                                    If CommonM.retB = MsgBoxResult.Cancel Then
                                        lblMsg.Text = "Operation Cancelled (12746)"
                                        GoTo done
                                    End If
                                End If
                            End If
                        End If
                    End If

                End With
            End If

            CommonM.WhereAT = "DTB - after QB DO REQ 11111111"
            ' DoSaveS runs after every sent request, whether it succeeded or was reported and
            ' continued.
            s = sDocNum
            DoSaveS()

            ' The after-request special process runs only when this order raised no errors. It
            ' receives the returned transaction, which is Nothing after a failed request.
            If Not AnyErrsThisTransBol AndAlso SpecialProcess <> "" Then
                FormSettings.DoSpecialProcessAfterQBDoB4Pay(ThisTransRet)
            End If
            CommonM.WhereAT = "DTB - after QB DO REQ 22222222"
            ' A payment item starting with '- ' on a paid, non-sales-receipt order with a
            ' nonzero total posts the payment as a deposit of receipt type 2 when deposits are
            ' enabled. SOPaymentAdd becomes True only when DoPayment returned False without
            ' Cancel.
            If Strings.Left(cboPaymentItem.Text, 2) = "- " AndAlso Not optTempSalesReceipt.Checked AndAlso dTotalOrderAmt <> 0 AndAlso Not SkipSPLs AndAlso IsPaid Then
                If chkSalesOrderDeposit.Checked Then
                    UseSalesReceiptType = CType(2, ENSalesReceiptType)
                    If DoPayment(TheTxnID, ThisCustomerListID, ThisARAccnt, ThisARAccntListID, UsePaymentAmtStr) = False Then
                        i = i
                        If CommonM.retB = MsgBoxResult.Cancel Then
                            GoTo done
                        End If
                        SOPaymentAdd = True
                    End If
                End If
            End If

            CommonM.WhereAT = "DTB - Before WD"
            With frmWebDownLoad
                ' Because of the final OrElse, this block runs for every cart except
                ' 'Kyozou{File}'. That cart enters only when thisPV is 7 or more.
                If Not (thisPV < 7 OrElse Strings.Left(cboCart(ThisStoreNdx).Text, Len("{File}")) = "{File}" OrElse Strings.Left(cboCart(ThisStoreNdx).Text, Len("{File2Merge}")) = "{File2Merge}" OrElse Strings.Right(cboCart(ThisStoreNdx).Text, Len("{Email}")) = "{Email}" OrElse cboCart(ThisStoreNdx).Text = "Yahoo" OrElse cboCart(ThisStoreNdx).Text = "Amazon") OrElse cboCart(ThisStoreNdx).Text <> "Kyozou{File}" Then

                    ' An order with errors is not flagged at the store unless store option 11
                    ' is checked or SOPaymentAdd was set.
                    If Not SOPaymentAdd AndAlso AnyErrsThisTransBol AndAlso Not frmStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(11) Then
                        fnDebug("Do The Break - Update SQL not done AnyErrsThisTransBol=" & AnyErrsThisTransBol, 5, False, True, True, False, False, 100000, 10000000)
                    Else
                        s = cboCart(ThisStoreNdx).Text

                        B = .chkSQLTransOK(ThisStoreNdx).Checked
                        ' With remote updates on, a non-file cart needs an order ID to flag. A
                        ' blank ID is reported, file number 1 is closed, and the order ends at
                        ' done without DoTheBreak being set True.
                        If OrderIDStr = "" AndAlso Strings.Left(cboCart(ThisStoreNdx).Text, Len("{File}")) <> "{File}" AndAlso .chkSQLTransOK(ThisStoreNdx).Checked Then
                            pOutReason = "Order ID is blank - cannot update order on remote database (DTB)"
                            DoErrorsNoReturnStd(pOutReason, "WARNING", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                            If CommonM.retB = MsgBoxResult.Cancel Then
                                lblMsg.Text = "Operation canceled (DTB 1D01)"

                            End If
                            FileClose(1)
                            GoTo done
                        End If

                        ' FlagTheOrder marks the order done at the store. Its failure ends at
                        ' done, so the method returns False even though the transaction was
                        ' added.
                        If Not FlagTheOrder("Invoice", pOutReason) Then
                            fnDebug("Do The Break - Do Common SQL Exec failed " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)

                            GoTo done
                        Else

                            CommonM.WhereAT = "DTB - after Gold chk  1111"
                        End If 'order is ok


                    End If
                End If
            End With ' frmwebdownload

            ' True is reached only after the request, the optional deposit and the store flag
            ' have all gone through, or have been passed over.
            DoTheBreak = True

            CommonM.WhereAT = "DTB - after QB DO REQ 3333333333"

' The payment-only path lands here. The after-request special process runs when no errors were
' raised.
SkipProcessIt:
            If AnyErrsThisTransBol = False Then
                If SpecialProcess <> "" Then
                    FormSettings.DoSpecialProcessAfterQBDoB4Pos()
                End If
            End If

' done2 always writes the done array, runs the purchase order break with the skip flag, clears the
' error and skip flags and adds this order's total to the run total. Jumps straight to done miss
' all of this.
done2:
            WriteDoneArrayForThisStore("", Date.MinValue, "OLD", -4, "")

            frmPurchases.DoPurchaseOrderBreak(False, SkipSPLs)

            AnyErrsThisTransBol = False
            SkipSPLs = False
            dTotalOrderAmtThisRun += dTotalOrderAmt
        Catch ex As Exception
            pOutReason = "Do the break Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then
                pOutReason = pOutReason & " " & ex.InnerException.Message
            End If
            If MyTesting Then
                Debugger.Break()
            End If
            DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try

' Shared per-order state is reset here on every exit path: running totals, the tender type,
' counters, the template options via SetUpOptTempFromOpts, and the tax category. The
' combine-option totals are zeroed here too.
CantAddTrns:
done:
        DiscountUseItemAmtDbl = 0
        ReDim DiscountUseItemAmtStrAR(20)
        DupOrderChecked = False
        ReDim TransDblsAR(0)
        UseTenderType = CType(3, ENTenderType)
        SetUpOptTempFromOpts()
        dTotalOrderAmt = 0
        dTotalShipping = 0
        TypeCnt = 0
        QBPOSCommon.AmtStr = ""
        dTotalTaxSetIn4Line = 0
        dTotalDiscount = 0
        dTotalOther = 0
        dTotalHandling = 0
        dTotalFees = 0
        StoreCreditDbl = 0
        dTotalAnother = 0
        bDoQBOETax = False
        CommonM.WhereAT = "DTB - Done"
        iAddedLines = 0
        Taxes.UseTaxCategory = FormSettings.cboTaxCategory.Text
        Application.DoEvents()
        ' The customer identity is kept only when the store uses one shared customer name, so
        ' consecutive orders reuse the same customer without querying again.
        If Not optCust1Name(ThisStoreNdx).Checked Then
            ThisCustomerListID = ""
            ThisCustomerEditSequence = ""
            Taxes.UseTaxCategory = ""
            ThisCustomerQueriedBol = False
        End If
        UseShipMethodItem = cboItemShipping.Text
        UseSalesReceiptType = CType(0, ENSalesReceiptType)
        fnDebug("Do the break exit, " & DoTheBreak & " " & CommonM.retB, 5, False, True, True, False, False, 100000, 10000000)
        ' A stop request is acknowledged here. CommonM.retB becomes -2, and txtResumeRecNo is
        ' set to InCnt so the next run can resume at the record after this one.
        If CommonM.bStop Then
            CommonM.bStop = False
            fnDebug("Process It STOPPED", 5, False, True, True, False, False, 100000, 10000000)
            lblMsg.Text = "Stopped by User (PI1292) Rec#=" & InCntWorkingOn
            CommonM.retB = -2
            txtResumeRecNo.Text = InCnt
            pOutReason = lblMsg.Text & vbCrLf & vbCrLf & "Resume record # has been set to " & txtResumeRecNo.Text
            MyMsgBox(pOutReason, Nothing, "", Nothing, Nothing, Nothing)
        End If
        TotalTransTenderAmt = 0
        ThisQBPOSStoreNo = ""
    End Function

#End Region 'DoTheBreak

End Class
