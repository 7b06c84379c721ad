Imports Interop.qbposfc4
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Processes the current order record's line items one at a time and posts each as a sale
    ''' line. It returns a Short status: 0 when all lines pass, 1 for a sales-tax line left to
    ''' the POS or an order to skip, -1 when a line stops the whole call early, and other
    ''' negative codes when the user cancels. pOutReason is cleared on entry and carries any
    ''' error text out. pTrnsLineCnt is only read to place the gift message before the first
    ''' transaction line. Nearly all state lives in form-level fields shared with the helpers
    ''' called here.
    ''' </summary>
    Private Function ProcessLineItem(
        ByRef pTrnsLineCnt As Integer,
        Optional ByRef pOutReason As String = ""
        ) As Short

        Dim ItemName As String = ""
        Dim Ndx As Integer = 0
        Dim TNdx As Integer = 0
        Dim LNdx As Integer = 0
        Dim Aa As Integer
        Dim InFld As Integer
        Dim iAA As Integer

        Dim sTemp1 As String = ""
        Dim sTemp2 As String = ""
        Dim sTemp3 As String = ""
        Dim sTemp4 As String = ""
        Dim sTemp As String = ""
        Dim ItemN As String = ""
        Dim ItemStr As String = ""
        Dim sDiscItem As String = ""

        Dim bItemCheck As Boolean
        Dim bIsRefund As Boolean
        Dim bBlankItem As Boolean
        Dim bHasLineDisc As Boolean
        Dim bFound As Boolean
        Dim bDo As Boolean
        Dim bAmtFlag As Boolean
        Dim bPayPalFlag As Boolean
        Dim ItemInvRet As IItemInventoryRet = Nothing
        Dim ItemTypeRet As ENItemType
        ' RetVal starts at 0, so any exit path that jumps to the exit label without setting it
        ' reports success to the caller.
        Dim RetVal As Short = 0

        ' retB is cleared so that a cancel answer (value 2) left from an earlier dialog is not
        ' taken for one raised during this call. Every "If retB = 2" test below reads the
        ' answer of the dialog or helper just run.
        retB = 0
        pOutReason = ""
        Dim AlreadyAcc As Boolean = False

        Try
            ' This gives six slots, indexes 0 through 5. The fee loops below stop at UBound -
            ' 1, so only five fee fields are ever read.
            sLineFeesAmtAR = New String(5) {}
            sLineFeesTotalAmt = ""

            fnDebug("Process Line Item entry ")
            CheckDesignerStud("Process Line Item Entry")
            ' Offset 0 makes field reads address the first line's columns. The special ITEM(
            ' path below depends on this because it never advances the offset.
            LinesHorizontalOffset = 0
            HorizontalIsJustItem = False
            ' Special item mode applies when the second inventory-item mapping starts with
            ' "ITEM(". Every item mapping of that form then becomes its own line, and the
            ' normal per-line loop is skipped entirely.
            If UBound(OthOptsAR) >= pgmFInvItem2 Then
                If OthOptsAR(pgmFInvItem2) <> "" Then ' Beyond the first is not spec
                    If UCase(Strings.Left(OthOptsAR(pgmFInvItem2), Len("ITEM("))) = "ITEM(" Then
                        ' We do Items first
                        For InFld = pgmFInvItem To pgmFInvItemF
                            ItemName = OthOptsAR(InFld)
                            If ItemName <> "" AndAlso TheNdxAR(InFld) > -1 AndAlso UCase(Strings.Left(ItemName, Len("ITEM("))) = "ITEM(" Then
                                ' it is a special item field (ITEM, wt and desc, price....)
                                GetFldIfThere(Desc, InFld)
                                ' Worked example: the mapping "ITEM(Gift Wrap)+" leaves "Gift
                                ' Wrap)+" after Mid. The ")" is at position 10, the last
                                ' character "+" is kept in sTemp2, and Left(…, 9) leaves "Gift
                                ' Wrap". Without a ")" the whole remainder is kept as the
                                ' item.
                                Item = Mid(ItemName, Len("ITEM(") + 1)
                                Ndx = InStr(Item, ")")
                                If Ndx = 0 Then Ndx = Len(Item) + 1
                                sTemp2 = Strings.Right(Item, Len("+")) ' strip out the +
                                Item = Trim(Strings.Left(Item, Ndx - 1))
                                ' A trailing "+" appends option fields OP11 through OP16 to
                                ' the description. Each InFld shifts that block by 15 field
                                ' positions, so the option set read follows the item mapping
                                ' being processed.
                                If sTemp2 = "+" Then
                                    Aa = (InFld * 15)
                                    For Ndx = pgmFItemOP11 + Aa To pgmFItemOP16 + Aa  ' Op11 THRU op16
                                        GetFldIfThere(sTemp3, CShort(Ndx))
                                        Desc = Trim(Desc & " " & sTemp3)
                                    Next
                                End If
                                Ndx = pgmFItemPrice2 + InFld
                                GetFldIfThere(sTemp2, CShort(pgmFItemPrice2 + InFld - 1)) ' price #1 is already done
                                GetFldIfThere(sTemp3, CShort(pgmFItemDesc2 + InFld - 1))
                                ' When a price column is mapped for this item slot but holds
                                ' zero, no line is added for the slot. An unmapped price
                                ' column never causes a skip.
                                If TheNdxAR(pgmFItemPrice2 + InFld - 1) > -1 Then
                                    If Val(sTemp2) = 0 Then Continue For
                                End If
                                ' Any mapped or non-empty description or price replaces the
                                ' description read earlier, even with an empty value from the
                                ' description column.
                                If sTemp3 <> "" OrElse sTemp2 <> "" OrElse TheNdxAR(pgmFItemDesc2 + InFld - 1) > -1 Then
                                    Desc = sTemp3
                                End If

                                ' Posts the special item with its price and description. A
                                ' False result ends the whole call; only a cancel (retB 2)
                                ' turns the return into a negative code, otherwise 0 is
                                ' returned.
                                If LineAdd(useCustNm, "", Item, "", sTemp2, "", Desc, False, "", "", "", "", "", "", False, "", "", "", "", "", "", "", True, "") = False Then
                                    If retB = 2 Then ' user clicked on CANCEL, or .stop setting, stop
                                        RetVal = -938
                                    End If
                                    GoTo ExitProcessLineItem
                                Else
                                    iAddedLines += 1
                                End If
                            End If
                        Next
                        ' In this mode only the special item lines are posted. The horizontal
                        ' line loop and the option-item posting after it are not run.
                        RetVal = 0
                        GoTo ExitProcessLineItem
                    End If
                End If
            End If

            ' Either global additional-settings option 3 or store option 5 marks the repeating
            ' columns as holding only the item. Store option 5 also drives the option-item
            ' posting after the loop.
            If lstOptsAddtlSettings.GetItemChecked(3) OrElse FormStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(5) Then
                HorizontalIsJustItem = True
            Else
                HorizontalIsJustItem = False
            End If

            ' Each pass handles one horizontally laid-out line. The count is capped at 999, so
            ' at most 1000 lines are read from one record.
            LinesHorizontalCnt = 0
            Do
                ' Per-line values are cleared at the top of every pass so nothing from the
                ' previous line leaks into the lookups below. AlreadyAcc marks a line whose
                ' item needs no back-order check.
                Item = ""
                TheALU = ""
                ThisItemListID = ""
                AlreadyAcc = False
                ItIsTax = False
                ItIsShipping = False
                ItIsDiscount = False

                UseTheSizeForItemName = ""
                TheAttribute = ""
                ItemOption = ""
                UseTheSizeForItemName = ""
                UseTheSizeForItemSA = ""
                UseTheAttributeForItemName = ""
                UseTheAttributeForItemSA = ""

                ' The item title is read at this line's offset before the item options are
                ' gathered.
                GetFldIfThere(ItemTitle, pgmfItemTitle, , LinesHorizontalOffset)

                ' Unless store option 1 is set, item options are gathered into ItemOption. An
                ' empty result stops the call only when that step left a cancel in retB.
                If Not FormStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(lstOptsStoresAdvDontGetSizeAttributeEn) Then
                    If ItemOption = "" Then
                        ItemOption = GetItemOptions(ItemOptionsAR, " ", " ")
                    End If
                    If ItemOption = "" Then
                        If retB = 2 Then
                            RetVal = -33
                            GoTo ExitProcessLineItem
                        End If
                    End If
                End If

                ' When line descriptions are supported, the custom-field buffer is reset to 21
                ' empty slots for each line. Otherwise it is kept across lines and grown by 20
                ' whenever the running index passes its upper bound, so later lines append
                ' rather than overwrite.
                If Not bQBLineDEsNotSupported Then
                    ReDim CFData1PerLineAR(20)
                    CFLine1PerNdx = 0
                Else
                    If CFLine1PerNdx > UBound(CFData1PerLineAR) Then
                        ReDim Preserve CFData1PerLineAR(CInt(CFLine1PerNdx) + 20)
                    End If
                End If

                ' Example: with 10 fields per line and the line block starting at field 40,
                ' pass 3 gives offset 30 and a last field of 40 + 30 + 9 = 79. If the record
                ' has only 70 fields, the loop ends. An unmapped block (index -1) skips this
                ' test, and the exit at NextpCnt handles that layout.
                LinesHorizontalOffset = (LinesHorizontalCnt * LinesHorizonalFldsCnt)
                ' TNdx keeps the block's start index, because Ndx is reused for the
                ' end-of-record test.
                Ndx = TheNdxAR(pgmFItemsStart)
                TNdx = Ndx
                If Ndx > -1 Then
                    Ndx += LinesHorizontalOffset + LinesHorizonalFldsCnt - 1
                    If Ndx > iFlds Then
                        Exit Do
                    End If
                End If

                ' Cart-specific adjustments for this line run at its offset before any of its
                ' fields are interpreted.
                DoCartItemAdjustsments(LinesHorizontalOffset)

                sTemp1 = ""
                LNdx = TNdx + LinesHorizontalOffset

                ' The line's fields are joined only to see whether any of them has data. A
                ' wholly empty block is skipped without posting.
                If LinesHorizonalFldsCnt > 0 Then
                    For iAA = 1 To LinesHorizonalFldsCnt
                        sTemp1 = sTemp1 & Flds(LNdx)
                        LNdx += 1
                    Next
                    If sTemp1 = "" Then GoTo NextpCnt
                End If

                ' Actinic component lines are skipped. These are lines whose description
                ' starts with "- " and contains ":", lines whose IsComponent flag starts with
                ' 1, T or Y, and lines with a non-zero parent component ID.
                If CartProfile = "Actinic" Then
                    GetFldIfThere(sTemp1, pgmFDesc)
                    GetFldIfThere(sTemp3, pgmFComponentParentID)
                    GetFldIfThere(sTemp2, pgmFIsComponent, True)
                    sTemp2 = Strings.Left(sTemp2, 1)
                    If sTemp2 <> "1" AndAlso sTemp2 <> "-1" AndAlso sTemp2 <> "T" AndAlso sTemp2 <> "Y" Then
                        bItemCheck = False
                    Else
                        bItemCheck = True
                    End If

                    If (Strings.Left(sTemp1, 2) = "- " AndAlso InStr(sTemp1, ":") > 0) OrElse bItemCheck OrElse Val(sTemp3) <> 0 Then
                        GoTo NextpCnt
                    End If
                End If
                bItemCheck = False

                ' Any negative value makes the item-index lookup further down run, unless an
                ' earlier step assigns a real index.
                ThisItemNdx = -4424
                ' The raw UPC is kept in TheItemUPC before CheckUPC normalises UPC. The debug
                ' line records both forms.
                GetFldIfThere(UPC, pgmFUPC, False, LinesHorizontalOffset)
                TheItemUPC = UPC
                If UPC <> "" Then
                    sTemp2 = UPC
                    UPC = CheckUPC(UPC)
                    fnDebug("Process Line Item UPC was=" & sTemp2 & " now " & UPC)
                End If
                sTemp3 = ""
                ' clear out dept every line, now each line can have a diff dept
                DepartmentName = ""
                DepartmentCode = ""
                DepartmentListID = ""
                ' GetInvItem returns the item name and fills sTemp3 when the line is a
                ' component. A component line then loses its item and is posted further down
                ' as a description-only line.
                If Item = "" Then
                    Item = GetInvItem(LinesHorizontalOffset, False, False, sTemp3)
                End If

                fnDebug("Process Line Item, Processing RefNo=" & TheRefNo & ", OrderId=" & tOrderID & ", Item=" & Item)
                If sTemp3 <> "" Then ' If it IS a component then...
                    Item = ""
                    UseItem = ""
                End If
                ' GetDesc builds the line description. An empty result stops the call only
                ' when it came with a cancel.
                sTemp1 = GetDesc(LinesHorizontalOffset)

                If sTemp1 = "" Then
                    If retB = 2 Then
                        GoTo ExitProcessLineItem
                    End If
                End If

                ' When the replacement rules change the description, it is written back to the
                ' main description field. The extra description fields 12 through 19 are
                ' emptied, so later reads of the record see only the replaced text.
                sTemp2 = DoReplace(Desc)
                If sTemp2 <> Desc AndAlso sTemp2 <> "" Then
                    Desc = sTemp2
                    PutFldIfThere(Desc, pgmFDesc, LinesHorizontalOffset)
                    For Ndx = pgmFDesc12 To pgmFDesc19
                        PutFldIfThere("", CShort(Ndx), LinesHorizontalOffset)
                    Next
                End If

                ' Each IsIt call sets its matching ItIs flag. bItemCheck is overwritten each
                ' time, and the branches below test only the flags.
                bItemCheck = IsItShipping("")
                bItemCheck = IsItTax("")
                bItemCheck = IsItPayment()
                bItemCheck = IsItDiscount("")
                ' A payment line is not posted when the chosen payment item's text starts with
                ' "-".
                If ItIsPayment Then
                    If FormQBCompany.cboPaymentItem.Text.StartsWith("-") Then
                        GoTo SkipLine4Purposes
                    End If
                ElseIf ItIsDiscount Then
                    ' With discounts not combined, the discount line goes on to be posted as a
                    ' normal line. When the order has only a discount, the transaction type is
                    ' switched to credit memo.
                    If FormQBCompany.chkCombineDiscounts.Checked = False Then
                        If OrderDiscountOnly Then ' and there are no items at all add CM
                            Ndx = Ndx
                            optTempCreditMemo.Checked = True
                        ElseIf OrderAdjustmentOnly Then
                            Ndx = Ndx
                        Else
                            Ndx = Ndx
                        End If
                    Else
                        ' With combined discounts and no order-level discount column (or when
                        ' DoingQBOE), the line's price becomes the single order discount in
                        ' slot 0 of the discount arrays; if the price is empty, the amount is
                        ' used. The arrays are created on first use, and the line itself is
                        ' not posted.
                        If DoingQBOE OrElse TheNdxAR(pgmFDiscountAmt) < 0 Then ' discounts not in this order
                            GetFldIfThere(sTemp1, pgmFLineAmt)
                            GetFldIfThere(sTemp2, pgmFLinePrice)
                            D = 0
                            If sTemp2 <> "" Then
                                D = Val(sTemp2)
                            ElseIf sTemp1 <> "" Then
                                D = Val(sTemp1)
                            End If
                            LineDiscountAmtStrAR(0) = CStr(D)
                            If DoingQBOE Then UseItemDiscountAR(0) = CStr(D)

                            If DiscountAmtStrAR Is Nothing Then
                                ReDim UseItemDiscountAR(0)
                                ReDim UseDiscountDescAR(0)
                                ReDim DiscountAmtStrAR(0)
                                ReDim TotalDiscountDblAR(0)
                            End If
                            DiscountAmtStrAR(0) = CStr(D)
                            TotalDiscountDblAR(0) = D
                            dTotalDiscount += D
                        End If
                        GoTo SkipLine4Purposes
                    End If
                ElseIf ItIsShipping Then
                    ' Shipping lines replace the shipping total rather than add to it, and the
                    ' price wins over the amount. The per-line shipping fields at
                    ' SkipLine4Purposes then build on this value.
                    iAddedLines += 1
                    GetFldIfThere(sTemp1, pgmFLineAmt)
                    GetFldIfThere(sTemp2, pgmFLinePrice)
                    D = 0
                    If sTemp2 <> "" Then
                        D = Val(sTemp2)
                    ElseIf sTemp1 <> "" Then
                        D = Val(sTemp1)
                    End If
                    dTotalShipping = D
                    GoTo SkipLine4Purposes
                ElseIf Not ItIsDiscount AndAlso (OrderHasAdjustment OrElse OrderAdjustmentOnly) Then
                    Ndx = Ndx
                Else
                    ' For Amazon settlement version 2 returns and refund deposits, only a tax
                    ' line's own amount is added to the line tax. In every other case each
                    ' line's tax comes from GetTaxAmt.
                    If CartProfile = "AmazonSettlement" AndAlso ThisStoreVersion = "2" AndAlso
                        (UseSalesReceiptType = ENSalesReceiptType.srtReturn OrElse UseSalesReceiptType = ENSalesReceiptType.srtRefundDeposit) Then
                        If ItIsTax Then
                            GetFldIfThere(LineAmtStr, pgmFLineAmt)
                            LineAmtDbl = Val(LineAmtStr)
                            dTotalTaxSetIn4Line += LineAmtDbl
                        Else
                            Ndx = Ndx
                        End If
                    Else
                        D = GetTaxAmt(False, True)
                        dTotalTaxSetIn4Line += D
                    End If
                End If

                LineAmtDbl = 0
                LineAmtStr = ""

                ' Quantity is read as text first. An empty QtyStr counts as 1 when the amount
                ' is derived from the price, but Val("") is 0 where the quantity is multiplied
                ' directly.
                GetFldIfThere(QtyStr, pgmFLineQty, , LinesHorizontalOffset)

                ' For component-capable stores, the master item's quantity is remembered from
                ' a non-component line.
                If isStoreComponentsSupported Then
                    If isItemAComponent(bItemCheck) = False Then
                        theMasterItemQtyDbl = Val(QtyStr)
                    End If
                End If
                aaaBase.QtyDbl = FixVal(QtyStr, False, True)

                ' An extended weight wins. Otherwise the weight is quantity times unit weight,
                ' e.g. 3 × 1.25 = 3.75. The result is added to the running total in
                ' TransDblsAR(0).
                GetFldIfThere(sTemp1, pgmFLineWeightItem, , LinesHorizontalOffset) ' if any wt for this item
                GetFldIfThere(sTemp2, pgmFLineWeightExt, , LinesHorizontalOffset) ' if any extended wt for this line
                D3 = FixVal(sTemp2, False, True)

                If sTemp2 = "" Then
                    If sTemp1 <> "" Then
                        D = FixVal(QtyStr, False, True)
                        D2 = FixVal(sTemp1, False, True)
                        D3 = Math.Round((D * D2), 2)
                    End If
                End If
                TransDblsAR(0) += D3
                ' Price and cost globals are cleared so a line that sets none of them does not
                ' inherit the previous line's values.
                QBPOSCommon.PriceStr = ""
                QBPOSCommon.PriceDbl = 0
                QBPOSCommon.UsePriceStr = ""
                QBPOSCommon.CostStr = ""
                QBPOSCommon.CostDbl = 0

                ' In foreign-currency mode, GetPrices converts the amounts to the home
                ' currency and the price derivation below is skipped. If either the price or
                ' the amount carries the skip marker, the line is dropped.
                If cboCurrency(ThisStoreNdx).Text <> "" AndAlso cboCurrency(ThisStoreNdx).Text <> CurrencyHomeName Then
                    ' we are in currency conversion mode - so we convert foreign to home amounts
                    GetPrices(LinesHorizontalCnt)
                    If QBPOSCommon.PriceStr = "!~!!SKIP!!~!" Then
                        GoTo NextpCnt
                    ElseIf LineAmtStr = "!~!!SKIP!!~!" Then
                        GoTo NextpCnt
                    End If
                Else
                    ' Without conversion, the amount comes from the line-amount column. When
                    ' it is missing, it is price × quantity rounded to 2 places: quantity 2 at
                    ' 4.995 gives 9.99, and an empty quantity makes the amount equal the
                    ' price.
                    LineAmtStr = GetAmt(pgmFLineAmt, Nothing, LinesHorizontalOffset, bAmtFlag, 0, sTemp3, "")
                    GetFldIfThere(QBPOSCommon.PriceStr, pgmFLinePrice, , LinesHorizontalOffset)
                    QBPOSCommon.PriceStr = GetAmt(pgmFLinePrice, , LinesHorizontalOffset)
                    If LineAmtStr = "" Then
                        LineAmtStr = QBPOSCommon.PriceStr

                        D = FixVal(QtyStr, False, True)

                        If QtyStr = "" Then
                            D = 1
                            LineAmtStr = FixVal(QBPOSCommon.PriceStr, False, True)
                        Else
                            D2 = Math.Round(D * FixVal(QBPOSCommon.PriceStr, False, True), 2)
                            LineAmtStr = VB6.Format(D2, "0.00")
                        End If
                        LineAmtDbl = Val(LineAmtStr)
                    End If

                    ' The cost and cost amount are read here. LineAmtStr keeps the line
                    ' amount, which the refund test, price fallback and totals below read.
                    QBPOSCommon.CostStr = GetCost(LinesHorizontalOffset)
                    QBPOSCommon.CostAmtStr = GetCostAmt(LinesHorizontalOffset)
                    bIsRefund = False

                    ' This covers returns and refund deposits found through a sales-receipt
                    ' lookup (store option 31) with no quantity. A line whose amount is not
                    ' negative is logged and skipped; bIsRefund is False here, so only the
                    ' amount decides.
                    If QtyStr = "" AndAlso FormStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(31) AndAlso TheSRFromLookUp IsNot Nothing AndAlso (UseSalesReceiptType = ENSalesReceiptType.srtReturn OrElse UseSalesReceiptType = ENSalesReceiptType.srtRefundDeposit) Then
                        If Val(LineAmtStr) < 0 OrElse bIsRefund Then ' refund, not a returned item
                            ' For Amazon settlement, the quantity is recovered from the
                            ' original sales receipt by item and positive amount. It is then
                            ' stored as a negative quantity string in the quantity format.
                            If CartProfile = "AmazonSettlement" Then
                                aaaBase.QtyDbl = GetQtyFromSalesReceipt(SalesReceiptRet, Item, -Val(LineAmtStr), pOutReason)

                                If pOutReason <> "" Then 'Error
                                    Ndx = Ndx
                                End If

                                If aaaBase.QtyDbl <> 0 Then
                                    QtyStr = Format(-aaaBase.QtyDbl, FormatQty)
                                    If aaaBase.QtyDbl <> 1 Then
                                        Ndx = Ndx
                                    End If
                                Else
                                    Ndx = Ndx
                                End If
                            End If
                        Else
                            sTemp4 = "Process Line Item - Skipping return/refund line with negative line amt amt=" & LineAmtStr & " order=" & OrderIDStr & " Record#=" & InCntWorkingOn
                            fnDebug(sTemp4)
                            GoTo NextpCnt
                        End If
                    End If

                    ' Recomputes the numeric quantity, because QtyStr may just have been
                    ' rebuilt from the sales receipt.
                    aaaBase.QtyDbl = FixVal(QtyStr, False, True)

                    ' A zero price falls back to the item retail price, then to the line
                    ' retail price, and a positive fallback is written into the line price
                    ' field. Otherwise the unit price is derived: amount 30.00 over quantity 4
                    ' gives 7.50, and an empty quantity makes the price equal the amount.
                    If Val(QBPOSCommon.PriceStr) = 0 Then
                        GetFldIfThere(QBPOSCommon.PriceStr, pgmFItemRetailPrice, , LinesHorizontalOffset)
                        If QBPOSCommon.PriceStr = "" Then GetFldIfThere(QBPOSCommon.PriceStr, pgmFLineRetailPrice, , LinesHorizontalOffset)
                        If FixVal(QBPOSCommon.PriceStr, False, True) > 0 Then
                            PutFldIfThere(QBPOSCommon.PriceStr, pgmFLinePrice, LinesHorizontalOffset)
                        Else
                            LineAmtDbl = Math.Round(FixVal(LineAmtStr, False, True), 2)
                            If QtyStr = "" Then D = LineAmtDbl
                            D2 = FixVal(QtyStr, False, True)
                            If D2 <> 0 Then D = LineAmtDbl / D2
                            QBPOSCommon.PriceStr = Format(D, "0.00")
                            PutFldIfThere(QBPOSCommon.PriceStr, pgmFLinePrice, LinesHorizontalOffset)
                        End If
                    End If

                    QBPOSCommon.PriceDbl = FixVal(QBPOSCommon.PriceStr, False, True)

                    ' Up to three add-to-each-price columns are added to the unit price, e.g.
                    ' 5.00 + 0.50 gives 5.50. Each value passes through GetAmt and FixAmt
                    ' first.
                    GetFldIfThere(sTemp1, pgmFAddToEachPrice1, , LinesHorizontalOffset)
                    sTemp1 = GetAmt(pgmFAddToEachPrice1, , LinesHorizontalOffset)
                    QBPOSCommon.PriceDbl += Val(FixAmt(sTemp1, False, True))
                    GetFldIfThere(sTemp1, pgmFAddToEachPrice2, , LinesHorizontalOffset)
                    sTemp1 = GetAmt(pgmFAddToEachPrice2, , LinesHorizontalOffset)
                    QBPOSCommon.PriceDbl += Val(FixAmt(sTemp1, False, True))
                    GetFldIfThere(sTemp1, pgmFAddToEachPrice3, , LinesHorizontalOffset)
                    sTemp1 = GetAmt(pgmFAddToEachPrice3, , LinesHorizontalOffset)
                    QBPOSCommon.PriceDbl += Val(FixAmt(sTemp1, False, True))

                    ' Example: 5.50 × quantity 2 gives 11.00, which fills an empty or zero
                    ' LineAmtStr. If the product is zero, as with an empty quantity, the
                    ' existing amount string is used instead, rounded to 2 places.
                    LineAmtDbl = QBPOSCommon.PriceDbl * Val(QtyStr)

                    If LineAmtDbl <> 0 AndAlso Val(LineAmtStr) = 0 Then
                        LineAmtStr = Format(LineAmtDbl, "0.00")
                    ElseIf LineAmtDbl = 0 AndAlso Val(LineAmtStr) <> 0 Then
                        LineAmtDbl = Math.Round(Val(LineAmtStr), 2)
                    End If

                    ' Up to three add-to-extended-price columns are added to the whole line
                    ' amount after the per-unit additions. One final rounding to 2 places is
                    ' applied.
                    GetFldIfThere(sTemp1, pgmFAddToExtPrice1, , LinesHorizontalOffset)
                    LineAmtDbl += Val(FixAmt(sTemp1, False, True))
                    GetFldIfThere(sTemp1, pgmFAddToExtPrice2, , LinesHorizontalOffset)
                    LineAmtDbl += Val(FixAmt(sTemp1, False, True))
                    GetFldIfThere(sTemp1, pgmFAddToExtPrice3, , LinesHorizontalOffset)
                    LineAmtDbl = Math.Round(LineAmtDbl + Val(FixAmt(sTemp1, False, True)), 2)
                End If

                ' This applies to an Amazon settlement line that has a zero price or zero
                ' amount and whose order status or source equals the configured non-Amazon
                ' text. It gets quantity 0, written back to the quantity field at offset 0.
                If FormStores.cboCart(ThisStoreNdx).Text = "AmazonSettlement" OrElse CartProfile = "AmazonSettlement" Then
                    GetFldIfThere(sTemp1, pgmFOrderStatus)
                    GetFldIfThere(sTemp2, pgmFSource)
                    If (QBPOSCommon.PriceStr = "0" OrElse QBPOSCommon.PriceStr = "0.00" OrElse LineAmtStr = "0" OrElse LineAmtStr = "0.00") AndAlso
                        FormSettings.txtAmazonNonAmazon.Text <> "" AndAlso
                        (sTemp1 = FormSettings.txtAmazonNonAmazon.Text OrElse sTemp2 = FormSettings.txtAmazonNonAmazon.Text) Then
                        QtyStr = "0"
                        PutFldIfThere(QtyStr, pgmFLineQty, 0)
                        aaaBase.QtyDbl = FixVal(QtyStr, False, True)
                    End If

                ElseIf FormStores.cboCart(ThisStoreNdx).Text = "PayPal" Then
                    ' For PayPal, a negative amount sets SkipSPLs and leaves through
                    ' SkipLineExit. That returns -1 and ends all remaining lines of this
                    ' record.
                    Ndx = FixVal(LineAmtStr, bPayPalFlag, True)
                    If Ndx < 0 Then
                        ' gift cert has both positive lines and then negative lines
                        SkipSPLs = True
                        GoTo SkipLineExit
                    End If
                End If

                WhereAT = "PI - after QtyStr "
                ItemStr = UCase(Item)

                sTemp = ""
                GetFldIfThere(sTemp, pgmFItemStatus, True)
                If FormStores.cboCart(ThisStoreNdx).Text = "PayPal" Then
                    If ItemStr = "SHOPPING CART" OrElse UCase(Desc) = "SHOPPING CART" OrElse sTemp = "SHOPPING CART" Then
                        GoTo NextpCnt
                    End If
                End If

                ' Item statuses that match any ignore pattern skip the line. VB Like is used,
                ' so patterns can hold wildcards such as "*" and "?", e.g. "CANCEL*" matches
                ' "CANCELLED".
                If sTemp <> "" AndAlso ItemStatusIgnNdx > 0 Then
                    For Ndx = 0 To ItemStatusIgnNdx - 1
                        sTemp1 = UCase(ItemStatusIgnoreAR(Ndx))
                        If sTemp Like sTemp1 Then
                            GoTo NextpCnt
                        End If
                    Next
                End If

                ' The upper-cased item name is tested the same way against every pattern
                ' entered in the item-ignore boxes.
                If ItemStr <> "" Then
                    For Ndx = 0 To FormSettings.txtItemIgnore.Count - 1
                        sTemp1 = UCase(FormSettings.txtItemIgnore(CShort(Ndx)).Text)
                        If ItemStr Like sTemp1 Then
                            GoTo NextpCnt
                        End If
                    Next
                End If

                WhereAT = "PI, 2013-11-20 11111 "
                ' PayPal records only post lines whose status is exactly "SHOPPING CART ITEM";
                ' every other status is skipped.
                If FormStores.cboCart(ThisStoreNdx).Text = "PayPal" Then
                    If sTemp <> "SHOPPING CART ITEM" Then
                        GoTo NextpCnt
                    End If
                End If

                ' UseItem starts as the item name from the record. The discount, substitution
                ' and shipping branches below replace it with the item actually posted.
                UseItem = Item ' Item is converted to the actually Item Name to use

                ' A component line skips all item lookup, discount and fee handling and goes
                ' straight to posting as a blank-item line, unless a cancel is pending.
                If sTemp3 <> "" Then
                    If retB = 2 Then
                        RetVal = -9001
                        GoTo ExitProcessLineItem
                    End If
                Else
                    ' Line discount codes and amounts are read into every slot of the line
                    ' discount arrays. Amounts are stored as absolute values, so "-2.50"
                    ' becomes 2.5, and the sign is applied when posting.
                    sDiscountCode = ""
                    For Ndx = 0 To UBound(LineDiscountAmtStrAR)
                        GetFldIfThere(LineDiscountCodeAR(Ndx), pgmFLineDiscountCode + Ndx, False, LinesHorizontalOffset)
                        GetFldIfThere(LineDiscountAmtStrAR(Ndx), pgmFLineDiscountAmt + Ndx, False, LinesHorizontalOffset)
                        LineDiscountAmtStrAR(Ndx) = Math.Abs(Val(LineDiscountAmtStrAR(Ndx)))
                    Next
                    GetFldIfThere(sDiscountCode, pgmFDiscountCode)
                    ' The discount-by-item array gets 21 slots on first use. Every slot is
                    ' read, made absolute and added to the running DiscountUseItemAmtDbl.
                    If DiscountUseItemAmtStrAR Is Nothing Then ReDim DiscountUseItemAmtStrAR(20)

                    For Ndx = 0 To DiscountUseItemAmtStrAR.Length - 1
                        GetFldIfThere(DiscountUseItemAmtStrAR(Ndx), pgmfDiscountUseItemAmt + Ndx, False, LinesHorizontalOffset)
                        DiscountUseItemAmtStrAR(Ndx) = Math.Abs(Val(DiscountUseItemAmtStrAR(Ndx)))
                        DiscountUseItemAmtDbl += FixVal(DiscountUseItemAmtStrAR(Ndx), bDo, True)
                        ' FixVal reports an invalid number through bDo. The error is shown,
                        ' and the call ends whichever answer is given.
                        If bDo = False Then
                            pOutReason = "Discount by item amount is invalid " & FixVal(DiscountUseItemAmtStrAR(Ndx), False, True)
                            DoErrorsNoReturnStd(pOutReason, "ERROR", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                            If retB = 2 Then
                                GoTo ExitProcessLineItem
                            End If
                            GoTo ExitProcessLineItem
                        End If
                    Next

                    WhereAT = "PI, 2013-11-20 2222 "
                    UseItemType = ""
                    UseOrItemType = -22
                    ' Discount-ID matching runs only when a cart discount ID is configured for
                    ' this store; otherwise control jumps to NotTheIsDiscount.
                    If Len(txtCartDiscountID(ThisStoreNdx).Text) > 0 Then
                        If optCartDiscInItemType(ThisStoreNdx).Checked Then
                            sTemp1 = ItemType
                        ElseIf optCartDiscInItemName(ThisStoreNdx).Checked Then
                            sTemp1 = Item
                        ElseIf optCartDiscInItemDesc(ThisStoreNdx).Checked Then
                            sTemp1 = Desc
                        End If
                        sTemp2 = txtCartDiscountID(ThisStoreNdx).Text

                        Ndx = Len(sTemp1)
                        TNdx = Len(sTemp2)
                        ' Discount-ID matching ignores case unless match-case is ticked.
                        ' "Entire" requires equal text; otherwise containment is enough, e.g.
                        ' ID "COUPON" is found in "COUPON-10".
                        If chkCartDiscountIDMatchCase(ThisStoreNdx).Checked = False Then
                            sTemp1 = UCase(sTemp1)
                            sTemp2 = UCase(sTemp2)
                        End If
                        If chkCartDiscountIDEntire(ThisStoreNdx).Checked Then
                            If sTemp1 = sTemp2 Then ' entire match
                                GoTo DiscountFound
                            End If
                        Else
                            If InStr(sTemp1, sTemp2) > 0 Then ' portion of
                                GoTo DiscountFound
                            End If
                        End If
                    End If
                    GoTo NotTheIsDiscount
' A matched discount line is marked as accounted for. It can move its original item name into the
' description and discount code, and it is then posted under the configured discount item, which
' is also written back to the item field.
DiscountFound:
                    WhereAT = "PI, Its Discount "
                    AlreadyAcc = True

                    If chkCartDiscountPutItemInDesc(ThisStoreNdx).Checked Then
                        sDiscountCode = Item
                        Desc = Item
                        PutFldIfThere(Item, pgmFDesc, LinesHorizontalOffset)
                    End If
                    Item = cboDiscountItem.Text

                    UseItem = Item
                    PutFldIfThere(Item, pgmFInvItem, LinesHorizontalOffset)
NotTheIsDiscount:
                    WhereAT = "PI, Discount Not ItItem "

                    ' An error is raised for a negative quantity outside returns and refund
                    ' deposits, or for any non-numeric quantity. Cancel returns -9999; any
                    ' other answer goes to SkipLineExit and ends the call with -1, not just
                    ' this line.
                    If (Val(QtyStr) < 0 AndAlso UseSalesReceiptType <> ENSalesReceiptType.srtRefundDeposit AndAlso UseSalesReceiptType <> ENSalesReceiptType.srtReturn) OrElse
                        (QtyStr <> "" AndAlso IsNumeric(QtyStr) = False) Then
                        If MyTesting Then
                            Stop
                        End If
                        Msg = "Non-numeric QtyStr"
                        DoErrorsNoReturnStd(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                        If retB = MsgBoxResult.Cancel Then
                            SetCtls(True)
                            lblMsg.Text = "Operation Stopped (Inv Qty)"
                            RetVal = -9999
                            GoTo ExitProcessLineItem
                        End If
                        GoTo SkipLineExit
                    End If

                    D = FixVal(LineAmtStr, False, True)
                    D2 = FixVal(LineAmtStr, False, True)
                    ' D and D2 hold the same converted amount. A blank item with a positive
                    ' amount and quantity gets a substitute: the first "item name if" entry
                    ' when it is a real name, or the line's ALU when that entry is a "--"
                    ' choice mentioning ALU.
                    If Item = "" AndAlso (D > 0 OrElse D2 > 0) AndAlso Val(QtyStr) > 0 Then
                        If ThisItemListID <> "" Then
                            If cboItemNameIf(0).Text.StartsWith("--") = False Then
                                Item = cboItemNameIf(0).Text
                                ThisItemListID = ItemNameIfListID(0)
                            Else
                                If cboItemNameIf(0).Text.Contains("ALU") Then
                                    GetFldIfThere(sTemp1, pgmFALU, False, LinesHorizontalOffset)
                                    If sTemp1 <> "" Then
                                        ' The ALU is first looked up in the loaded item
                                        ' arrays. Only when it is absent is the POS queried by
                                        ' ALU and the result added to the arrays and
                                        ' collection; the ALU becomes the item name either
                                        ' way.
                                        ThisItemNdx = GetThisItemNdx(sTemp1, "", "", False, True, Nothing, "", True, -4, "")
                                        If ThisItemNdx < 0 Then
                                            If QBPOSItemQuerySub(-9999, "", "", "", "", "", "", "", "", "", "", "", "", "", False, True, 100,
                                                    ItemInvRet, Nothing, ItemTypeRet, "", Nothing, False, False, -9999, False, sTemp1, 0,
                                                    ENMatchNumericCriterion.mncEqual, "", "", -4, "", "", "0", "",
                                                    "", "", "", "", "", "", "", False, Nothing, pOutReason) Then
                                                If AddItemToARandCollection(sTemp1, ItemInvRet, ItemTypeRet, -4, True, Nothing, "", pOutReason) = False Then
                                                    Ndx = Ndx
                                                End If
                                            End If
                                        End If
                                        Item = sTemp1
                                    End If
                                End If
                            End If
                        End If
                        UseItem = Item

                        ' The substituted item gets the blank-name item index and is written
                        ' into the item field. The extra item fields 2 through F are emptied
                        ' so they are not combined with it later.
                        ThisItemNdx = ItemIndex4BlankName
                        PutFldIfThere(Item, pgmFInvItem, LinesHorizontalOffset)
                        For Ndx = pgmFInvItem2 To pgmFInvItemF
                            PutFldIfThere("", CShort(Ndx), LinesHorizontalOffset)
                        Next
                    End If

                    WhereAT = "PI, 32323232 A "
                    ' CheckAndUpdateItems can change or create the item. Only a cancel ends
                    ' the call (-999); other failures carry on with this line.
                    If CheckAndUpdateItems(LinesHorizontalOffset, pOutReason) = False Then
                        If retB = 2 Then
                            RetVal = -999
                            GoTo ExitProcessLineItem
                        End If
                    End If

                    ' With no item left, the line is posted description-only at
                    ' DoLineAddComHdr, bypassing fees, the tax item and lookups.
                    If Len(Item) = 0 Then
                        GoTo DoLineAddComHdr
                    End If

                    sTemp1 = DoCartAdjust(CartProfile, QBPOSCommon.PriceDbl)

                    ' Fee columns 0 through 4 are read. Each non-empty fee is rounded and
                    ' negated before being added to dTotalFees, e.g. 1.234 becomes -1.23, and
                    ' the total is kept as text in sLineFeesTotalAmt.
                    For Ndx = 0 To UBound(sLineFeesAmtAR) - 1
                        GetFldIfThere(sLineFeesAmtAR(Ndx), CShort(Ndx + pgmFLineFeeAmt), False, LinesHorizontalOffset)
                        If sLineFeesAmtAR(Ndx) <> "" Then
                            D2 = FixVal(sLineFeesAmtAR(Ndx), False, True)
                            D2 = -Math.Round(D2, 2)
                            dTotalFees += D2
                        End If
                    Next
                    If dTotalFees <> 0 Then
                        sLineFeesTotalAmt = Format(dTotalFees, "0.00")
                    End If

                    ' A line using the cart's shipping item sets the shipping total from its
                    ' amount and is not posted as a sale line. When shipping charges are not
                    ' combined and a ship-method item exists, that item replaces it and is
                    ' written back. Its index then gets the amount as order cost, blank when
                    ' zero.
                    If UCase(Item) = UCase(FormStoresAdvanced.txtCartShippingItem(ThisStoreNdx).Text) Then
                        WhereAT = "PI, 45454 C "
                        dTotalShipping = Val(LineAmtStr)
                        If Not chkCombineShippingCharges.Checked AndAlso UseShipMethodItem <> "" Then
                            sTemp1 = UCase(UseShipMethodItem)
                            ThisItemNdx = -2020
                            Item = UseShipMethodItem
                            UseItem = Item
                            ThisItemNdx = -5152
                            ThisItemNdx = GetThisItemNdx(sTemp1, UseTheSizeForItemName, UseTheAttributeForItemName, False, False, Nothing, "", True, -4, "")
                            If ThisItemNdx > -1 Then
                                ThisItemListID = ItemXListIDAR(ThisItemNdx)
                            End If
                            PutFldIfThere(UseShipMethodItem, pgmFInvItem, LinesHorizontalOffset)
                            For TNdx = pgmFInvItem2 To pgmFInvItemF
                                PutFldIfThere("", CShort(TNdx), LinesHorizontalOffset)
                            Next
                            If ThisItemNdx > -1 Then
                                ItemXOrderCostAR(ThisItemNdx) = LineAmtStr
                                If Val(ItemXOrderCostAR(ThisItemNdx)) = 0 Then
                                    ItemXOrderCostAR(ThisItemNdx) = ""
                                End If
                            End If
                        End If
                        GoTo SkipLine4Purposes
                    End If

                    ' A line using the cart's tax item sets the line tax total from its amount
                    ' and is not posted. For ChannelAdvisors marketplaces listed for tax
                    ' exclusion, IsTaxExcluded is also run.
                    If UCase(Item) = UCase(FormStoresAdvanced.txtCartTaxItem(ThisStoreNdx).Text) Then
                        dTotalTaxSetIn4Line = Val(LineAmtStr)
                        If CartProfile = "ChannelAdvisors" AndAlso TheMarketPlace <> "" AndAlso FormCartDefaults.chkCAMarketPlaceIgnoreTaxFor.Checked AndAlso
                            Trim(FormCartDefaults.txtCAMarketPlaceIgnoreTax.Text) <> "" Then
                            IsTaxExcluded(pOutReason)
                        End If
                        AlreadyAcc = True
                        GoTo SkipLine4Purposes
                    End If

                    WhereAT = "PI, adfdfd  " & ThisItemNdx
                    ' The item index is looked up by name, size and attribute. A stop request
                    ' raised during the lookup clears bStop, sets retB to 2 and returns -331.
                    If ThisItemNdx < 0 Then
                        ThisItemNdx = -1
                        ThisItemNdx = GetThisItemNdx(Item, UseTheSizeForItemName, UseTheAttributeForItemName, False, False, Nothing, "", True, -4, "")
                        Ndx = ThisItemNdx
                        If bStop Then
                            bStop = False
                            retB = 2
                            lblMsg.Text = "STOPPED"
                            RetVal = -331
                            GoTo ExitProcessLineItem
                        End If
                        If Item = cboItemNameIf(0).Text AndAlso ItemNameIfListID(Ndx) <> "" Then
                            Ndx = Ndx
                        End If
                        ' With item queries bypassed, the POS is queried directly, and the
                        ' selected lookup option decides which query argument carries the item
                        ' text. A numeric item with the item-number option is sent as a
                        ' number; a non-numeric one goes in the first-description position. No
                        ' selected option ends the call with a reason.
                        If FormSettingsBase.chkBypassItemQuery.Checked Then
                            If Item <> "" Then
                                bFound = False
                                If optItemNameLookupALU.Checked Then
                                    bFound = QBPOSItemQuerySub(-9999, Item, "", "", "", "", "", "", "", "", "", "", "", "", False, True, 100,
                                            ItemInvRet, Nothing, ENItemType.itInventory, "", cJunk, False, False, -9999, False, "", 0,
                                            ENMatchNumericCriterion.mncEqual, "", "", -4, "", "", "0", "",
                                            "", "", "", "", "", "", "", False, Nothing, "")
                                ElseIf optItemNameLookupItemUPC.Checked Then
                                    bFound = QBPOSItemQuerySub(-9999, "", Item, "", "", "", "", "", "", "", "", "", "", "", False, True, 100,
                                            ItemInvRet, Nothing, ENItemType.itInventory, "", cJunk, False, False, -9999, False, "", 0,
                                            ENMatchNumericCriterion.mncEqual, "", "", -4, "", "", "0", "",
                                            "", "", "", "", "", "", "", False, Nothing, "")
                                ElseIf optItemNameLookupItemDesc1.Checked Then
                                    bFound = QBPOSItemQuerySub(-9999, "", "", Item, "", "", "", "", "", "", "", "", "", "", False, True, 100,
                                            ItemInvRet, Nothing, ENItemType.itInventory, "", cJunk, False, False, -9999, False, "", 0,
                                            ENMatchNumericCriterion.mncEqual, "", "", -4, "", "", "0", "",
                                            "", "", "", "", "", "", "", False, Nothing, "")
                                ElseIf optItemNameLookupItemDesc2.Checked Then
                                    bFound = QBPOSItemQuerySub(-9999, "", "", "", Item, "", "", "", "", "", "", "", "", "", False, True, 100,
                                            ItemInvRet, Nothing, ENItemType.itInventory, "", cJunk, False, False, -9999, False, "", 0,
                                            ENMatchNumericCriterion.mncEqual, "", "", -4, "", "", "0", "",
                                            "", "", "", "", "", "", "", False, Nothing, "")
                                ElseIf optItemNameLookupItemNo.Checked AndAlso IsNumeric(Item) Then
                                    bFound = QBPOSItemQuerySub(CInt(Item), "", "", "", "", "", "", "", "", "", "", "", "", "", False, True, 100,
                                            ItemInvRet, Nothing, ENItemType.itInventory, "", cJunk, False, False, -9999, False, "", 0,
                                            ENMatchNumericCriterion.mncEqual, "", "", -4, "", "", "0", "",
                                            "", "", "", "", "", "", "", False, Nothing, "")
                                ElseIf optItemNameLookupItemNo.Checked AndAlso Not IsNumeric(Item) Then
                                    bFound = QBPOSItemQuerySub(-9999, "", "", Item, "", "", "", "", "", "", "", "", "", "", False, True, 100,
                                            ItemInvRet, Nothing, ENItemType.itInventory, "", cJunk, False, False, -9999, False, "", 0,
                                            ENMatchNumericCriterion.mncEqual, "", "", -4, "", "", "0", "",
                                            "", "", "", "", "", "", "", False, Nothing, "")
                                Else
                                    pOutReason = "Invalid item query option "
                                    GoTo ExitProcessLineItem
                                End If
                                ' A found item is added to the item arrays. On a miss, adding
                                ' is offered when adding or asking is enabled and no index
                                ' exists; a failed add ends the call (-334 on cancel).
                                If bFound Then
                                    If AddItemToAR(Item, Nothing, ItemInvRet, ENItemType.itInventory, False, pOutReason) = False Then
                                        GoTo ExitProcessLineItem
                                    End If
                                Else
                                    If (chkAddItem.Checked OrElse chkItemNotFoundAsk.Checked) AndAlso ThisItemNdx < 0 Then
                                        If PreAddTheItem("", "", "") = False Then
                                            If retB = 2 Then
                                                RetVal = -334
                                                GoTo ExitProcessLineItem
                                            End If
                                            GoTo ExitProcessLineItem
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If

                    ' Make an array to hold all items to be picked from a Vendor
                    sTemp1 = UCase(Item)
                    ' Known items build a pick list for vendor ordering. Names are matched
                    ' case-insensitively, a new entry is appended when none matches, and
                    ' quantities add up: two lines of the same item with 2 and 3 give one
                    ' entry of 5. After an unbroken loop, Ndx equals PicksTempNdx, the next
                    ' free slot.
                    TNdx = -3
                    If ThisItemNdx > -1 Then
                        For Ndx = 0 To PicksTempNdx - 1
                            If sTemp1 = UCase(PicksItemThisOrderTempAR(Ndx)) Then
                                TNdx = Ndx
                                Exit For
                            End If
                        Next
                        If TNdx < 0 Then
                            ' The four pick arrays are parallel and indexed together, so all
                            ' four grow by 100 at the same time.
                            If PicksTempNdx > UBound(PicksQtyThisOrderLngTempAR) Then
                                ReDim Preserve PicksQtyThisOrderLngTempAR(PicksTempNdx + 100)
                                ReDim Preserve PicksPtrToItemXTempAR(PicksTempNdx + 100)
                                ReDim Preserve PicksItemThisOrderTempAR(PicksTempNdx + 100)
                                ReDim Preserve PicksVendorOrderTempAR(PicksTempNdx + 100)
                            End If
                            PicksItemThisOrderTempAR(Ndx) = Item
                            TNdx = Ndx
                            PicksTempNdx = Ndx + 1
                        End If
                        PicksQtyThisOrderLngTempAR(TNdx) = PicksQtyThisOrderLngTempAR(Ndx) + Val(QtyStr)
                        PicksVendorOrderTempAR(TNdx) = ItemXVendorAR(ThisItemNdx)
                        PicksPtrToItemXTempAR(TNdx) = ThisItemNdx
                    End If

                    ' An unknown item is replaced when an unknown-name substitute is
                    ' configured. It gets the unknown-name index, and the substitute name in
                    ' sTemp1 is written to the item field with the extra item fields emptied.
                    ' The substitution is logged as INFO.
                    If cboItemNameIf(1).Text <> "" AndAlso ThisItemNdx < 0 Then
                        sTemp1 = cboItemNameIf(1).Text
                        ThisItemNdx = ItemIndex4UnknownName
                        PutFldIfThere(sTemp1, pgmFInvItem, LinesHorizontalOffset)
                        For Ndx = pgmFInvItem2 To pgmFInvItemF
                            PutFldIfThere("", CShort(Ndx), LinesHorizontalOffset)
                        Next
                        If Len(sTemp1) > 0 Then sTemp2 = sTemp2 & ":" & sTemp1
                        Msg = tDocNum & vbTab & "Item " & Item & " Not found(2) substituting " & cboItemNameIf(1).Text & vbTab & vbTab & vbTab & vbTab
                        WriteLog("INFO" & vbTab & Item & vbTab & Msg)
                        Item = sTemp1
                        UseItem = Item
                    End If

                    WhereAT = "PI - Prodamt "
                    ' The line amount is added to the order total before line discounts are
                    ' subtracted below.
                    D2 = Val(LineAmtStr)
                    dTotalOrderAmt += D2

                    WhereAT = "Check Items"
                    ' Outside bypass mode, a still-unknown item may be added through
                    ' PreAddTheItem. Only a cancel ends the call (-9393).
                    If (chkAddItem.Checked OrElse chkItemNotFoundAsk.Checked) AndAlso ThisItemNdx < 0 AndAlso Not FormSettingsBase.chkBypassItemQuery.Checked Then
                        If PreAddTheItem("", "", "") = False Then  ' call QBPOS add item
                            If retB = 2 Then
                                RetVal = -9393
                                GoTo ExitProcessLineItem
                            End If
                        End If
                    End If

                    sTemp1 = "" : sTemp2 = "" : sTemp3 = ""
                    WhereAT = "After Items 333"
                    If ThisItemNdx > -1 Then
                        WhereAT = "Pit 222555"
                        ' Item groups can hold items and discounts, and this flag is passed to
                        ' LineAddComHdr when posting.
                        If ItemXTypeAR(ThisItemNdx) = ENItemType.itGroup Then ' Item Group (can hold items and discounts)
                            WhereAT = "Pit 222556"
                            bIsItemGroup = True
                        End If
                    End If
                    ' Item-name customization rules rewrite the item from size, attribute and
                    ' quantity. An empty or "---" result stops the call only on cancel.
                    If thisPV >= 7 AndAlso FormSettings.cboItemNameCustomization.Text <> "" Then
                        Item = FormSettings.DoItemCustomizations(Item, TheSize, TheAttribute, QtyStr, sTemp3)
                        If Item = "" OrElse Item.StartsWith("---") Then
                            If retB = 2 Then
                                GoTo ExitProcessLineItem
                            End If
                        End If
                    End If

                    ' The line tax is saved before SetTaxStuff("L") applies line-level tax
                    ' settings. When the POS calculates tax, a sales-tax item line returns 1
                    ' and ends the call without posting.
                    dOrigTotalTax = dTotalTaxSetIn4Line
                    SetTaxStuff("L") ' line (not order)
                    If FormSettings.optTaxLetQBCalculate.Checked OrElse
                        FormSettings.optTaxLetQBCalculateCheckChange.Checked OrElse
                        FormSettings.optTaxLetQBCalculateCheckWarning.Checked Then
                        If bItemIsSalesTax = True Then
                            GoTo SalesTaxLineExit
                        End If
                    End If

                    ' This block runs on the first transaction line when there is a gift
                    ' message and a non-empty prefix. A gift-message header line is posted
                    ' before the item, then txtGiftMsgPreTxtBlanks − 1 blank lines (3 gives
                    ' 2); the message text is only built when that count is 0.
                    ' txtGiftMsgBlanksB4Aft blank lines follow.
                    If FormSettings.optGiftMsgDescFirst.Checked AndAlso GiftMsg <> "" AndAlso pTrnsLineCnt = 1 Then
                        WhereAT = "444444444444 Gift Msg"
                        If FormSettings.txtGiftMsg.Text <> "" Then ' There has to be something in the prefix text for this option to work
                            ItemN = FormSettings.txtGiftMsg.Text
                            If Val(FormSettings.txtGiftMsgPreTxtBlanks.Text) = 0 Then
                                sTemp1 = ItemN & " " & GiftMsg
                            End If
                            If LineAddComHdr(True, ShipMethod, False, sMemo, ARAccnt, "", sTemp1, "", True, LinesHorizontalOffset, "", Associate, "", "") = False Then
                                If retB = 2 Then
                                    RetVal = -9191
                                    GoTo ExitProcessLineItem
                                End If
                            End If
                            iAddedLines += 1
                            For Ndx = 1 To Val(FormSettings.txtGiftMsgPreTxtBlanks.Text) - 1
                                LineAdd("", "", "", "", "", "", "", True, "", "", "", "", "", "", False, "", "", "", ARAccnt, "", "", "", True, "")
                                iAddedLines += 1
                            Next
                        End If
                        For Ndx = 1 To Val(FormSettings.txtGiftMsgBlanksB4Aft.Text)
                            LineAdd("", "", "", "", "", "", "", True, "", "", "", "", "", "", False, "", "", "", ARAccnt, "", "", "", True, "")
                            iAddedLines += 1
                        Next
                    End If
                    bHasLineDisc = False

                    WhereAT = "444444444444 Aft Gift"

                    ' Combined line discounts are summed into dTotalDiscount. A "%" option
                    ' makes the amount a percentage of the line amount, so 10 on 45.00 gives
                    ' 4.50; otherwise the amount is taken as is.
                    If chkCombineLineDiscounts.Checked Then
                        For Ndx = 0 To UBound(LineDiscountCodeAR)
                            D = 0 ' "%" sign indicates percent
                            sTemp4 = GetOptIfThere(CShort(pgmFLineDiscountAmt + Ndx))
                            If sTemp4 = "%" Then
                                D = Math.Round((Val(LineDiscountAmtStrAR(Ndx)) * 0.01 * LineAmtDbl), 2)
                            Else
                                D = Val(LineDiscountAmtStrAR(Ndx))
                            End If
                            dTotalDiscount += D
                        Next
                        sTotalDiscount = Format(dTotalDiscount, "0.00")
                    Else
                        ' Any non-zero separate line discount slot sets bHasLineDisc. The
                        ' discount lines themselves, which reduce the order total, are posted
                        ' after the item line, further down.
                        For Ndx = 0 To UBound(LineDiscountAmtStrAR)
                            sTemp1 = LineDiscountAmtStrAR(Ndx)
                            sTemp2 = LineDiscountCodeAR(Ndx)
                            D = 0
                            sTemp4 = GetOptIfThere(CShort(pgmFLineDiscountAmt + Ndx))
                            D = FixVal(sTemp1, False, True)
                            If (sTemp4 = "%" OrElse Strings.Right(sTemp1, 1) = "%") AndAlso sTemp1 <> "" Then
                                D = Math.Round(Val(CStr(LineAmtDbl)) * Val(Replace(sTemp1, "%", "")) * 0.01, 2)
                            End If
                            If Val(sTemp1) <> 0 Then
                                sDiscItem = cboLineDiscountItem.Text
                                TNdx = ThisItemNdx
                                If sTemp4 = "" AndAlso Val(sTemp1) > 0 Then
                                    sTemp1 = Format(-Val(sTemp1), FormatAmt)
                                End If
                                bHasLineDisc = True
                            End If
                        Next
                    End If

                    ' When fees are present but no journal, item or fee-item setting applies,
                    ' a warning is raised for each non-zero fee. Cancel returns -3991; other
                    ' answers continue.
                    If sLineFeesTotalAmt <> "" AndAlso Not chkFeesAreJournals.Checked AndAlso Not chkFeesAreItems.Checked AndAlso cboItemFees.Text = "" Then
                        For Ndx = 0 To UBound(sLineFeesAmtAR) - 1
                            D = FixVal(sLineFeesAmtAR(Ndx), False, True)
                            sTemp2 = ""
                            If D <> 0 Then
                                If cboItemFees.Text = "" Then
                                    Msg = "There are fees but no fee item"
                                    DoErrorsNoReturnStd(Msg, "WARNING", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                                    If retB = MsgBoxResult.Cancel Then
                                        lblMsg.Text = "Operation canceled (PLI3990)"
                                        RetVal = -3991
                                        GoTo ExitProcessLineItem
                                    End If
                                Else
                                    If LineAdd(useCustNm, "", cboItemFees.Text, "", sLineFeesAmtAR(Ndx), "", sTemp2, True, UseShipMethodItem, "", "", "", "", "", False, "", "", "", ARAccnt, "", "", "", True, pOutReason) = False Then
                                        GoTo ExitProcessLineItem
                                    End If
                                End If
                            End If
                        Next
                    End If

                    ' Item custom fields 1 to 9 are paired by position with the configured
                    ' names and stored as name, tab, value, tab at the running custom-field
                    ' index. The loop stops at the end of either array, and values are stored
                    ' only when line descriptions are supported.
                    TNdx = 0
                    For Ndx = pgmFCustomFldItem01 To pgmFCustomFldItem09
                        GetFldIfThere(sTemp1, CShort(Ndx), False, LinesHorizontalOffset)
                        If TNdx > UBound(CustomFldNames4ItemsCboAR) Then Exit For
                        If TNdx > UBound(CFData1PerLineAR) Then Exit For
                        If sTemp1 <> "" AndAlso CustomFldNames4ItemsCboAR(TNdx) <> "" Then
                            If Not bQBLineDEsNotSupported Then
                                CFData1PerLineAR(CInt(CFLine1PerNdx)) = CustomFldNames4ItemsCboAR(TNdx) & vbTab & sTemp1 & vbTab
                                CFLine1PerNdx += 1
                            End If
                        End If
                        TNdx += 1
                    Next
                    WhereAT = "Pit Do Line Add Com Hdr"
                End If

' Amazon settlement version 2 tax lines are not posted here, because they were already added to
' the tax total above.
DoLineAddComHdr:
                sTemp1 = B4Dlm(cboARAccnt.Text, Nothing, "")
                bItemCheck = False
                bBlankItem = False
                If ItIsTax AndAlso CartProfile = "AmazonSettlement" AndAlso ThisStoreVersion = "2" Then
                    Item = ""
                Else
                    If isStoreComponentsSupported Then
                        ' Component-capable stores set the component price from the line
                        ' amount strings and number before posting.
                        ItemComponentSetPrice(LineAmtStr, LineAmtDbl, LineAmtStrSave)
                    End If
                    If Item = "" Then
                        bBlankItem = True
                    End If
                    ' Posts the line, marked blank when no item is left. On failure, a cancel
                    ' returns -2134. A SkipOrder value, or a reason containing " skip " and "
                    ' order", returns 1 so the order can be skipped; other failures continue.
                    If LineAddComHdr(True, ShipMethod, bIsItemGroup, sMemo, ARAccnt, "", Desc, "", bBlankItem, LinesHorizontalOffset, "", Associate, "", pOutReason) = False Then
                        If retB = 2 Then
                            RetVal = -2134
                            GoTo ExitProcessLineItem
                        End If
                        If pOutReason <> "" Then
                            sTemp1 = pOutReason.ToLower()
                            If SkipOrder <> "" OrElse (sTemp1.Contains(" skip ") AndAlso sTemp1.Contains(" order")) Then
                                RetVal = 1
                                GoTo ExitProcessLineItem
                            End If
                        End If
                    Else
                        iAddedLines += 1
                    End If
                    ' Each non-zero line discount is posted as its own line with the
                    ' line-discount item, right after the item line. A plain positive amount
                    ' is negated with FormatAmt, and any option sign such as "%" is appended
                    ' to the amount text. The description joins the discount item's Desc2 with
                    ' the discount code.
                    If bHasLineDisc Then
                        For Ndx = 0 To UBound(LineDiscountAmtStrAR)
                            sTemp1 = LineDiscountAmtStrAR(Ndx)
                            sTemp2 = LineDiscountCodeAR(Ndx)
                            D = 0
                            sTemp4 = GetOptIfThere(CShort(pgmFLineDiscountAmt + Ndx))
                            D = FixVal(sTemp1, False, True)
                            If (sTemp4 = "%" OrElse Strings.Right(sTemp1, 1) = "%") AndAlso sTemp1 <> "" Then
                                D = Math.Round(Val(CStr(LineAmtDbl)) * Val(Replace(sTemp1, "%", "")) * 0.01, 2)
                            End If
                            dTotalOrderAmt -= D
                            If Val(sTemp1) <> 0 Then
                                sDiscItem = cboLineDiscountItem.Text
                                TNdx = ThisItemNdx
                                ' ThisItemNdx is overwritten while the discount line is added
                                ' and restored afterwards, so the item's index is still there
                                ' for the back-order check below.
                                ThisItemNdx = -3331
                                If sTemp4 = "" AndAlso Val(sTemp1) > 0 Then
                                    sTemp1 = Format(-Val(sTemp1), FormatAmt)
                                End If
                                QBPOSGetVal(ItemLineDiscountRet.Desc2, sTemp3, False, False)
                                If LineAdd(useCustNm, "", sDiscItem, "", sTemp1 & sTemp4, "", Trim(sTemp3 & " " & sTemp2), True, UseShipMethodItem, "", "", "", "", "", False, "", "", "", ARAccnt, "", "", TheItemLineDiscountListID, True, pOutReason) = False Then
                                    If retB = 2 Then
                                        GoTo ExitProcessLineItem
                                    End If
                                End If
                                ThisItemNdx = TNdx
                            End If
                        Next
                    End If
                End If

' Lines that were only totalled, not posted, also arrive here. If no shipping total exists yet, it
' becomes line shipping + by-order-size + extra, e.g. 4 + 2 + 1 = 7. After that, only the line
' shipping amount is added, so a next line with 4 makes 11.
SkipLine4Purposes:
                WhereAT = "After Items 333XX"
                GetFldIfThere(sLineShipAmt, pgmFLineShippingAmt, False, LinesHorizontalOffset)
                GetFldIfThere(sLineShipExtra, pgmFLineShipMethodExtra, False, LinesHorizontalOffset)
                GetFldIfThere(sLineShipByOrderSize, pgmFLineShipByOrderSize, False, LinesHorizontalOffset)
                WhereAT = "After Items 333YY"

                If dTotalShipping = 0 Then
                    dTotalShipping = Val(sLineShipAmt) + Val(sLineShipByOrderSize) + Val(sLineShipExtra)
                Else
                    dTotalShipping += Val(sLineShipAmt)
                End If

                WhereAT = "444444444444"
                ' Lines without a resolved item index count as already accounted. So only
                ' known items that were not discount or tax lines run the back-order check.
                If ThisItemNdx >= 0 Then
                Else
                    AlreadyAcc = True
                End If
                If Item <> "" AndAlso AlreadyAcc = False Then
                    ' see if any backordered line item to add from later orders to current sales receipt
                    If My.Forms.frmPurchases.DoPurchaseOrderLineItem() = False Then
                        If retB = 2 Then
                            RetVal = -9993
                            GoTo ExitProcessLineItem
                        End If
                    End If
                End If
                Ndx = Ndx

NextpCnt:
                ' Layouts with no field count per line process exactly one line. Skipped lines
                ' also arrive here, so the custom-field index and the line count advance for
                ' them too.
                If LinesHorizonalFldsCnt = 0 Then Exit Do
                CFLine1PerNdx += 1
                CheckDesignerStud("Process Line Item Next Item ")
                LinesHorizontalCnt += 1
            Loop While LinesHorizontalCnt <= 999

            ' With store option 5, each non-empty item-option field OP1 through OP16 is posted as its
            ' own zero-priced line, looked up by name in the line's department. A missing
            ' option prompts the user, and a cancel ends the call. The quantity is QtyStr from
            ' the last line processed.
            If My.Forms.frmStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(5) Then
                ThisItemListID = ""
                AlreadyAcc = False
                For Ndx = 0 To (pgmFItemOP16 - pgmFItemOP1)
                    GetFldIfThere(sTemp1, CShort(Ndx + pgmFItemOP1))
                    If sTemp1 = "" Then Continue For
                    sTemp2 = "0"
                    ThisItemListID = GetItemNdxAndListIDItemQuery(sTemp1, DepartmentListID)
                    If ThisItemListID = "" Then
                        Msg = "Item Option " & sTemp1 & " was not found "
                        DoErrorsNoReturnStdCancel(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                        If retB = MsgBoxResult.Cancel Then
                            lblMsg.Text = "Canceled (PLI05048)"
                            GoTo ExitProcessLineItem
                        End If
                    Else
                        If LineAdd("", "", sTemp1, QtyStr, sTemp2, "", "", True, "", "", "", "", "", "", False, "", "", "", "", ThisItemListID, "", "", True, "") = False Then
                            Ndx = Ndx
                        End If
                    End If
                Next
            End If

            RetVal = 0
        Catch ex As Exception
            pOutReason = "Process Line Item Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then
                pOutReason = pOutReason & " " & ex.InnerException.Message
            End If
            If MyTesting Then
                Stop
            End If
            DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try

' All exits pass through here. The labels after Return are only reached by GoTo, and each sets its
' code before jumping back.
ExitProcessLineItem:
        CheckDesignerStud("Process Line Item Exit")
        fnDebug("Process Line Item Exit " & RetVal & " " & pOutReason & " item=" & Item)
        Return RetVal

' A sales-tax line left to the POS to calculate returns 1 and ends the call.
SalesTaxLineExit:
        RetVal = 1
        GoTo ExitProcessLineItem

' Returns -1, which ends processing of the rest of this record's lines.
SkipLineExit:
        RetVal = -1
        GoTo ExitProcessLineItem
    End Function
End Class
