Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Drives the whole import for the current store. It reads one record per pass of a single
    ''' Do loop, holding the current row in CommonM.Flds and the next row in CommonM.nxtFlds.
    ''' For each row it runs the skip checks, the duplicate-order check, customer resolution,
    ''' paid status, the line item and the extra charge lines. It then compares the current row
    ''' with the next one and calls DoTheBreak to post the accumulated transaction. It returns
    ''' True only when the loop ends normally, or in one case of the multiple-customer prompt.
    ''' Every other early exit jumps to Done with ReturnTrue still False, and pOutReason
    ''' explains why.
    ''' </summary>
    Public Function ProcessIt(ByRef pThisCartCopyPrev As Boolean, Optional ByRef pOutReason As String = "") As Boolean
        Dim ReturnTrue As Boolean, SkipCustLookup As Boolean, DynamicTrnsSkipRec As Boolean, DynamicTrnsAction As String = ""
        Dim BreakOk As Boolean, DidTheBreak As Boolean, SkippingSubOrder As Boolean
        Dim qbpRes As Object = Nothing, sOrderQueryStr As String = Nothing
        Dim gRefNoStr As String = Nothing, ThisListGiftCertRef As String = Nothing, ThisListGiftCertificatePayment As String = Nothing
        Dim FoundCustRet As Interop.qbposfc4.ICustomerRet = Nothing
        Dim IsPaidStr As String = Nothing, sPhoneClean As String = Nothing
        Dim i As Short = 0, i2 As Short = 0, j As Short = 0
        Dim s As String = "", t As String = "", sWork As String = "", sFldA As String = "", sFldB As String = "", sFldC As String = "", sFldD As String = ""

        ' The pick arrays are cleared at the start of each run so that nothing from an earlier
        ' import is carried over. Each array gets 101 slots (index 0 to 100), and the index
        ' restarts at 0. The Temp arrays are kept in step with the main ones, so both sets are
        ' resized the same way.
        aaaBase.PicksNdx = 0
        ReDim aaaBase.PicksQtyThisOrderLngAR(aaaBase.PicksNdx + 100)
        ReDim aaaBase.PicksPtrToItemXAR(aaaBase.PicksNdx + 100)
        ReDim aaaBase.PicksItemThisOrderAR(aaaBase.PicksNdx + 100)
        ReDim aaaBase.PicksVendorOrderAR(aaaBase.PicksNdx + 100)

        aaaBase.PicksTempNdx = 0
        ReDim aaaBase.PicksQtyThisOrderLngTempAR(aaaBase.PicksTempNdx + 100)
        ReDim aaaBase.PicksPtrToItemXTempAR(aaaBase.PicksTempNdx + 100)
        ReDim aaaBase.PicksItemThisOrderTempAR(aaaBase.PicksTempNdx + 100)
        ReDim aaaBase.PicksVendorOrderTempAR(aaaBase.PicksTempNdx + 100)

        Dim TestStr As String
        Dim CartAmazonFilterFulFil() As String, CartAmazonFilters() As String
        Dim MyCust As Collection, QBEmail As String = "", QBPhone As String, QBPhonesAR() As String = Nothing, QBCompany As String = "", QBLastName As String = "", QBFirstName As String = ""

        CommonM.fnDebug("Process It Entered " & pThisCartCopyPrev, 5, False, True, True, False, False, 100000, 10000000)

        CheckDesignerStud("Process it Entry ", True, "")
        ' Looks up the interface index again rather than trusting the value already stored.
        ' Any message from the lookup ends up in pOutReason, which the caller also reads when
        ' the method returns.
        aaaBase.ThisInterfaceNdx = aaaBase.GetInterfaceNdx("", -3, pOutReason) 'should be the current but this will get it anyways
        QBPOSCommon.Doing = ""
        aaaBase.UseSalesReceiptType = Nothing 'only THIS varible has to be set before this must clear it , now to defualt setting
        ' Resets the payment amount and the two end-of-data flags. EofSwt must start as False,
        ' or the loop below would exit after its first pass.
        PaymentAmtStr = "" : PaymentAmtDbl = 0 : CommonM.SysFileNoMoreData = False : EofSwt = False : aaaBase.UsePaymentAmtStr = ""

        GetFldIfThere(s, pgmFIsComponent, False, 0, aaaBase.isStoreComponentsSupported, Nothing, True)

        ' Used only for the AmazonSettlement profile with store version "2". The text of each
        ' filter combo box is split on commas and all the pieces are placed in one flat array,
        ' with empty pieces dropped. Example: boxes holding "A,B" and "," give the array
        ' ("A","B"). The array starts with room for 101 values. It is then trimmed to the
        ' count found, so no values leaves a zero-length array, because ReDim to -1 is
        ' allowed.
        If aaaBase.CartProfile = "AmazonSettlement" AndAlso aaaBase.ThisStoreVersion = "2" Then
            ReDim CartAmazonFilterFulFil(100)
            ReDim CartAmazonFilters(100)
            j = 0
            For Each CBO In aaaBase.FormCartDefaults.cboCartAmazonFilterFulFil
                Dim FilterArThis() As String
                FilterArThis = Split(CBO.Text, ",")
                For i = 0 To FilterArThis.Length - 1
                    If FilterArThis(i) = "" Then Continue For
                    CartAmazonFilterFulFil(j) = FilterArThis(i)
                    j += 1
                Next
            Next
            ReDim Preserve CartAmazonFilterFulFil(j - 1)

            j = 0
            For Each CBO In aaaBase.FormCartDefaults.cboCartAmazonFilterTypes
                Dim FilterArThis() As String
                FilterArThis = Split(CBO.Text, ",")
                For i = 0 To FilterArThis.Length - 1
                    If FilterArThis(i) = "" Then Continue For
                    CartAmazonFilters(j) = FilterArThis(i)
                    j += 1
                Next
            Next
            ReDim Preserve CartAmazonFilters(j - 1)
        End If

        ' Six fee slots (index 0 to 5) are prepared for this run's line fees. TransDblsAR is
        ' cut back to a single element.
        ReDim sLineFeesAmtAR(5)
        ReDim aaaBase.TransDblsAR(0)
        aaaBase.UseClass = ""
        ' The class is taken from the current store's combo box only when a store is selected.
        ' An index of -1 or lower leaves UseClass empty.
        If aaaBase.ThisStoreNdx > -1 Then aaaBase.UseClass = cboClass(aaaBase.ThisStoreNdx).Text

        aaaBase.ARAccnt = ""
        aaaBase.SpecTaxAmtDbl = 0 : aaaBase.SpecLineAmtNewDbl = 0 : aaaBase.SpecFutureAmtsDbl = 0 : aaaBase.Spec1StItemAmtDbl = 0
        aaaBase.UseCustomerTerms = ""
        UseCustomerType = ""

        ' Handles the setting that posts every order to one fixed customer. The first time,
        ' that customer is queried in QBPOS by name, and its ListID and record are cached in
        ' Cust1ListID and Cust1Ret for all later rows. If the query fails, an error is shown
        ' and the method ends through Done, returning False.
        Cust1Name = cboCustNoName(aaaBase.ThisStoreNdx).Text
        If Cust1ListID = "" AndAlso optCust1Name(aaaBase.ThisStoreNdx).Checked AndAlso Cust1Name <> "" Then
            If Not QBPOSCommon.QBPOSCustomerQuerySub(Cust1Name, "", "", False, Nothing, "", "", "", True, 300, Nothing, False, "", False, Cust1ListID, "", Cust1Ret, "", False, "ListID,TimeCreated,TimeModified,EditSequence,Name,FullName,IsActive,ParentRef,Sublevel,IsAcceptingChecks,IsUsingCharngeAccount,IsUsingQithQB,CustomerDiscType,CustomerDiscPercent,CompanyName,Salutation,FirstName,MiddleName,LastName,Suffix,BillAddress,BillAddressBlock,PrintAs,Phone,Phone2,Phone3,Phone4,Fax,Email,Contact,AltContact,CustomerType,PriceLevelNumber,StoreExchangeStatus,TaxCategory,SalesRepRef,Balance,TotalBalance,SalesTaxCodeRef,ItemSalesTaxRef,SalesTaxCountry,ResaleNumber,AccountBalance,AccountNumber,AccountLimit,PreferredPaymentMethodRef,CreditCardInfo,JobStatus,JobStartDate,JobProjectedEndDate,JobEndDate,JobDesc,JobTypeRef,Notes,IsStatementWithParent,DeliveryMethod,PriceLevelRef,DataExtRet", "", "", Nothing, "", "", False, "") Then
                CommonM.Msg = "1 Customer not found " & Cust1Name & " in QuickBooks Point Of Sale®"
                pOutReason = CommonM.Msg
                ErrorLogHandling.DoErrorsNoReturn(CommonM.Msg, "ERROR" & vbTab & CommonM.Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                GoTo Done
            End If
        ElseIf Cust1ListID <> "" AndAlso optCust1Name(aaaBase.ThisStoreNdx).Checked AndAlso Cust1Name <> "" Then
            ' The ListID is already cached from an earlier pass, so it is reused without
            ' another query.
            aaaBase.ThisCustomerListID = Cust1ListID
        End If

        ' Clears any SDK requests still queued from an earlier run before new ones are built.
        ' It also resets the customer record and the fee total used for the journal entry.
        RequestMsgSet.ClearRequests() : CustomerRet = Nothing : dTotalFeesForJE = 0

        Try
            AmtStr = "" : aaaBase.SpecialProcess = "" : mUseCustNm = "" : sMemo = "" : LineAmtStr = "" : SaveRec = "" : MainUseFirstName = "" : nDocNumRaw = "" : tDocNumRaw = "" : nOrderID = "" : tOrderID = "" : LineAmtDbl = 0 : aaaBase.SkipName = "" : aaaBase.SkipOrder = ""
            ' With the order number limits empty and the date limits set to DateNil, the range
            ' skip checks inside the loop let every record through unless these values are set
            ' again.
            SkipOrderNoFrom = "" : SkipOrderNoTo = "" : SkipOrderFromDate = CommonM.DateNil : SkipOrderToDate = CommonM.DateNil

            CommonM.fnDebug("Process Trns Entered " & pThisCartCopyPrev, 5, False, True, True, False, False, 100000, 10000000)

            aaaBase.LinesHorizonalFldsCnt = 0
            aaaBase.LinesHorizonalStart = 0
            ' Horizontal line items start at the column mapped to Items Start, or at column 0
            ' when that field is not mapped (its index is -1).
            If TheNdxAR(pgmFItemsStart) > -1 Then aaaBase.LinesHorizonalStart = TheNdxAR(pgmFItemsStart)
            ' When a horizontal-line-fields mapping exists, its text becomes the field count
            ' through Val. Example: "3" gives 3, and text that does not start with a digit
            ' gives 0. When there is no mapping, the count stays 0.
            If Not GetOthMapNm(PgmNamesAR(pgmFHorizontalLineFlds), PgmMapNmAR, othMapNmAR, i, aaaBase.LinesHorFldsStr, True) Then
                i = i
            Else
                aaaBase.LinesHorizonalFldsCnt = CShort(Val(aaaBase.LinesHorFldsStr))
            End If

            ' The three parallel order tracking arrays (IDs, imported flags, TxnIDs) are reset
            ' to 101 slots with the count at 0.
            aaaBase.OrderIDCnt = 0
            ReDim aaaBase.OrderIDAR(aaaBase.OrderIDCnt + 100)
            ReDim aaaBase.OrderIDImportedAR(aaaBase.OrderIDCnt + 100)
            ReDim aaaBase.OrderIDTxnIDAR(aaaBase.OrderIDCnt + 100)
            aaaBase.useSAddr1NotUsedAlwaysNil = "" : aaaBase.useBAddr1 = "" : aaaBase.sLastOrder = "" : aaaBase.sLastOrderID = "" : aaaBase.bPrefAddedFlds = False : aaaBase.bPrefAddedNxtFlds = False

            CommonM.WhereAT = "Starting PI" : aaaBase.DidShipAppend = False : aaaBase.iAddedLines = 0
            ' saveAR is resized using the previous run's saveNdx before that index is reset to
            ' 0. Inside the loop it grows by one slot whenever it fills up.
            ReDim aaaBase.saveAR(aaaBase.saveNdx + 1) : aaaBase.saveNdx = 0 : SaveRec = "" : aaaBase.SkipName = ""

            aaaBase.useItemDiscount = cboDiscountItem.Text
            aaaBase.UseShipMethodItem = cboItemShipping.Text

            aaaBase.ARAccnt = aaaBase.B4Dlm(cboARAccnt.Text, Nothing, "")
            aaaBase.RefNoBaseLng = 0
            ' Sets the base reference number from the DocNum option. The first character is
            ' always taken as the sign position and is dropped. Example: "-100" gives -100 and
            ' "+100" gives 100. A DocNum option with no text leaves the base at 0.
            If Not aaaBase.bDownloadItemsOnly Then
                i = 1 : t = ""
                If UBound(OthOptsAR) > 0 Then
                    If Len(OthOptsAR(pgmFDocNum)) <> 0 Then
                        aaaBase.RefNoBaseLng = CInt(CommonM.FixVal(Mid(OthOptsAR(pgmFDocNum), 2), False, True))
                    End If
                    If Strings.Left(OthOptsAR(pgmFDocNum), 1) = "-" Then i = -1
                    aaaBase.RefNoBaseLng = i * aaaBase.RefNoBaseLng
                End If
            End If

            ' Builds the list of payment methods that must not be marked paid. The text is
            ' split on commas and each entry is trimmed. Example: "COD, Check" gives
            ' ("COD","Check"). Empty entries are skipped later when the list is searched.
            aaaBase.PaymentMethodsDontPayAR = Split(aaaBase.FormSettings.txtPaymentMethodDontIf.Text, ",")
            aaaBase.PaymentMethodDontNdx = UBound(aaaBase.PaymentMethodsDontPayAR)
            For i = 0 To aaaBase.PaymentMethodDontNdx
                aaaBase.PaymentMethodsDontPayAR(i) = Trim(aaaBase.PaymentMethodsDontPayAR(i))
            Next

            ' Sets the default tax category to the non-taxable item setting. Customer lookups
            ' further down clear it and may replace it with the customer's own category.
            Taxes.UseTaxCategory = aaaBase.FormSettings.cboNonTaxItem.Text 'not set yet, depts on detection below

            ' Counts the passes through the loop. ProcessLineItem receives this count with
            ' every record.
            Dim NdxLastDLMThisRec As Integer = 0
            ' Cleared once before the loop. The duplicate-order check inside the loop sets it
            ' on its first pass and runs only while it is False.
            DupOrderChecked = False
            dTotalFees = 0 : sTotalFees = ""

            NdxLastDLMThisRec = 0 : TrnsRecCnt = 0 : CommonM.TheDateDt = Nothing

            ' Each pass handles one record. CommonM.Flds is the current row and
            ' CommonM.nxtFlds is the row that follows it. Reading the next row ahead is what
            ' lets the break logic at Skip3Rec see when an order ends and post it.
            Do
                SkippingSubOrder = False

                ' These per-order flags are cleared on every pass, so each record starts with
                ' no charge, discount or payment marked.
                aaaBase.OrderHasCharge = False : aaaBase.OrderHasDiscount = False : aaaBase.OrderHasPayment = False : aaaBase.OrderPaymentOnly = False : aaaBase.OrderDiscountOnly = False

                ' Simplifies to: the clipboard setting is disabled, OR stop-on-none is
                ' selected, OR the clipboard was already disabled. Once it becomes True during
                ' a run it stays True.
                aaaBase.bClipBoardDisabled = Not (Not aaaBase.FormSettings.chkClipboardDisabled.Checked AndAlso Not optStopOnNone.Checked) OrElse aaaBase.bClipBoardDisabled
                NdxLastDLMThisRec += 1

                ' Reads the name from the look-ahead row before DoNamesConform and
                ' DoCartRecAdjustsments make their changes to the fields.
                GetIfThere(nName, TheNdxAR, pgmFName, CommonM.nxtFlds, False, 0, True, False, True)

                aaaBase.DoNamesConform(CommonM.nxtFlds)

                DoCartRecAdjustsments()

                ' For Amazon carts, a following row can carry the same document number but no
                ' name. At this point tDocNum and tName still hold the previous pass's values.
                ' The copy only happens when the copy-to-previous field is mapped.
                If (aaaBase.FormMain.cboCart(aaaBase.ThisStoreNdx).Text = "Amazon{API}" OrElse aaaBase.FormMain.cboCart(aaaBase.ThisStoreNdx).Text = "Amazon" OrElse aaaBase.CartProfile = "Amazon") AndAlso
                        tDocNum = nDocNumRaw AndAlso tName <> "" AndAlso nName = "" AndAlso TheNdxAR(pgmFCopyToPrevIfThere) > 0 Then  '20180518 we got next shipping address lines on another row
                    s = "" : GetFldIfThere(s, pgmFCopyToPrevIfThere, False, 0, False, Nothing, True) : GetFldIfThere(t, pgmFCopyToPrevIfThere, False, 0, False, CommonM.nxtFlds, True)
                    GetFldIfThere(sFldA, pgmFInvItem, False, 0, False, Nothing, True) : GetFldIfThere(sFldB, pgmFInvItem, False, 0, False, CommonM.nxtFlds, True)
                    ' Copies data up from the look-ahead row in two cases. The first is when
                    ' the current copy field is zero and the next row's copy field is
                    ' non-zero. The second is when the current row has an item and the next
                    ' row has none.
                    If Val(s) = 0 AndAlso Val(t) <> 0 OrElse (sFldA <> "" AndAlso sFldB = "") Then '20200520 ship date adding line if next flds has shipdate same line but added item only in "first" record
                        CommonM.fnDebug("Process it - Amazon Copy to Prev rec#=" & CommonM.InCntWorkingOn, 5, False, True, True, False, False, 100000, 10000000)
                        i2 = TheNdxAR(pgmFCopyToPrevIfThere)
                        ' Copies two neighbouring columns, starting at the copy-to-previous
                        ' index, from the next row into the current row. It then blanks every
                        ' look-ahead column while keeping the array's size.
                        CommonM.Flds(i2) = CommonM.nxtFlds(i2) : i2 += 1 : CommonM.Flds(i2) = CommonM.nxtFlds(i2) : ReDim CommonM.nxtFlds(UBound(CommonM.nxtFlds))
                    End If
                End If

                ' Moves the input on to the next record. An empty result with retB 2 (Cancel)
                ' stops the import.
                s = GetRec(pThisCartCopyPrev, False, "", "")
                If s = "" AndAlso CommonM.retB = 2 Then GoTo Done

                ' The report ID is looked for only in the first few records (InCntWorkingOn
                ' below 5). A settlement ID is preferred; the plain report ID is used only
                ' when there is no settlement ID.
                If CommonM.TheReportID = "" AndAlso CommonM.InCntWorkingOn < 5 Then
                    GetFldIfThere(CommonM.TheReportID, pgmFSettlementID, False, 0, False, Nothing, True)
                    If CommonM.TheReportID = "" Then GetFldIfThere(CommonM.TheReportID, pgmFReportID, False, 0, False, Nothing, True)
                End If

                If CommonM.TheReportID <> "" AndAlso CommonM.InCntWorkingOn < 5 Then
                    ' If the whole report has already been imported for this store, the import
                    ' stops and returns False, and an INFO line is written to the log.
                    If DoneControlM.IsItDoneForStore(CommonM.TheReportID, i, "", "Report", "FALSE", pOutReason) Then
                        pOutReason = "Report already done " & CommonM.TheReportID & " for store " & aaaBase.FormMain.cboStoreCurrent.Text
                        aaaBase.FormMain.lblMsg.Text = pOutReason : aaaBase.FormMain.lblMsg.Refresh()
                        ErrorLogHandling.WriteLog("INFO" & vbTab & vbTab & CommonM.TheReportID & vbTab & pOutReason, False, "", "", "", "", "", "")
                        GoTo Done
                    End If
                End If

                ' While no record of the current transaction has been counted yet (TrnsRecCnt
                ' = 0), the first row's fields are saved for later use.
                If TrnsRecCnt = 0 Then aaaBase.Trns1StFlds = CommonM.VB6CopyArray(CommonM.Flds)
                CommonM.iFlds = UBound(CommonM.Flds)
                ' TestStr is empty when every column of the current row is blank. Later tests
                ' use it to decide whether to skip the row or end the loop.
                TestStr = Trim(Join(CommonM.Flds, ""))

                ' Handles the "Done!" end marker, whether at the very start of the row or
                ' after one delimiter. Example with Dlm ",": ",Done!" matches. The look-ahead
                ' is blanked so that nothing after the marker is used.
                If Strings.Left(s, 5) = "Done!" OrElse Strings.Left(s, Len(aaaBase.Dlm) + 5) = aaaBase.Dlm & "Done!" Then s = "" : ReDim CommonM.nxtFlds(UBound(CommonM.nxtFlds))
                ' A blank row at end of file still goes to Skip3Rec, so the break logic runs
                ' one more time and posts the last order. A blank row anywhere else just moves
                ' to the next record.
                If TestStr = "" AndAlso EofSwt Then
                    CommonM.fnDebug("PIT, orig flds rec blank ANDALSO eof ", 5, False, True, True, False, False, 100000, 10000000)
                    GoTo Skip3Rec
                End If
                If TestStr = "" Then
                    CommonM.fnDebug("PIT, orig flds rec blank next record ", 5, False, True, True, False, False, 100000, 10000000)
                    GoTo NextRec
                End If

                sWork = Trim(Join(CommonM.nxtFlds, " "))

                ' In download-items-only mode, a record identical to the previous raw record
                ' is counted in TheCountsAR(20) and passed over.
                If aaaBase.bDownloadItemsOnly AndAlso SaveRec = aaaBase.TheRec Then
                    CommonM.TheCountsAR(20) += 1
                    CommonM.fnDebug("PIT,  Download Items Only ", 5, False, True, True, False, False, 100000, 10000000)
                    GoTo NextRec
                End If

                ' Saves copies of both rows before any PutFldIfThere change. The t* order and
                ' document values come from these originals and the n* values from the
                ' look-ahead row. The break test compares the two sets.
                CommonM.OrigFlds = CommonM.VB6CopyArray(CommonM.Flds)
                CommonM.OrigNxtFlds = CommonM.VB6CopyArray(CommonM.nxtFlds)
                GetIfThere(nOrderID, TheNdxAR, pgmFOrderID, CommonM.nxtFlds, False, 0, True, False, True)
                GetIfThere(nDocNumRaw, TheNdxAR, pgmFDocNum, CommonM.nxtFlds, False, 0, True, False, True)
                GetIfThere(tOrderID, TheNdxAR, pgmFOrderID, CommonM.OrigFlds, False, 0, True, False, True)
                GetIfThere(tDocNumRaw, TheNdxAR, pgmFDocNum, CommonM.OrigFlds, False, 0, True, False, True)

                GetIfThere(aaaBase.ClientMarketPlaceOrderId, TheNdxAR, pgmFClientMarketPlaceOrderID, CommonM.OrigFlds, False, 0, True, False, True)

                GetIfThere(nFirNm, TheNdxAR, pgmFFname, CommonM.nxtFlds, False, 0, True, False, True) : GetIfThere(nLstNm, TheNdxAR, pgmFLname, CommonM.nxtFlds, False, 0, True, False, True)
                GetIfThere(nName, TheNdxAR, pgmFName, CommonM.nxtFlds, False, 0, True, False, True)

                Email = CommonM.GetEmailAddr(False, pOutReason) 'any line that has it
                PhoneNo = CommonM.GetPhoneNo(pgmFPHONE, Nothing, False, pOutReason)
                PhoneNo2 = CommonM.GetPhoneNo(pgmFPHONE2, Nothing, False, pOutReason)

                If Not aaaBase.bDownloadItemsOnly Then
                    GetIfThere(s, TheNdxAR, pgmFDocNum, CommonM.nxtFlds, False, 0, True, False, True) 'only used for db tran check
                End If

                GetFldIfThere(tName, pgmFName, False, 0, False, Nothing, True) : GetFldIfThere(tFirNm, pgmFFname, False, 0, False, Nothing, True) : GetFldIfThere(tLstNm, pgmFLname, False, 0, False, Nothing, True)

                ' The document number used for posting starts as the raw value with the
                ' store's prefix in front. Example: prefix "WEB" and "1001" give "WEB1001".
                GetFldIfThere(tDocNum, pgmFDocNum, False, 0, False, Nothing, True) : UseDocNum = tDocNum : UseDocNumPrefix = txtTrnsNoPrefix(aaaBase.ThisStoreNdx).Text : DocNumWithPrefix = UseDocNumPrefix & tDocNum

                CommonM.fnDebug("Process It, Processing RefNo=" & tDocNum & ", OrderId=" & tOrderID & ", Name=" & tName & ", Skip Order=" & aaaBase.SkipOrder, 5, False, True, True, False, False, 100000, 10000000)

                ' Takes only the date part of the transaction date. Text before the first
                ' space is kept, and if that is not a date, text before a "T" is kept.
                ' TheDateDt is set only when IsDate accepts the trimmed text; otherwise it is
                ' set to Nothing. When the raw date is empty, TheDateDt keeps the value from
                ' the earlier record.
                GetFldIfThere(tTrnDateRaw, pgmFTrnsDate, False, 0, False, Nothing, True)
                CommonM.TheDate = ""
                If tTrnDateRaw <> "" Then
                    i = InStr(tTrnDateRaw, " ")
                    CommonM.TheDate = tTrnDateRaw
                    i = InStr(CommonM.TheDate, " ")
                    If i > 0 Then CommonM.TheDate = Trim(Strings.Left(CommonM.TheDate, i - 1))
                    If Not IsDate(CommonM.TheDate) Then
                        i = InStr(CommonM.TheDate, "T")
                        If i > 0 Then CommonM.TheDate = Trim(Strings.Left(CommonM.TheDate, i - 1))
                        CommonM.TheDateDt = Nothing
                    Else
                        CommonM.TheDateDt = CDate(CommonM.TheDate)
                    End If
                End If

                ' SkipOrder is set by an earlier row of the same order. The remaining rows of
                ' that order jump straight to Skip3Rec, so they add no lines but still go
                ' through the break check.
                If aaaBase.SkipOrder <> "" AndAlso aaaBase.SkipOrder = tDocNumRaw Then
                    lblMsg.Text = "Process It, Skipping Order=" & aaaBase.SkipOrder
                    CommonM.Msg = "INFO" & vbTab & CommonM.InCntWorkingOn & vbTab & CommonM.TheName & vbTab & vbTab & lblMsg.Text : ErrorLogHandling.WriteLog(CommonM.Msg, False, "", "", "", "", "", "")
                    GoTo Skip3Rec
                End If

                ' The order number range test compares strings, not numbers. For example, "9"
                ' counts as greater than "10". A record inside the range is logged and
                ' skipped.
                If Not SkipOrderNoTo = "" AndAlso Not SkipOrderNoFrom = "" Then
                    If aaaBase.OrderIDStr >= SkipOrderNoFrom AndAlso tDocNumRaw <= SkipOrderNoTo Then
                        CommonM.Msg = "INFO" & vbTab & CommonM.InCntWorkingOn & vbTab & CommonM.TheName & vbTab & vbTab & "Skipping Order due to Skip Order From to " & aaaBase.OrderIDStr & "/" & SkipOrderNoFrom & "/" & SkipOrderNoTo : ErrorLogHandling.WriteLog(CommonM.Msg, False, "", "", "", "", "", "")
                        GoTo Skip3Rec
                    End If
                End If
                ' The date range skip is inclusive and only applies when the from date, the to
                ' date and the record's date are all later than Date.MinValue.
                If SkipOrderFromDate > Date.MinValue AndAlso SkipOrderToDate > Date.MinValue AndAlso CommonM.TheDateDt > Date.MinValue Then
                    If CommonM.TheDateDt >= SkipOrderFromDate AndAlso CommonM.TheDateDt <= SkipOrderToDate Then
                        CommonM.Msg = "INFO" & vbTab & CommonM.InCntWorkingOn & vbTab & CommonM.TheName & vbTab & vbTab & "Skipping Order due to Skip Order date From to " & CommonM.TheDateDt & "/" & SkipOrderFromDate & "/" & SkipOrderToDate : ErrorLogHandling.WriteLog(CommonM.Msg, False, "", "", "", "", "", "")
                        GoTo Skip3Rec
                    End If
                End If

                ' The same range checks run again, this time comparing OrderIDStr against both
                ' ends of the range.
                If Not SkipOrderNoTo = "" AndAlso Not SkipOrderNoFrom = "" Then
                    If aaaBase.OrderIDStr >= SkipOrderNoFrom AndAlso aaaBase.OrderIDStr <= SkipOrderNoTo Then
                        CommonM.Msg = "INFO" & vbTab & CommonM.InCntWorkingOn & vbTab & CommonM.TheName & vbTab & vbTab & "Skipping Order due to Skip Order From to " & aaaBase.OrderIDStr & "/" & SkipOrderNoFrom & "/" & SkipOrderNoTo : ErrorLogHandling.WriteLog(CommonM.Msg, False, "", "", "", "", "", "")
                        GoTo Skip3Rec
                    End If
                End If
                If SkipOrderFromDate > Date.MinValue AndAlso SkipOrderToDate > Date.MinValue AndAlso CommonM.TheDateDt > Date.MinValue Then
                    If CommonM.TheDateDt >= SkipOrderFromDate AndAlso CommonM.TheDateDt <= SkipOrderToDate Then
                        CommonM.Msg = "INFO" & vbTab & CommonM.InCntWorkingOn & vbTab & CommonM.TheName & vbTab & vbTab & "Skipping Order due to Skip Order date From to " & CommonM.TheDateDt & "/" & SkipOrderFromDate & "/" & SkipOrderToDate : ErrorLogHandling.WriteLog(CommonM.Msg, False, "", "", "", "", "", "")
                        GoTo Skip3Rec
                    End If
                End If

                ' The record has passed all skip checks, so SkipOrder and SkipSPLs are cleared
                ' before the order is processed.
                aaaBase.SkipOrder = ""
                aaaBase.SkipSPLs = False
                GetIfThere(nTrnDateRaw, TheNdxAR, pgmFTrnsDate, CommonM.nxtFlds, False, 0, True, False, True)
                ' When there is no full name, it is built from the first and last names.
                ' Example: "A" and "B" give "A B", and two blanks give "".
                CommonM.TheName = tName : If CommonM.TheName = "" Then CommonM.TheName = Trim(tFirNm & " " & tLstNm)

                GetFldIfThere(CommonM.TheMarketPlace, pgmFMarketPlace, False, 0, False, Nothing, True) 'used on the invoice and sales receipt

                ' A mapped store number is passed through the store number replacement table.
                ' When there is none and thisPV is 8 or more, the current store's QBPOS store
                ' number combo box is used instead.
                aaaBase.ThisQBPOSStoreNo = "" : GetFldIfThere(s, pgmFStoreNo, False, 0, CommonM.B, Nothing, True) : If CommonM.B AndAlso s <> "" Then s = aaaBase.MakeReplace(s, aaaBase.RepStoreNoFndAR, aaaBase.RepStoreNoAR, aaaBase.RepStoreNoNdx, Nothing, Nothing, False, False, False, False, False, Nothing, "", "") : aaaBase.ThisQBPOSStoreNo = s
                If aaaBase.ThisQBPOSStoreNo = "" AndAlso CommonM.thisPV >= 8 Then aaaBase.ThisQBPOSStoreNo = cboQBPOSStoreNo(aaaBase.ThisStoreNdx).Text

                ' For PayPal, rows whose amount is zero or negative are logged and skipped.
                ' Fees from the five fee columns are added to dTotalFees. Example: "1.20" and
                ' "0.30" add 1.50. Empty fee columns add nothing.
                If aaaBase.FormStores.cboCart(aaaBase.ThisStoreNdx).Text = "PayPal" Then
                    GetFldIfThere(s, pgmFLineAmt, False, 0, False, Nothing, True)
                    s = CommonM.GetAmt(pgmFLineAmt, Nothing, 0, False, 0, "", "")
                    If s <> "" AndAlso Val(s) <= 0 Then ErrorLogHandling.WriteLogFormated(CommonM.TheName, tDocNum, CommonM.InCntWorkingOn, "Skipping Negative Amt", "", "INFO", "", "", "", False) : GoTo Skip3Rec
                    For i = pgmFFeeAmt To pgmFFeeAmt5
                        GetFldIfThere(s, i, False, 0, False, Nothing, True) : CommonM.D = CommonM.FixVal(s, False, True) : If s <> "" Then dTotalFees += CommonM.D
                    Next
                End If

                'Do not duplicate refnos - if same everything
                Dim SaveOrderType As String = ""

                ' Builds the full document number that the duplicate query searches for.
                s = GetDocNum(False) : DocNumWithPrefix = s
                If Not optDupOrdNone.Checked AndAlso Not DupOrderChecked Then 'Test loop might reset this perhaps
                    DupOrderChecked = True
                    If Len(DocNumWithPrefix) > 0 Then
                        CommonM.WhereAT = "Process - Dup order check " & aaaBase.sDocNum
                        ' A successful OrderQuerySub means QBPOS already holds a transaction
                        ' with this number. The type name returned has its last three
                        ' characters removed before it is shown.
                        If OrderQuerySub(DocNumWithPrefix, qbpRes, sOrderQueryStr, gRefNoStr, ThisListGiftCertRef, ThisListGiftCertificatePayment) Then
                            s = qbpRes.Type.GetAsString() : s = Strings.Left(s, Len(s) - 3) : SaveOrderType = qbpRes.Type.GetAsString() : SaveOrderType = Strings.Left(SaveOrderType, Len(SaveOrderType) - 3)
                            ' With ignore-if-same set, the existing transaction counts as a
                            ' true duplicate only when the customer name matches
                            ' (case-insensitive) and the date also matches. Those values come
                            ' from the query result, or from the cached report fields when
                            ' report caching is on.
                            If ChkDupOrdIgnoreIfSame.Checked Then
                                s = "" : t = ""

                                If Not aaaBase.FormSettingsBase.chkCacheTransReportEnabled.Checked Then
                                    If qbpRes IsNot Nothing Then
                                        QBPOSGetValFN(qbpRes.CustomerRef, s) : QBPOSGetVal(qbpRes.TxnDate, t, False, False)
                                    End If
                                Else
                                    s = ThisListGiftCertRef : t = gRefNoStr
                                End If

                                ' If the existing date is not a valid date, JunkDate stays at
                                ' OADate 0, so the dates never match. If TheDate itself is not
                                ' a date, the order is not treated as a true duplicate.
                                Dim JunkDate As Date = Date.FromOADate(0)
                                If IsDate(t) Then JunkDate = CDate(t)

                                If UCase(s) = UCase(CommonM.TheName) AndAlso IsDate(CommonM.TheDate) AndAlso JunkDate = CDate(CommonM.TheDate) Then
                                    CommonM.Msg = "Skipping Duplicate Order # " & DocNumWithPrefix & " for cust=" & CommonM.TheName & ", Date=" & CommonM.TheDate & ", Type=" & SaveOrderType
                                    If ErrorLogHandling.WriteLogFormated(CommonM.TheName, DocNumWithPrefix, CommonM.InCntWorkingOn, CommonM.Msg, aaaBase.DoingTrnsFull, "INFO", "", "", "", False) Then i = i
                                    ' Setting SkipOrder to this raw document number makes
                                    ' every remaining row of the order skip as well.
                                    aaaBase.SkipOrder = tDocNumRaw : aaaBase.SkipSPLs = True : aaaBase.AnyErrsThisTransBol = True : GoTo Skip3Rec
                                End If
                            End If
                            CommonM.Msg = "Duplicate Order Number " & aaaBase.sDocNum & " for cust " & tName & ", Type=" & SaveOrderType & ", rec#=" & CommonM.InCnt
                            ' The message severity follows the duplicate-order option: ERROR
                            ' or INFO when one of those is chosen, and WARNING otherwise.
                            s = "WARNING" : If optDupOrdErr.Checked Then s = "ERROR" Else If optDupOrdInfo.Checked Then s = "INFO"
                            ErrorLogHandling.DoErrorsNoReturnStd(CommonM.Msg, s, "Click YES to continue, NO to terminate, Cancel to Stop Import",
                                    MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

                            If CommonM.retB = MsgBoxResult.Cancel Then
                                lblMsg.Text = "Import Stopped (PIT3350)"
                                GoTo Done
                            End If
                            ' Only for ERROR severity: any answer other than Yes (6) skips the
                            ' whole order and sets iErrLvl to 9. For WARNING and INFO the
                            ' order goes on to be imported.
                            If s = "ERROR" AndAlso Not CommonM.retB = MsgBoxResult.Yes Then aaaBase.SkipSPLs = True : aaaBase.AnyErrsThisTransBol = True : aaaBase.SkipOrder = tDocNumRaw : aaaBase.iErrLvl = 9 : GoTo Skip3Rec
                        ElseIf CommonM.retB = 2 Then
                            GoTo Done
                        End If
                    End If
                End If
                SaveRec = aaaBase.TheRec : ThisItemNdx = -666
                ' While there is still input, the next row's customer name is built now, ready
                ' for the break test. At end of file the look-ahead row is blanked instead.
                If Not EofSwt Then
                    aaaBase.nxtUseCustNm = aaaBase.MakeCustNm(CommonM.nxtFlds, Nothing, "", "", "")
                ElseIf CommonM.iFlds > UBound(CommonM.Flds) Then
                    ReDim CommonM.nxtFlds(CommonM.iFlds)
                Else
                    ReDim CommonM.nxtFlds(UBound(CommonM.nxtFlds))
                End If
                GetFldIfThere(aaaBase.SpecialProcess, pgmfSpecialProcess, False, 0, False, Nothing, True)

                ' saveAR grows by one slot when it is full. This record's Saves value is then
                ' appended to it.
                If aaaBase.saveNdx >= UBound(aaaBase.saveAR) Then ReDim Preserve aaaBase.saveAR(aaaBase.saveNdx + 1)
                aaaBase.saveAR(aaaBase.saveNdx) = aaaBase.Saves : aaaBase.saveNdx += 1

                s = Join(CommonM.Flds, aaaBase.Dlm)
                ' Rebuilds the row as text. If it is a "Done!" marker or the row is blank,
                ' both the text and the look-ahead are cleared.
                If Not (Strings.Left(s, 5) <> "Done!" AndAlso Strings.Left(s, Len(aaaBase.Dlm) + 5) <> aaaBase.Dlm & "Done!") OrElse TestStr = "" Then
                    s = "" : ReDim CommonM.nxtFlds(UBound(CommonM.nxtFlds))
                End If
                If TestStr = "" Then GoTo NextRec 'if nxt flds not impty and flds empty then must process flds before parsing nxtflds
                If cboCart(aaaBase.ThisStoreNdx).Text = "CustomCart{File}" AndAlso aaaBase.fType = "tdt" AndAlso tName = "" AndAlso tDocNumRaw = "" AndAlso tTrnDateRaw = "" Then GoTo NextRec
                ' Rows shorter than six characters, or made only of delimiters, are passed
                ' over. Example: four empty columns with Dlm "," give ",,,", which is three
                ' characters.
                If Len(s) < 6 OrElse s = New String(aaaBase.Dlm, Len(s)) Then GoTo NextRec

                FillCustomFields("")

                If aaaBase.bDownloadItemsOnly Then
                    ' In download-items-only mode nothing else is done to the record. If
                    ' DoDownloadItems fails, the import stops.
                    If Not DoDownloadItems() Then GoTo Done Else aaaBase.SkipSPLs = False : GoTo NextRec
                End If

                ' Fills the order ID and order number from whichever fields are mapped:
                ' OrderID, then DocNum, then the database order number and order ID fields,
                ' and finally each copies the other. Example: with only DocNum "1001" mapped,
                ' both end up as "1001". OrderRealIDStr copies OrderIDStr before these
                ' fallbacks, so it can stay empty.
                GetFldIfThere(aaaBase.OrderIDStr, pgmFOrderID, False, 0, False, Nothing, True)
                If aaaBase.OrderIDStr = "" Then GetFldIfThere(aaaBase.OrderNoStr, pgmFDocNum, False, 0, False, Nothing, True)
                GetFldIfThere(aaaBase.OrderRealIDStr, pgmFOrderRealID, False, 0, False, Nothing, True)

                If aaaBase.OrderRealIDStr = "" Then aaaBase.OrderRealIDStr = aaaBase.OrderIDStr
                GetFldIfThere(aaaBase.ClientMarketPlaceOrderId, pgmFClientMarketPlaceOrderID, False, 0, False, Nothing, True)
                If aaaBase.OrderNoStr = "" Then GetFldIfThere(aaaBase.OrderNoStr, pgmFDBOrderNo, False, 0, False, Nothing, True)

                If aaaBase.OrderIDStr = "" Then GetFldIfThere(aaaBase.OrderIDStr, pgmFDBOrderID, False, 0, CommonM.B3, Nothing, True)
                If aaaBase.OrderNoStr = "" Then aaaBase.OrderNoStr = aaaBase.OrderIDStr
                If aaaBase.OrderIDStr = "" Then aaaBase.OrderIDStr = aaaBase.OrderNoStr
                ' Payment and discount details are parsed into the map option data. The
                ' results are not checked.
                If DoParseMapOptsData(pgmFPaymentDetails, True, "") = False Then i = i
                If DoParseMapOptsData(pgmFDiscountDetails, True, "") = False Then i = i

                ' With the single-customer setting, every order uses that customer's name.
                ' Otherwise the row name is used, then first + last name, and finally the
                ' default no-name customer.
                If optCust1Name(aaaBase.ThisStoreNdx).Checked Then
                    CommonM.TheName = cboCustNoName(aaaBase.ThisStoreNdx).Text
                Else
                    CommonM.TheName = tName : If CommonM.TheName = "" Then CommonM.TheName = Trim(tFirNm & " " & tLstNm)
                End If
                aaaBase.useCustNm = CommonM.TheName : aaaBase.useCustFirstNm = tFirNm
                If CommonM.TheName = "" Then CommonM.TheName = cboCustNoName(aaaBase.ThisStoreNdx).Text : aaaBase.useCustNm = CommonM.TheName

                CommonM.TheRefNo = tDocNum : aaaBase.SaveOrigOrderNo = tDocNum

                ' When the order's method or status excludes it, the order is skipped.
                ' SkippingSubOrder is set so that the orphan-line check at Skip3Rec does not
                ' prompt. A Cancel stops the import.
                If Not GetMethodsAndStatuses(pOutReason) Then
                    If CommonM.retB = 2 Then GoTo Done
                    CommonM.Msg = "Skipping Order based on methods and statuses " & DocNumWithPrefix & " for cust=" & CommonM.TheName & ", Date=" & CommonM.TheDate & ", Type=" & SaveOrderType & " " & pOutReason : SkippingSubOrder = True
                    If ErrorLogHandling.WriteLogFormated(CommonM.TheName, DocNumWithPrefix, CommonM.InCntWorkingOn, CommonM.Msg, aaaBase.DoingTrnsFull, "INFO", "", "", "", False) Then i = i
                    GoTo Skip3Rec
                End If

                CommonM.WhereAT = "PI - after Archive"

                ' Combo values starting with "--" are treated as not set. Terms fall back to
                ' the mapped field and, when the option is on, pass through the terms
                ' replacement table. The result is written back to the field.
                s = cboCustomerType(0).Text : If Strings.Left(s, 2) <> "--" Then UseCustomerType = s
                s = cboCustomerTerms(0).Text : If Strings.Left(s, Len("--")) <> "--" Then Terms = s
                If Terms = "" Then GetFldIfThere(Terms, pgmFTerms, False, 0, False, Nothing, True)
                If Len(Terms) > 0 AndAlso chkReplaceTerms.Checked Then
                    Terms = aaaBase.MakeReplace(Terms, aaaBase.RepTermsFndAR, aaaBase.RepTermsRepAR, aaaBase.RepTermsNdx, Nothing, Nothing, False, False, False, False, False, Nothing, "", "")
                    PutFldIfThere(Terms, pgmFTerms, 0)
                End If
                If Terms <> "" Then aaaBase.UseCustomerTerms = Terms
                aaaBase.TrnsType = ""
                ' The transaction type is the five type columns joined together, each replaced
                ' through the table and upper-cased. Example: "Sale" plus four empty columns
                ' gives "SALE".
                For i = pgmFTrnsType To pgmFTrnsType5
                    GetFldIfThere(s, i, True, 0, False, Nothing, True)
                    s = aaaBase.MakeReplace(s, aaaBase.RepTrnsTypeFndAR, aaaBase.RepTrnsTypeAR, aaaBase.RepTrnsTypeNdx, Nothing, Nothing, False, False, False, False, False, Nothing, "", "") '20200107 replace trns type
                    aaaBase.TrnsType += UCase(s)
                Next

                ' For the weltaVio profile only type "2" is imported. Any other type skips the
                ' whole order.
                If aaaBase.CartProfile = "weltaVio" AndAlso aaaBase.TrnsType <> "2" Then
                    aaaBase.SkipOrder = aaaBase.OrderIDStr
                    CommonM.Msg = "Cart " & aaaBase.CartProfile & " skipping order by type order = " & aaaBase.OrderIDStr
                    ErrorLogHandling.WriteLog("INFO" & vbTab & CommonM.InCntWorkingOn & vbTab & CommonM.TheName & vbTab & vbTab & CommonM.Msg, False, "", "", "", "", "", "")
                    GoTo Skip3Rec
                End If

                ' If DoDynamicTrnsTypes fails, the whole import stops here, not just this
                ' record. When it succeeds it can ask for a skip by returning "--SkipRecord--"
                ' in pOutReason, or by setting SkipOrder.
                If Not DoDynamicTrnsTypes(DynamicTrnsSkipRec, DynamicTrnsAction, pOutReason) Then
                    If CommonM.retB = 2 Then GoTo Done
                    CommonM.Msg = "Do Dynamic Trns Types skipping order   order = " & aaaBase.OrderIDStr
                    ErrorLogHandling.WriteLog("INFO" & vbTab & CommonM.InCntWorkingOn & vbTab & CommonM.TheName & vbTab & vbTab & CommonM.Msg, False, "", "", "", "", "", "")
                    GoTo Done
                End If
                If pOutReason = "--SkipRecord--" Then pOutReason = "" : GoTo Skip3Rec
                If aaaBase.SkipOrder <> "" Then GoTo Skip3Rec

                If aaaBase.SkipOrder <> "" AndAlso aaaBase.SkipOrder = tDocNumRaw Then
                    CommonM.Msg = "Skipping order on raw number order=" & aaaBase.SkipOrder
                    ErrorLogHandling.WriteLog("INFO" & vbTab & CommonM.InCntWorkingOn & vbTab & CommonM.TheName & vbTab & aaaBase.SkipOrder & vbTab & CommonM.Msg, True, "", "", "", "", "", "")
                    CommonM.fnDebug("Process It, after status check Skipping Order=" & aaaBase.SkipOrder, 5, False, True, True, False, False, 100000, 10000000)
                    GoTo Skip3Rec
                End If

                CommonM.fnDebug("Process It DoingTrns B4=" & aaaBase.DoingTrns, 5, False, True, True, False, False, 100000, 10000000)

                ' The dynamic step can also ask for a skip through DynamicTrnsSkipRec together
                ' with a message containing "skipping rec". That message is logged as INFO.
                If DynamicTrnsSkipRec AndAlso pOutReason <> "" AndAlso pOutReason.ToLower.Contains("skipping rec") Then
                    ErrorLogHandling.WriteLog("INFO" & vbTab & CommonM.InCntWorkingOn & vbTab & CommonM.TheName & vbTab & aaaBase.SkipOrder & vbTab & pOutReason, True, "", "", "", "", "", "")
                    GoTo Skip3Rec
                End If

                GetFldIfThere(aaaBase.GiftMsg, pgmFGiftMsg, False, 0, False, Nothing, True) : aaaBase.GiftMsg = DoGiftReplace(aaaBase.GiftMsg)

                ' The template name is the combo box text before its "  -   |" delimiter.
                Template = Trim(aaaBase.B4Dlm(cboTemplate.Text, "  -   |", sWork))
                If CommonM.thisPV >= 7 Then aaaBase.DoingTrnsFormChar = ""
                sWork = ""
                If Len(Template) > 0 Then
                    ' After one template mismatch has been reported, the template is dropped
                    ' for every later record in this run.
                    If ProcessItTemplatErr Then
                        Template = ""
                    Else
                        sWork = UCase(Trim(sWork))
                        If UCase(aaaBase.DoingTrns) <> sWork AndAlso sWork <> "" Then
                            CommonM.Msg = "Template Type (" & sWork & ") not the same as transaction type (" & aaaBase.DoingTrns & "), Template=" & Template & vbCrLf & "Ok to not use template?"
                            ErrorLogHandling.DoErrorsNoReturn(CommonM.Msg, "ERROR" & vbTab & vbTab & vbTab & CommonM.Msg, "Hit Yes to use no template, No to terminate, Cancel to cancel Import" & vbCrLf, MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                            If CommonM.retB = MsgBoxResult.Cancel Then GoTo Done
                            Template = ""
                            ProcessItTemplatErr = True
                        End If
                    End If
                End If

                ThisItemNdx = -3
                ' The customer name is built from the current row, falling back to the default
                ' no-name customer. The billing address value is used once and then cleared.
                aaaBase.useCustNm = aaaBase.MakeCustNm(CommonM.Flds, aaaBase.useBAddr1, aaaBase.useCustFirstNm, aaaBase.useCustLastNm, "")
                If aaaBase.useCustNm = "" Then aaaBase.useCustNm = cboCustNoName(aaaBase.ThisStoreNdx).Text
                If optCustLName(aaaBase.ThisStoreNdx).Checked Then MainUseFirstName = aaaBase.useCustFirstNm
                MainUseFirstName = aaaBase.useCustFirstNm
                aaaBase.useBAddr1 = ""
                ' With this option set, colons in the customer name are replaced. Example:
                ' "A:B" with the replacement "-" becomes "A-B".
                If chks(8).Checked Then aaaBase.useCustNm = Replace(aaaBase.useCustNm, ":", txtReplaceColonWith.Text)
                mUseCustNm = aaaBase.useCustNm
                ' mUseCustNm is the name the added lines are posted under. The single-customer
                ' setting overrides it.
                If optCust1Name(aaaBase.ThisStoreNdx).Checked Then mUseCustNm = cboCustNoName(aaaBase.ThisStoreNdx).Text
                SaveType = "" : TypeCnt = 0 : bIsItemGroup = False

                ' Refreshes the running totals on screen. DoEvents lets the form repaint and
                ' handle a stop request during a long import.
                lblMsg.Text = "Doing Order=" & aaaBase.sLastOrder & ", Rec=" & CommonM.InCntWorkingOn & ", Added Sales Trns=" & CommonM.TheCountsAR(12) & ", Errs=" & CommonM.TheCountsAR(0) & ", Receive Payments=" & CommonM.TheCountsAR(17) & ", Items added=" & CommonM.TheCountsAR(5) & ", Changed Items=" & CommonM.TheCountsAR(6) & ", Customers Added=" & CommonM.TheCountsAR(10) & ", Changed Customers=" & CommonM.TheCountsAR(11) & ", Terms Added=" & CommonM.TheCountsAR(21) & ", ShipMethods Added=" & CommonM.TheCountsAR(22) & ", PaymentMethods Added=" & CommonM.TheCountsAR(23) & ", POs Added=" & CommonM.TheCountsAR(19) & ", Total Orders Amt=" & VB6.Format(CommonM.dTotalOrderAmtThisRun, "$#,##0.00")
                UpdateStatus()
                Me.Refresh()
                Application.DoEvents()
                If Len(aaaBase.sLastOrder) > 0 Then lblLastOrder(aaaBase.ThisStoreNdx).Text = aaaBase.sLastOrder
                If Len(aaaBase.sLastOrderID) > 0 Then lblLastOrder(aaaBase.ThisStoreNdx).Text = aaaBase.sLastOrderID
                lblLastOrderThisStore.Text = aaaBase.sLastOrderID

                s = "A" & CommonM.InCntWorkingOn & ".Z" & (CommonM.InCnt + 1)
                ' A row whose upper bound is below 6 (fewer than seven columns) is not
                ' processed as an order line.
                i = UBound(CommonM.Flds)
                If i < 6 Then GoTo NextRec
                i = 1
                If aaaBase.bDoingRestart Then i += 1
                If DoingXLS Then i += 1
                ListID = ""

                CommonM.WhereAT = "PI - Before Phone Split"
                ' When a split character is set, the phone field is divided. Example: "A/B"
                ' with "/" puts "A" in phone and "B" in phone 2. A missing or empty second
                ' part leaves phone 2 unchanged.
                If Len(aaaBase.PhoneSplitChar) > 0 Then
                    GetFldIfThere(s, pgmFPHONE, False, 0, False, Nothing, True)
                    CommonM.sAR = Split(s, aaaBase.PhoneSplitChar)
                    i2 = UBound(CommonM.sAR)
                    If i2 > -1 Then
                        For i = 0 To i2
                            CommonM.sAR(i) = Trim(CommonM.sAR(i))
                        Next
                    End If
                    CommonM.WhereAT = "PI - Phone Split s=" & s & ", i2=" & i2
                    If i2 > -1 Then
                        PutFldIfThere(CommonM.sAR(0), pgmFPHONE, 0)
                        If i2 > 0 Then
                            If Len(CommonM.sAR(1)) > 0 Then PutFldIfThere(CommonM.sAR(1), pgmFPHONE2, 0)
                        End If
                    End If
                End If
                CommonM.WhereAT = "PI - after Phone Split"

                ' Bill-to and ship-to countries are passed through the country table. The
                ' field is only rewritten when the value changes.
                If chkReplaceCountries.Checked Then
                    GetFldIfThere(s, pgmFBCOUNTRY, False, 0, False, Nothing, True)
                    If Len(s) > 0 Then
                        t = s
                        s = aaaBase.MakeReplace(s, aaaBase.RepCountriesFndAR, aaaBase.RepCountriesAR, aaaBase.RepCountriesNdx, Nothing, Nothing, False, False, False, False, False, Nothing, "", "")
                        If s <> t Then PutFldIfThere(s, pgmFBCOUNTRY, 0)
                    End If
                    GetFldIfThere(s, pgmFSCOUNTRY, False, 0, False, Nothing, True)
                    If Len(s) > 0 Then
                        t = s
                        s = aaaBase.MakeReplace(s, aaaBase.RepCountriesFndAR, aaaBase.RepCountriesAR, aaaBase.RepCountriesNdx, Nothing, Nothing, False, False, False, False, False, Nothing, "", "")
                        If s <> t Then PutFldIfThere(s, pgmFSCOUNTRY, 0)
                    End If
                End If

                ' For one specific QuickBooks company name, the memo becomes first name + "
                ' for " + last name + document number. For every other company it stays empty.
                sMemo = ""
                If InStr(UCase(QBCompanyName), UCase("ObvoTia")) > 0 Then
                    GetFldIfThere(s, pgmFFname, False, 0, False, Nothing, True)
                    GetFldIfThere(t, pgmFLname, False, 0, False, Nothing, True)
                    sMemo = s & " for " & t & " " & UseDocNum
                End If

                ' Removes each of the special characters listed on the special settings form
                ' from the saved original order number.
                If chkOrderNoRemoveChar.Checked Then
                    For i = 1 To Len(My.Forms.frmSpecial.txtSpecialChars.Text)
                        s = Mid(My.Forms.frmSpecial.txtSpecialChars.Text, i, 1)
                        aaaBase.SaveOrigOrderNo = Replace(aaaBase.SaveOrigOrderNo, s, "")
                    Next
                End If

                ' Reshapes the document number. Example: "ABC-1001" with separator "-":
                ' split-first gives "ABC", split-last gives "1001", truncate-left with a
                ' maximum of 4 keeps "1001", and truncate-right keeps "ABC-". The split
                ' options only change the number when the separator is found. A changed number
                ' is written back to the DocNum field.
                If Len(tDocNum) > 0 Then
                    CommonM.sAR = Split(tDocNum, txtOrderNoSepChar.Text)
                    i2 = UBound(CommonM.sAR)
                    If optOrderNoTruncateLeft.Checked Then
                        UseDocNum = Strings.Right(tDocNum, iDocNumMaxLen)
                    ElseIf optOrderNoTruncateRight.Checked Then
                        UseDocNum = Strings.Left(tDocNum, iDocNumMaxLen)
                    ElseIf optOrderNoSplitFirst.Checked Then
                        If i2 > 0 Then UseDocNum = CommonM.sAR(0)
                    ElseIf optOrderNoSplitLast.Checked Then
                        If i2 > 0 Then UseDocNum = CommonM.sAR(i2)
                    ElseIf optOrderNoSplitUse.Checked Then
                        If CDbl(txtOrderNoField.Text) > i2 + 1 Then
                            CommonM.Msg = "Order No Field " & txtOrderNoField.Text & " > number of fields " & (i2 + 1)
                            ErrorLogHandling.DoErrorsNoReturn(CommonM.Msg, "WARNING" & vbTab & CommonM.InCntWorkingOn & vbTab & CommonM.Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                        End If
                        If i2 > 0 AndAlso Val(txtOrderNoField.Text) <= i2 + 1 Then UseDocNum = CommonM.sAR(CInt(Val(txtOrderNoField.Text) - 1))
                    End If
                    If UseDocNum <> tDocNum Then PutFldIfThere(UseDocNum, pgmFDocNum, 0)
                End If

                ' Associate and cashier pass through their replacement tables when those
                ' options are on. When they are empty, both fall back to the store's rep.
                GetFldIfThere(Associate, pgmFAssociate, False, 0, False, Nothing, True)
                If Associate <> "" AndAlso chkReplaceAssociate.Checked Then
                    Associate = aaaBase.MakeReplace(Associate, aaaBase.RepAssociateFndAR, aaaBase.RepAssociateAR, aaaBase.RepAssociateNdx, Nothing, Nothing, False, False, False, False, False, Nothing, "", "")
                End If
                If Associate = "" Then Associate = cboRep(aaaBase.ThisStoreNdx).Text

                GetFldIfThere(Cashier, pgmFCashier, False, 0, False, Nothing, True)
                If Cashier <> "" AndAlso chkReplaceCashier.Checked Then
                    Cashier = aaaBase.MakeReplace(Cashier, aaaBase.RepCashierFndAR, aaaBase.RepCashierAR, aaaBase.RepCashierNdx, Nothing, Nothing, False, False, False, False, False, Nothing, "", "")
                End If
                If Cashier = "" Then Cashier = cboRep(aaaBase.ThisStoreNdx).Text

                ' A ship date of "0000-00-00" is cleared. Otherwise FixDate is used only to
                ' check the value, and the field keeps its original text. An invalid date is
                ' reported: Cancel stops the import, and any other answer clears the field.
                GetFldIfThere(s, pgmFShipDate, False, 0, False, Nothing, True)
                If s = "0000-00-00" Then
                    PutFldIfThere("", pgmFShipDate, 0)
                ElseIf s <> "" Then
                    If Not CommonM.FixDate(t, s) Then i = i Else s = t
                    If Not IsDate(s) Then
                        CommonM.Msg = "Ship Date (" & s & ") is invalid. Continue ignoring Ship Date?"
                        ErrorLogHandling.DoErrorsNoReturnStdCancel(CommonM.Msg, "WARNING", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                        If CommonM.retB = MsgBoxResult.Cancel Then
                            lblMsg.Text = "Operation Canceled (PI3422)"
                            GoTo Done
                        End If
                        PutFldIfThere("", pgmFShipDate, 0)
                    End If
                End If

                ' Due dates get the same check, but the prompt has no Cancel, so an invalid
                ' due date is always cleared and the import goes on.
                CommonM.WhereAT = "PI - Before due date "
                GetFldIfThere(s, pgmFDueDate, False, 0, False, Nothing, True)
                If s = "0000-00-00" Then
                    PutFldIfThere("", pgmFDueDate, 0)
                ElseIf s <> "" Then
                    If Not CommonM.FixDate(t, s) Then i = i Else s = t
                    If Not IsDate(s) Then
                        CommonM.Msg = "Due Date (" & s & ") is invalid. Continue ignoring Due Date?"
                        ErrorLogHandling.DoErrorsNoReturnStd(CommonM.Msg, "WARNING", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                        PutFldIfThere("", pgmFDueDate, 0)
                    End If
                End If

                s = UCase(tName)
                ' If the cached customer at ThisCustomerNdx has this name, the lookup is
                ' skipped. If the previous record had the same customer and a ListID is known,
                ' the code jumps to SameCust, which only re-reads the amount.
                If Not (ThisCustomerNdx > -1 AndAlso s = UCase(CustomerFullNameAR(ThisCustomerNdx))) Then
                    If optCust1Name(aaaBase.ThisStoreNdx).Checked AndAlso Cust1ListID <> "" Then aaaBase.ThisCustomerListID = Cust1ListID
                    If Not (SaveCust <> mUseCustNm OrElse aaaBase.ThisCustomerListID = "") Then GoTo SameCust

                    Taxes.useCustTaxCategory = "" : CustTaxCategory = "" : Taxes.UseTaxCategory = ""
                    ThisCustomerNdx = -2
                    s = UCase(mUseCustNm)
                    GetFldIfThere(sFldA, pgmFFname, True, 0, False, Nothing, True)
                    GetFldIfThere(sFldB, pgmFLname, True, 0, False, Nothing, True)
                    GetFldIfThere(sFldC, pgmFEMAIL, True, 0, False, Nothing, True)
                    GetFldIfThere(sFldD, pgmFBPOSTALCODE, True, 0, False, Nothing, True)
                    ' The local customer cache is searched with a key made of first name, last
                    ' name, email and billing postal code, upper-cased. Example:
                    ' "a","b","c@d","123" give "ABC@D123". A match also supplies that
                    ' customer's tax category.
                    s = UCase(sFldA & sFldB & sFldC & sFldD)
                    For i = 0 To cNdx - 1
                        t = UCase(CustomerFNameAR(i) & CustomerLNameAR(i) & CustomerEmailAR(i) & CustomerZipAR(i))
                        If s = t Then
                            ThisCustomerNdx = i
                            If optCust1Name(aaaBase.ThisStoreNdx).Checked Then
                                If CustomerListIDAR(i) <> "" Then
                                    Cust1ListID = CustomerListIDAR(i)
                                    aaaBase.ThisCustomerListID = Cust1ListID
                                End If
                            End If
                            Taxes.useCustTaxCategory = CustomerTaxCategoryAR(i)
                            CustTaxCategory = CustomerTaxCategoryAR(i)
                            GoTo HaveCust
                        End If
                    Next
                    CommonM.fnDebug("PI - Customer not found in AR " & tName, 5, False, True, True, False, False, 100000, 10000000)
                End If
HaveCust:
                CommonM.WhereAT = "PI - Have Cust " & tName
                ListID = ""
                ' Only sales receipts may have a blank customer when no ListID is known. For
                ' any other type the order is reported, and unless cancelled, the whole order
                ' is skipped.
                If mUseCustNm = "" AndAlso aaaBase.DoingTrns.Replace(" ", "") <> "SalesReceipt" AndAlso aaaBase.ThisCustomerListID = "" Then
                    CommonM.Msg = "Name is blank rec#=" & CommonM.InCntWorkingOn & ", Order/DocNum=" & tOrderID & "/" & tDocNumRaw
                    ErrorLogHandling.DoErrorsNoReturn(CommonM.Msg, "ERROR" & vbTab & CommonM.Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    If CommonM.retB = MsgBoxResult.Cancel Then
                        lblMsg.Text = "Operation Stopped (91900)"
                        SetCtls(True)
                        GoTo Done
                    End If
                    aaaBase.SkipOrder = tDocNumRaw : aaaBase.SkipSPLs = True
                    GoTo Skip3Rec
                End If

                ' A blank-name sales receipt with no ListID skips all customer work and is
                ' posted without a customer.
                If Not (mUseCustNm = "" AndAlso aaaBase.DoingTrns.Replace(" ", "") = "SalesReceipt" AndAlso aaaBase.ThisCustomerListID = "") Then
                    IsPaidStr = ""
                    If aaaBase.ThisCustomerListID <> "" Then
                        i = i
                    ElseIf Not aaaBase.ThisCustomerQueriedBol Then
                        If mUseCustNm = "" Then
                            CommonM.Msg = "Customer is blank (rtn Process It)"
                            ErrorLogHandling.DoErrorsNoReturnStd(CommonM.Msg, "ERROR", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
                            Return False
                        End If

                        ' Resets the lookup inputs. QBPhonesAR has slots 1 to 4, and the
                        ' phone-slot option decides which slot gets the phone. The any-phone
                        ' option sets the array to Nothing.
                        MyCust = Nothing : QBEmail = "" : QBPhone = "" : QBPhonesAR = Nothing : QBCompany = "" : QBLastName = "" : QBFirstName = ""
                        ReDim QBPhonesAR(4)
                        CommonM.CollectionClear(MyCust)
                        If chkQBNameLookupEmail.Checked Then QBEmail = Email
                        GetFldIfThere(QBPhone, pgmFPHONE, False, 0, False, Nothing, True)
                        If QBPhone = "" Then GetFldIfThere(QBPhone, pgmFPHONE2, False, 0, False, Nothing, True)
                        If Not optQBPOSNamePhoneNone.Checked Then
                            If optQBPOSNamePhone1.Checked Then
                                QBPhonesAR(1) = QBPhone
                            ElseIf optQBPOSNamePhone2.Checked Then
                                QBPhonesAR(2) = QBPhone
                            ElseIf optQBPOSNamePhone3.Checked Then
                                QBPhonesAR(3) = QBPhone
                            ElseIf optQBPOSNamePhone4.Checked Then
                                QBPhonesAR(4) = QBPhone
                            ElseIf optQBPOSNamePhoneAny.Checked Then
                                QBPhonesAR = Nothing
                            End If
                        End If
                        If chkQBNameLookupCompany.Checked Then GetFldIfThere(QBCompany, pgmFCompany, False, 0, False, Nothing, True)
                        QBLastName = aaaBase.useCustLastNm
                        s = aaaBase.useCustLastNm
                        If s = "" Then s = aaaBase.useCustNm

                        ' In purchase order mode the name is resolved as a vendor, not a
                        ' customer.
                        If optTempPurchaseOrder.Checked Then
                            If Not ProcessItVendorName(pOutReason) Then
                                If CommonM.retB = 2 Then GoTo Done
                            End If
                        Else
                            If chkQBNameLookupFirstName.Checked Then QBFirstName = MainUseFirstName
                            ' When neither name part is known, the full customer name is split
                            ' into first and last names.
                            If QBLastName = "" AndAlso QBFirstName = "" Then
                                If Not aaaBase.MakeCustomerFirstLastName(aaaBase.useCustNm, QBFirstName, QBLastName, pOutReason) Then i = i
                            End If
                            CommonM.WhereAT = "PI - QBPOS Customer Query Sub "
                            If QBLastName = "" AndAlso QBFirstName = "" AndAlso QBPhone = "" AndAlso QBCompany = "" Then
                                CommonM.fnDebug("DTB  4840, Names blank ", 5, False, True, True, False, False, 100000, 10000000)
                            End If
                            aaaBase.ThisCustomerQueriedBol = True
                            ' CustomerRet follows the single-customer setting. The ListID is
                            ' then decided by the next check, which keeps Cust1ListID only
                            ' when the looked-up last name equals Cust1Name.
                            If optCust1Name(aaaBase.ThisStoreNdx).Checked Then
                                CustomerRet = Cust1Ret
                                aaaBase.ThisCustomerListID = Cust1ListID
                            Else
                                CustomerRet = Nothing
                                aaaBase.ThisCustomerListID = ""
                            End If
                            If QBLastName = Cust1Name Then
                                aaaBase.ThisCustomerListID = Cust1ListID
                            Else
                                aaaBase.ThisCustomerListID = ""
                            End If

                            Dim ListNdx As Integer = -8
                            Dim TxnID As String = ""
                            SkipCustLookup = False
                            ' For AmazonSettlement with thisPV 8 or more, the ListID comes
                            ' from the done-control entry for this order. When store option 31
                            ' is set and that entry has a TxnID, the earlier sales receipt is
                            ' also loaded into TheSRFromLookUp.
                            If CommonM.thisPV >= 8 AndAlso aaaBase.CartProfile = "AmazonSettlement" Then
                                aaaBase.ThisCustomerListID = DoneControlM.DoneCtlGetListIdFromOrderID(aaaBase.OrderIDStr, "x", ListNdx, TxnID, pOutReason)
                                TheSRFromLookUp = Nothing
                                If aaaBase.FormStoresAdvanced.lstOptsStore(aaaBase.ThisStoreNdx).GetItemChecked(31) AndAlso ListNdx > -1 AndAlso TxnID <> "" AndAlso aaaBase.CartProfile = "AmazonSettlement" Then
                                    If Not SalesReceiptQuerySub("", "", "", "", "", "", "", "", "", Nothing, Nothing, True, 500, True, TxnID, "", Nothing, TheSRFromLookUp, t, pOutReason) Then i = i
                                End If
                            End If

                            ' When there is no ListID and none of last name, first name, email
                            ' or phone, there is nothing to search with. Unless store option
                            ' 32 is on, the order is reported and skipped. Cancel stops the
                            ' import.
                            If aaaBase.ThisCustomerListID = "" AndAlso QBLastName = "" AndAlso QBFirstName = "" AndAlso QBEmail = "" AndAlso QBPhone = "" Then
                                If Not aaaBase.FormStoresAdvanced.lstOptsStore(aaaBase.ThisStoreNdx).GetItemChecked(32) Then
                                    s = aaaBase.OrderIDStr
                                    pOutReason = "No Customer name to query orderid=" & aaaBase.OrderIDStr & " Record#=" & CommonM.InCntWorkingOn & " Interface=" & aaaBase.FormMain.cboStoreCurrent.Text
                                    lblMsg.Text = pOutReason
                                    ErrorLogHandling.DoErrorsNoReturnCancelStop(lblMsg.Text, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                                    If CommonM.retB = MsgBoxResult.Cancel Then GoTo Done
                                    aaaBase.SkipOrder = aaaBase.OrderIDStr
                                    GoTo NextRec
                                End If
                            End If

                            ' Store option 32 turns off the customer lookup completely, so the
                            ' ListID stays empty.
                            If aaaBase.FormStoresAdvanced.lstOptsStore(aaaBase.ThisStoreNdx).GetItemChecked(32) Then
                                SkipCustLookup = True
                                CommonM.fnDebug("Process it Skipping Amazon Settlement Customer Lookup ", 5, False, True, True, False, False, 100000, 10000000)
                                aaaBase.ThisCustomerListID = ""
                            Else
                                sWork = ""
                                ' Queries QBPOS by last name, first name, company, phone,
                                ' phone slots and email. All matches are collected in MyCust,
                                ' and the single or chosen match is returned in FoundCustRet.
                                If Not QBPOSCommon.QBPOSCustomerQuerySub(QBLastName, QBFirstName, QBLastName, True, Nothing, "", aaaBase.ThisCustomerListID, "", True, 300, MyCust, False, "", True, sWork, EditSequence, FoundCustRet, bIsOrigCustNm, False, "ListID,TimeCreated,TimeModified,EditSequence,Name,FullName,IsActive,ParentRef,Sublevel,IsAcceptingChecks,IsUsingCharngeAccount,IsUsingQithQB,CustomerDiscType,CustomerDiscPercent,CompanyName,Salutation,FirstName,MiddleName,LastName,Suffix,BillAddress,BillAddressBlock,PrintAs,Phone,Phone2,Phone3,Phone4,Fax,Email,Contact,AltContact,CustomerType,PriceLevelNumber,StoreExchangeStatus,TaxCategory,SalesRepRef,Balance,TotalBalance,SalesTaxCodeRef,ItemSalesTaxRef,SalesTaxCountry,ResaleNumber,AccountBalance,AccountNumber,AccountLimit,PreferredPaymentMethodRef,CreditCardInfo,JobStatus,JobStartDate,JobProjectedEndDate,JobEndDate,JobDesc,JobTypeRef,Notes,IsStatementWithParent,DeliveryMethod,PriceLevelRef,DataExtRet", QBCompany, QBPhone, QBPhonesAR, QBEmail, "", True, pOutReason) Then
                                    ' retB is reset, so for carts other than AmazonSettlement
                                    ' no prompt is shown. The outcome then depends only on the
                                    ' add-customer setting.
                                    CommonM.retB = 0
                                    sWork = ""
                                    If Not chkAddCust.Checked Then sWork = "Settings not set to add the customer to QuickBooks Point Of Sale®"
                                    pOutReason = "Customer not found based on the listid (may have been deleted) order=" & aaaBase.OrderIDStr & " continue importing into QuickBooks Point Of Sale®?" & vbCrLf & "Record#=" & CommonM.InCntWorkingOn & vbCrLf & vbCrLf & "ListId=" & TheCustomerListID & vbCrLf & "PI - Customer Query Failed at Have Cust " & mUseCustNm & " " & ListID & vbCrLf & pOutReason & vbCrLf & vbCrLf & "Click YES to continue skipping this order, No to terminate, Cancel to cancel import"
                                    If aaaBase.CartProfile = "AmazonSettlement" Then
                                        ErrorLogHandling.DoErrorsNoReturnCancelStop(pOutReason, "ERROR", "", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                                    End If
                                    aaaBase.ThisCustomerListID = ""
                                    If CommonM.retB = 2 Then
                                        pOutReason = pOutReason & " Customer Query Failed " & StatusCode & " " & StatusMessage
                                        GoTo Done
                                    End If
                                    ' In the AmazonSettlement prompt, Yes (6) skips the order
                                    ' and No (7) stops the import.
                                    If CommonM.retB = MsgBoxResult.Yes Then
                                        aaaBase.SkipOrder = aaaBase.OrderIDStr
                                        GoTo NextRec
                                    End If
                                    If CommonM.retB = MsgBoxResult.No Then GoTo Done
                                    ' When adding customers is turned off, a missing customer
                                    ' stops the import whatever the answer to the prompt. When
                                    ' it is on, the flow goes on and the customer is added
                                    ' later by AddTheCustomer.
                                    If Not chkAddCust.Checked Then
                                        CommonM.Msg = "Customer Not Defined in QBPOS and settings are not set to add customers " & vbCrLf & mUseCustNm & ", Row=" & CommonM.InCntWorkingOn
                                        pOutReason = pOutReason & CommonM.Msg
                                        ErrorLogHandling.DoErrorsNoReturnStdCancel(CommonM.Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                                        If CommonM.retB = MsgBoxResult.Cancel Then lblMsg.Text = "Cancelled (PIT04171) " & CommonM.Msg
                                        GoTo Done
                                    End If
                                    CommonM.fnDebug("PI - Will be adding the customer ", 5, False, True, True, False, False, 100000, 10000000)
                                Else
                                    If sWork <> "" Then aaaBase.ThisCustomerListID = sWork
                                    CommonM.WhereAT = "PI - MyCust Col Count "
                                    i = MyCust.Count
                                    ' With more than one match, the matches are told apart in
                                    ' this order: the cleaned phone compared with Phone to
                                    ' Phone4, then the postal code, then, when that option is
                                    ' on, the bill street lines compared with BADDR1 to
                                    ' BADDR4. CustDescAR collects each candidate's phones,
                                    ' postal code and streets for the prompt.
                                    If i > 1 Then
                                        Dim sZipThis As String = ""
                                        Dim bFound As Boolean = False
                                        GetFldIfThere(sZipThis, pgmFBPOSTALCODE, False, 0, False, Nothing, True)
                                        If sZipThis = "" Then GetFldIfThere(sZipThis, pgmFSPOSTALCODE, True, 0, False, Nothing, True)
                                        GetFldIfThere(sPhoneClean, pgmFPHONE, True, 0, False, Nothing, True)
                                        If sPhoneClean = "" Then GetFldIfThere(sPhoneClean, pgmFPHONE2, True, 0, False, Nothing, True)
                                        sPhoneClean = CommonM.PhoneNoClean(sPhoneClean)
                                        Dim CustDescAR() As String
                                        Dim CustDescNdx As Integer = 0
                                        i = MyCust.Count
                                        ReDim CustDescAR(i)
                                        For Each CustomerRet In MyCust
                                            QBPOSGetVal(CustomerRet.Phone, sFldB, True, False)
                                            If sFldB = "" Then QBPOSGetVal(CustomerRet.Phone2, sFldB, True, False)
                                            ' PhoneNoClean is applied to both sides before
                                            ' comparing, so differences in phone formatting do
                                            ' not prevent a match.
                                            If sFldB <> "" AndAlso UCase(CommonM.PhoneNoClean(sFldB)) = sPhoneClean Then
                                                bFound = True
                                                Exit For
                                            End If
                                            CustDescAR(CustDescNdx) &= sFldB.Trim() & " "
                                            If sFldB = "" Then QBPOSGetVal(CustomerRet.Phone3, sFldB, True, False)
                                            If sFldB <> "" AndAlso CommonM.PhoneNoClean(sFldB) = sPhoneClean Then
                                                bFound = True
                                                Exit For
                                            End If
                                            CustDescAR(CustDescNdx) &= sFldB.Trim() & " "
                                            If sFldB = "" Then QBPOSGetVal(CustomerRet.Phone4, sFldB, True, False)
                                            If sFldB <> "" AndAlso CommonM.PhoneNoClean(sFldB) = sPhoneClean Then
                                                bFound = True
                                                Exit For
                                            End If
                                            CustDescAR(CustDescNdx) &= sFldB.Trim() & " "
                                            ' The billing postal code is used. When it is empty,
                                            ' the first ship address's postal code is used
                                            ' instead. A candidate whose postal code is set but
                                            ' different goes straight to the next candidate,
                                            ' skipping the street comparison.
                                            If CustomerRet.BillAddress IsNot Nothing Then
                                                QBPOSGetVal(CustomerRet.BillAddress.PostalCode, sFldA, True, False)
                                                If CustomerRet.ShipAddressList IsNot Nothing Then
                                                    i2 = CustomerRet.ShipAddressList.Count
                                                    i2 = 0
                                                    If sFldA = "" Then QBPOSGetVal(CustomerRet.ShipAddressList.GetAt(i2).PostalCode, sFldA, True, False)
                                                    CustDescAR(CustDescNdx) = sFldA & " " & CustDescAR(CustDescNdx) & " "
                                                End If
                                                If sFldA <> "" Then
                                                    If sZipThis = sFldA Then
                                                        bFound = True
                                                        Exit For
                                                    End If
                                                    GoTo NextCust
                                                End If
                                            End If
                                            If chkQBNameLookupBillAddr.Checked Then
                                                sFldA = "" : sFldB = ""
                                                If CustomerRet.BillAddress IsNot Nothing Then
                                                    QBPOSGetVal(CustomerRet.BillAddress.Street, sFldA, True, False)
                                                    QBPOSGetVal(CustomerRet.BillAddress.Street2, sFldB, True, False)
                                                    If sFldA <> "" OrElse sFldB <> "" Then
                                                        CustDescAR(CustDescNdx) &= sFldA & " " & sFldB
                                                        For j = pgmFBADDR1 To pgmFBADDR4
                                                            GetFldIfThere(sFldC, j, True, 0, False, Nothing, True)
                                                            If sFldC <> "" Then
                                                                If sFldA = sFldC Then
                                                                    bFound = True
                                                                    Exit For
                                                                End If
                                                                If sFldB = sFldC Then
                                                                    bFound = True
                                                                    Exit For
                                                                End If
                                                            End If
                                                        Next
                                                    End If
                                                End If
                                            End If
NextCust:
                                            CommonM.WhereAT = "PI - Next Cust M "
                                            CustDescNdx += 1
                                        Next

                                        ' With no deciding match, the use-first option takes
                                        ' MyCust(1), since a Collection starts at 1. The ask
                                        ' option shows the candidates. Unless one is picked,
                                        ' that path ends the import through Done, returning
                                        ' True only when retB is 0 or 1.
                                        If Not bFound Then
                                            If optQBPOSNameIfDupUse1st.Checked Then
                                                FoundCustRet = MyCust(1)
                                            ElseIf optQBPOSNameIfDupUseLast.Checked Then
                                                i = MyCust.Count
                                                FoundCustRet = MyCust(i)
                                            ElseIf optQBPOSNameIfDupAsk.Checked Then
                                                CommonM.Msg = "Customer query resulting in multiple hits - do not know which to use for" & vbCrLf & vbCrLf & mUseCustNm & vbCrLf & vbCrLf & "Pick from list?, Row=" & CommonM.InCntWorkingOn
                                                ErrorLogHandling.DoErrorsNoReturnStdCancel(CommonM.Msg, "ERROR", "", MsgBoxStyle.YesNoCancel, CType(-99, MsgBoxResult), False, False, True, MsgBoxResult.Ok, True, Nothing)
                                                If CommonM.retB = MsgBoxResult.Yes Then
                                                    CommonM.Msg = "Multiple " & mUseCustNm & " found in QBPOS. Please select the one to use, Row=" & CommonM.InCntWorkingOn
                                                    i2 = 1
                                                    For i = 0 To CustDescNdx - 1
                                                        s = Trim(CustDescAR(i))
                                                        If s <> "" Then CommonM.Msg &= vbCrLf & (i + 1) & " " & s
                                                    Next
                                                    ErrorLogHandling.WriteLog(CommonM.Msg, False, "", "", "", "", "", "")
                                                    s = ""
                                                    Do While Not (IsNumeric(s) AndAlso Val(s) > 0 AndAlso Val(s) <= CustDescNdx)
                                                        s = InputBox(CommonM.Msg, "", "1", -1, -1)
                                                        If s = "" Then Exit Do
                                                        If IsNumeric(s) AndAlso Val(s) > 0 AndAlso Val(s) <= CustDescNdx Then FoundCustRet = MyCust(CInt(Val(s)))
                                                    Loop
                                                End If
                                                If Not (CommonM.retB = MsgBoxResult.Yes AndAlso s <> "") Then
                                                    If CommonM.retB = MsgBoxResult.Cancel Then lblMsg.Text = "Cancelled (PIT04171B) " & CommonM.Msg
                                                    ReturnTrue = CommonM.retB = 0 OrElse CommonM.retB = 1
                                                    pOutReason = CommonM.Msg
                                                    GoTo Done
                                                End If
                                            End If
                                        Else
                                            ' After Exit For, the For Each variable CustomerRet
                                            ' is left holding the matching candidate.
                                            FoundCustRet = CustomerRet
                                        End If
                                    End If
                                    CustomerRet = FoundCustRet
                                    ' A customer that is not yet in the local cache is added
                                    ' to the arrays, so later rows can find it without
                                    ' querying QBPOS.
                                    If ThisCustomerNdx < 0 Then CopyCustomerObjToAR(CustomerRet, True, True)
                                    CommonM.WhereAT = "PI - Next Cust M 22222 "
                                End If
                            End If
                        End If
                    Else
                        CommonM.WhereAT = "PI - Next Cust M 44444444 "
                        aaaBase.ThisCustomerQueriedBol = True
                        ' On later records of a customer that was already queried, the ListID
                        ' is read from the done-control entry for this order. The query that
                        ' follows uses the name and that ListID.
                        aaaBase.ThisCustomerListID = DoneControlM.DoneCtlGetListIdFromOrderID(aaaBase.OrderIDStr, "x", -4, "", pOutReason)
                        If mUseCustNm = "" AndAlso MainUseFirstName = "" AndAlso aaaBase.ThisCustomerListID = "" Then
                            CommonM.WhereAT = "PIT 4874, Names blank "
                            s = aaaBase.OrderIDStr
                            pOutReason = "No Customer to query orderid=" & aaaBase.OrderIDStr & " Record#=" & CommonM.InCntWorkingOn & " Interface=" & aaaBase.FormMain.cboStoreCurrent.Text
                            lblMsg.Text = pOutReason
                            ErrorLogHandling.DoErrorsNoReturnCancelStop(lblMsg.Text, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                            If CommonM.retB = MsgBoxResult.Cancel Then GoTo Done
                            aaaBase.SkipOrder = aaaBase.OrderIDStr
                            GoTo NextRec
                        End If
                        If Not SkipCustLookup Then
                            If Not QBPOSCommon.QBPOSCustomerQuerySub(mUseCustNm, MainUseFirstName, "", False, Nothing, "", aaaBase.ThisCustomerListID, "", True, 300, Nothing, False, "", True, sWork, EditSequence, CustomerRet, bIsOrigCustNm, True, "ListID,TimeCreated,TimeModified,EditSequence,Name,FullName,IsActive,ParentRef,Sublevel,IsAcceptingChecks,IsUsingCharngeAccount,IsUsingQithQB,CustomerDiscType,CustomerDiscPercent,CompanyName,Salutation,FirstName,MiddleName,LastName,Suffix,BillAddress,BillAddressBlock,PrintAs,Phone,Phone2,Phone3,Phone4,Fax,Email,Contact,AltContact,CustomerType,PriceLevelNumber,StoreExchangeStatus,TaxCategory,SalesRepRef,Balance,TotalBalance,SalesTaxCodeRef,ItemSalesTaxRef,SalesTaxCountry,ResaleNumber,AccountBalance,AccountNumber,AccountLimit,PreferredPaymentMethodRef,CreditCardInfo,JobStatus,JobStartDate,JobProjectedEndDate,JobEndDate,JobDesc,JobTypeRef,Notes,IsStatementWithParent,DeliveryMethod,PriceLevelRef,DataExtRet", "", "", Nothing, "", "", False, "") Then
                                CommonM.fnDebug("PI - Customer Query Failed at Have Cust (2)" & mUseCustNm & " " & ListID, 5, False, True, True, False, False, 100000, 10000000)
                                If CommonM.retB = 2 Then GoTo Done
                                ' If this query fails, AmazonSettlement orders move on to the
                                ' next record. Other carts go on without a customer record.
                                If aaaBase.CartProfile = "AmazonSettlement" Then GoTo NextRec
                            Else
                                If sWork <> "" Then aaaBase.ThisCustomerListID = sWork
                            End If
                        End If
                        If CustomerRet IsNot Nothing Then
                            QBPOSGetVal(CustomerRet.TaxCategory, CustTaxCategory, False, False)
                        End If
                    End If
                End If

                ' An order already marked done as an Invoice is logged and skipped as a whole
                ' order.
                If DoneControlM.IsItDoneForStore(aaaBase.OrderIDStr, CommonM.L3, "", "Invoice", "FALSE", pOutReason) Then
                    CommonM.Msg = "Ignoring order record that was done " & aaaBase.OrderIDStr
                    ErrorLogHandling.WriteLog("INFO" & vbTab & CommonM.InCntWorkingOn & vbTab & vbTab & vbTab & CommonM.Msg, False, "", "", "", "", "", "")
                    aaaBase.SkipOrder = aaaBase.OrderIDStr
                    GoTo Skip3Rec
                End If
                If pOutReason <> "" Then CommonM.fnDebug("PIT, Is it done for Interface returned " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)

                If Not optTempPurchaseOrder.Checked Then
                    ' When the ListID is known, the tax category is read from CustomerRet,
                    ' when that record has been set by one of the lookups above.
                    If aaaBase.ThisCustomerListID <> "" Then
                        CommonM.WhereAT = "PI - Next Cust M 555555555555 "
                        If optCust1Name(aaaBase.ThisStoreNdx).Checked Then
                            CustomerRet = Cust1Ret
                            If ThisCustomerNdx > -1 AndAlso CustomerListIDAR(ThisCustomerNdx) <> "" Then
                                Cust1ListID = CustomerListIDAR(ThisCustomerNdx)
                            ElseIf CustomerRet IsNot Nothing Then
                                aaaBase.ThisCustomerListID = CustomerRet.ListID.GetValue()
                            End If
                        End If
                        If CustomerRet IsNot Nothing Then QBPOSGetVal(CustomerRet.TaxCategory, CustTaxCategory, False, False)
                        Taxes.useCustTaxCategory = CustTaxCategory
                    Else
                        CommonM.WhereAT = "PI - Next Cust M 7777777777 "
                        ' A customer is added only when the lookup ran and was not skipped,
                        ' adding is allowed, and neither the single-customer nor the purchase
                        ' order mode is on. Both name parts blank means no customer is added.
                        If Not SkipCustLookup AndAlso aaaBase.ThisCustomerQueriedBol AndAlso chkAddCust.Checked AndAlso Not optCust1Name(aaaBase.ThisStoreNdx).Checked AndAlso Not optTempPurchaseOrder.Checked Then
                            If CustomerNewName = "" Then CustomerNewName = aaaBase.useCustNm
                            s = aaaBase.useCustLastNm
                            t = aaaBase.useCustFirstNm
                            If Trim(Trim(s) & Trim(t)) = "" Then
                                CommonM.fnDebug("Not adding customer - names blank", 5, False, True, True, False, False, 100000, 10000000)
                            Else
                                If Not AddTheCustomer(s, t, "B", "") Then
                                    If CommonM.retB = 2 Then
                                        pOutReason = pOutReason & " Add The CUstomer failed"
                                        GoTo Done
                                    End If
                                End If
                            End If
                        End If
                    End If

                    CommonM.WhereAT = "PI - is paid "
                    aaaBase.IsPaid = False
                    ' TheAmt is the order total. IsPaidStr is read from the is-paid field for
                    ' the test below.
                    CommonM.TheAmt = CommonM.GetAmt(pgmFAmt, Nothing, 0, CommonM.B, 0, "", sWork)
                    CommonM.TheAmtDbl = Val(CommonM.TheAmt)
                    GetFldIfThere(IsPaidStr, pgmFIsPaid, False, 0, CommonM.B2, Nothing, True)
                    aaaBase.mMarkPending = chkMarkPending.Checked
                    ' The order is marked pending when its status equals one of the pending
                    ' codes, compared upper-cased. This only happens when both the pending and
                    ' the ignore code lists have entries.
                    If aaaBase.PendingCodesNdx > 0 Then
                        If aaaBase.IgnoreCodesNdx > 0 Then
                            If Len(aaaBase.sOrderStatus) > 0 Then
                                For i = 0 To aaaBase.PendingCodesNdx - 1
                                    If aaaBase.sOrderStatus = UCase(aaaBase.PendingCodesAR(i)) Then
                                        aaaBase.mMarkPending = True
                                        Exit For
                                    End If
                                Next
                            End If
                        End If
                    End If

                    CommonM.WhereAT = "PI - chkUse PaymentInfo Checked "
                    If chkUsePaymentInfo.Checked Then
                        GetFldIfThere(PaymentAmtStr, pgmFPaymentAmt, False, 0, False, Nothing, True)
                        PaymentAmtStr = CommonM.GetAmt(pgmFPaymentAmt, Nothing, 0, CommonM.B, 0, "", sWork)
                        PaymentAmtDbl = Val(PaymentAmtStr)
                        ' AndAlso binds tighter than OrElse. The order is therefore paid when
                        ' the flag is "1", "Y" or "T", or when the payment equals a non-zero
                        ' total. Example: total 50 and payment 50 is paid; total 0 and payment
                        ' 0 is not. Without the payment-info option every order is paid.
                        If IsPaidStr = "1" OrElse UCase(IsPaidStr) = "Y" OrElse UCase(IsPaidStr) = "T" OrElse PaymentAmtDbl = CommonM.TheAmtDbl AndAlso CommonM.TheAmtDbl <> 0 Then
                            aaaBase.IsPaid = True
                        Else
                            aaaBase.IsPaid = False
                        End If
                    Else
                        aaaBase.IsPaid = True
                    End If

                    ' A payment method that contains any listed entry, compared upper-cased as
                    ' a substring, is marked unpaid and its payment is cleared. Example: "Cash
                    ' on Delivery" matches the entry "delivery".
                    If aaaBase.FormSettings.chkPaymentMethodDontIf.Checked AndAlso aaaBase.FormSettings.txtPaymentMethodDontIf.Text <> "" AndAlso aaaBase.PaymentMethodDontNdx > -1 AndAlso PaymentMethod <> "" Then
                        t = UCase(PaymentMethod)
                        For i = 0 To aaaBase.PaymentMethodDontNdx
                            s = UCase(aaaBase.PaymentMethodsDontPayAR(i))
                            If s <> "" Then
                                If InStr(t, s) > 0 Then
                                    aaaBase.IsPaid = False
                                    PaymentAmtDbl = 0
                                    PaymentAmtStr = ""
                                    Exit For
                                End If
                            End If
                        Next
                    End If
                    ' Paid is worked out again from the amounts. After a don't-pay match the
                    ' payment is 0, so the order stays unpaid.
                    If Not aaaBase.IsPaid Then
                        aaaBase.IsPaid = PaymentAmtDbl > 0 AndAlso PaymentAmtDbl = CommonM.TheAmtDbl
                    End If
                    ' Switching the radio buttons decides the document type for this order:
                    ' paid orders become sales receipts and unpaid ones sales orders.
                    If optSalesReceiptIfPaid.Checked Then
                        If aaaBase.IsPaid Then optTempSalesReceipt.Checked = True Else optTempSalesOrder.Checked = True
                    End If
                End If
                GoTo AfterCust
' Same customer as the previous record, so only the order amount needs to be read again.
SameCust:
                CommonM.TheAmt = CommonM.GetAmt(pgmFAmt, Nothing, 0, CommonM.B, 0, "", sWork)
                CommonM.TheAmtDbl = Val(CommonM.TheAmt)
AfterCust:
                CommonM.WhereAT = "PI - DoShip Method Item Stuff"
                If Not DoShipMethodItemStuff() Then GoTo Done

                ' ProcessLineItem adds this row's item line. A negative result skips the rest
                ' of the order; below -2 with Cancel it stops the import. A result of 1 also
                ' skips. The stop flag is checked both before and after DoEvents.
                i = ProcessLineItem(NdxLastDLMThisRec, "")
                If CommonM.bStop Then
                    CommonM.bStopIgnore = False
                    CommonM.retB = 2
                    GoTo Done
                End If
                If i < 0 Then
                    If i < -2 AndAlso CommonM.retB = 2 Then GoTo Done
                    GoTo Skip3Rec
                End If
                If i = 1 Then GoTo Skip3Rec
                CommonM.DoEvents()
                If CommonM.bStop Then
                    CommonM.bStopIgnore = False
                    CommonM.retB = 2
                    GoTo Done
                End If

                ' A separate shipping line is added only when all of these hold: shipping is
                ' non-zero, the company uses shipping items, a shipping item is set, shipping
                ' is not combined, and this line's shipping is above 0. Without a shipping
                ' item the charge is only noted in the debug log.
                If aaaBase.dTotalShipping <> 0 Then
                    If aaaBase.FormSettings.chkQBOEUseShippingItems(aaaBase.ThisCompanyNdx).Checked Then
                        If Trim(aaaBase.UseShipMethodItem) = "" Then
                            CommonM.Msg = "No Shipping Item for shipping charge - Shipping ignored rec#=" & (CommonM.InCnt - 1)
                            CommonM.fnDebug("Do it " & CommonM.Msg, 5, False, True, True, False, False, 100000, 10000000)
                        Else
                            If Not chkCombineShippingCharges.Checked AndAlso Val(sLineShipAmt) > 0 Then
                                If Not LineAdd(mUseCustNm, "", aaaBase.UseShipMethodItem, "", "", sLineShipAmt, "", True, ShipMethod, Template, Associate, aaaBase.UseClass, "", aaaBase.mMarkPending, False, "", "", sMemo, aaaBase.ARAccnt, "", DocNumWithPrefix, "", False, "") Then GoTo Done
                                aaaBase.iAddedLines += 1
                            End If
                        End If
                    End If
                End If

                ' Handling follows the same rules, but a missing handling item gives a
                ' warning, and Cancel stops the import.
                If dTotalHandling <> 0 Then
                    If Not DoingQBOE Then
                        If Len(Trim(cboItemHandling.Text)) = 0 Then
                            CommonM.Msg = "No Handling Item for Handling charge - Handling ignored rec#=" & (CommonM.InCnt - 1)
                            CommonM.fnDebug("Do it " & CommonM.Msg, 5, False, True, True, False, False, 100000, 10000000)
                            ErrorLogHandling.DoErrorsNoReturn(CommonM.Msg, "WARNING" & vbTab & CommonM.InCntWorkingOn & vbTab & CommonM.Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                            If CommonM.retB = MsgBoxResult.Cancel Then GoTo Done
                        Else
                            If Not chkCombineHandlingCharges.Checked AndAlso Val(sLineHandlingAmt) > 0 Then
                                If Not LineAdd(mUseCustNm, "", cboItemHandling.Text, "", "", sLineHandlingAmt, "", True, ShipMethod, Template, Associate, aaaBase.UseClass, "", aaaBase.mMarkPending, False, "", "", sMemo, aaaBase.ARAccnt, "", DocNumWithPrefix, "", aaaBase.FormMain.chkTendorForEachItem.Checked, pOutReason) Then GoTo Done
                                aaaBase.iAddedLines += 1
                            End If
                        End If
                    End If
                End If

                ' Other charges follow the same pattern and are posted with TheItemOtherDesc
                ' as the line description.
                If dTotalOther <> 0 Then
                    If Not DoingQBOE Then
                        If Trim(cboItemOther.Text) = "" Then
                            CommonM.Msg = "No Other Item for Other charge - Other ignored rec#=" & (CommonM.InCnt - 1)
                            CommonM.fnDebug("Do it " & CommonM.Msg, 5, False, True, True, False, False, 100000, 10000000)
                            ErrorLogHandling.DoErrorsNoReturn(CommonM.Msg, "WARNING" & vbTab & CommonM.InCntWorkingOn & vbTab & CommonM.Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                            If CommonM.retB = 2 Then GoTo Done
                        Else
                            If Not chkCombineOtherCharges.Checked AndAlso Val(sLineOtherAmt) > 0 Then
                                If Not LineAdd(mUseCustNm, "", cboItemOther.Text, "", "", sLineOtherAmt, TheItemOtherDesc, True, ShipMethod, Template, Associate, aaaBase.UseClass, "", aaaBase.mMarkPending, False, "", "", sMemo, aaaBase.ARAccnt, "", DocNumWithPrefix, "", aaaBase.FormMain.chkTendorForEachItem.Checked, pOutReason) Then GoTo Done
                                aaaBase.iAddedLines += 1
                            End If
                        End If
                    End If
                End If

                ' Each of the three Another amount columns is multiplied by
                ' ThisXRateToBaseDbl and added to dTotalAnother.
                ' Example, with a rate of 1: "5" and "2.50" give 7.50.
                For i = pgmFAnotherAmt To pgmFAnotherAmt + 3 - 1
                    s = CommonM.GetAmt(i, Nothing, 0, False, 0, "", "")
                    If Len(s) > 0 Then dTotalAnother += CommonM.FixVal(s, False, True) * MultiCurrency.ThisXRateToBaseDbl
                    If dTotalAnother <> 0 Then sAnotherAmt = Format(dTotalAnother, "0.00")
                Next
                sLineAnotherAmt = Format(dTotalAnother, aaaBase.FormatAmt)
                ' The Another total is also counted in the transaction's tender amount,
                ' whether or not a line is posted for it.
                aaaBase.TotalTransTenderAmt += dTotalAnother
                If dTotalAnother <> 0 Then
                    If Trim(cboItemAnother.Text) = "" Then
                        CommonM.Msg = "No Another Item specified but there is Another charge - Another ignored rec#=" & (CommonM.InCnt - 1) & " amount=" & Format(dTotalAnother, aaaBase.FormatAmt)
                        CommonM.fnDebug("Do it " & CommonM.Msg, 5, False, True, True, False, False, 100000, 10000000)
                        ErrorLogHandling.DoErrorsNoReturnCancelStop(CommonM.Msg, "WARNING" & vbTab & CommonM.InCntWorkingOn & vbTab & CommonM.Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                        If CommonM.retB = MsgBoxResult.Cancel Then GoTo Done
                    Else
                        QBPOSGetVal(TheItemAnotherRet.Desc2, sWork, False, False)
                        If Not aaaBase.FormQBCompany.chkCombineAnotherCharges.Checked AndAlso Val(sLineAnotherAmt) > 0 Then
                            ' After the Another line is added, dTotalAnother is reset so that
                            ' the same amount is not posted again.
                            If Not LineAdd(mUseCustNm, "", cboItemAnother.Text, "", "", sLineAnotherAmt, TheItemAnotherDesc, True, ShipMethod, Template, Associate, aaaBase.UseClass, "", aaaBase.mMarkPending, False, "", "", sMemo, aaaBase.ARAccnt, "", DocNumWithPrefix, "", aaaBase.FormMain.chkTendorForEachItem.Checked, pOutReason) Then GoTo Done
                            dTotalAnother = 0
                            aaaBase.iAddedLines += 1
                        End If
                    End If
                End If

' Processed records and skipped records both reach this point, so the break check runs for every
' row. This is how a skipped order still ends cleanly when the next order begins.
Skip3Rec:
                tUseName = aaaBase.useCustNm
                nUseName = aaaBase.nxtUseCustNm
                CommonM.WhereAT = "Before Break"
                CommonM.fnDebug("Process It, Check for Break " & nDocNumRaw & "=" & tDocNum & " " & tName & "=" & Me.Name, 5, False, True, True, False, False, 100000, 10000000)
                ' Catches a row with no document number and no name, but with an item and an
                ' amount, after the third record. Unless the order is being skipped, the user
                ' is warned and the row is passed over.
                If tDocNum = "" AndAlso tName = "" AndAlso tFirNm = "" AndAlso tLstNm = "" AndAlso CommonM.InCnt > 3 AndAlso Item <> "" AndAlso LineAmtStr <> "" Then
                    If SkippingSubOrder OrElse TestStr = "" AndAlso EofSwt Then GoTo NextRec
                    CommonM.Msg = "There is no DocNum and no name but not a blank line "
                    ErrorLogHandling.DoErrorsNoReturnStd(CommonM.Msg, "WARNING", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    If CommonM.retB = MsgBoxResult.Cancel Then
                        lblMsg.Text = "Opreration Canceled (PI3140)"
                        GoTo Done
                    End If
                    GoTo NextRec
                End If

                ' When stopped, the current record number is saved in txtResumeRecNo so a
                ' later run can resume from that record.
                Application.DoEvents()
                If CommonM.bStop Then
                    CommonM.bStop = False
                    CommonM.retB = 2
                    txtResumeRecNo.Text = CStr(CommonM.InCntWorkingOn)
                    GoTo Done
                End If
                ' A skipped order whose dynamic action was "--IGNORE--" is flagged as done for
                ' Invoice, unless store option 12 is set. ProcessItSaveLastOrder is updated
                ' next, so this happens only once per order.
                If aaaBase.SkipOrder <> "" AndAlso aaaBase.SkipOrder = tDocNumRaw AndAlso ProcessItSaveLastOrder <> aaaBase.OrderIDStr AndAlso DynamicTrnsAction = "--IGNORE--" Then
                    If Not aaaBase.FormStoresAdvanced.lstOptsStore(aaaBase.ThisStoreNdx).GetItemChecked(12) Then
                        If Not FlagTheOrder("Invoice", pOutReason) Then
                            pOutReason = "Unable to flag ignored/skipped order (" & aaaBase.OrderIDStr & ") " & pOutReason
                            ErrorLogHandling.WriteLog(pOutReason, False, "", "", "", "", "", "")
                        End If
                    End If
                End If
                ProcessItSaveLastOrder = aaaBase.OrderIDStr
                BreakOk = False
                DidTheBreak = False
                ' When both rows have no document number, order ID or date and carry the same
                ' name, there is no break to test. Jumping to SkipGoto also bypasses the
                ' end-of-file checks and the SaveCust update under NextRec.
                If nDocNumRaw = "" AndAlso tDocNumRaw = "" AndAlso nOrderID = "" AndAlso tOrderID = "" AndAlso tTrnDateRaw = "" AndAlso nTrnDateRaw = "" AndAlso tName = nName Then GoTo SkipGoto

                ' A new document number, order ID or name means the current order is complete.
                ' An order whose customer matches SkipName is cleared without posting.
                ' Otherwise DoTheBreak posts it, and a failed post returns the result of
                ' BreakRtnFailed.
                If Not (nDocNumRaw = tDocNumRaw AndAlso nOrderID = tOrderID) OrElse tName <> nName Then
                    If aaaBase.useCustNm = aaaBase.SkipName AndAlso aaaBase.SkipName <> "" Then
                        CommonM.fnDebug("Process It,  Doing Break Rtn AFter No Picks  (1) ShipName =" & aaaBase.SkipName, 5, False, True, True, False, False, 100000, 10000000)
                        ClearAllFldsAfterBreak()
                        BreakRtnAfterNoPicks()
                    Else
                        BreakOk = DoTheBreak(pOutReason)
                        CommonM.B = ClearAllFldsAfterBreak()
                        DidTheBreak = True
                        If Not BreakOk AndAlso CommonM.retB = 2 Then GoTo Done
                        If BreakOk Then aaaBase.FormSettings.PickTicketsAdd2ItemX()
                        BreakRtnAfterNoPicks()
                        If Not BreakOk Then Return BreakRtnFailed()
                    End If
                    ' After a break the code goes straight to Again, skipping the end-of-file
                    ' checks under NextRec for this pass.
                    GoTo Again
                End If
                ' The extra name and date comparison below applies only when orders are
                ' grouped by customer name alone.
                If Not optCustNameOnly(aaaBase.ThisStoreNdx).Checked Then GoTo Again

                ' In name-only grouping, the order breaks when any form of the name, or the
                ' transaction date, differs between the current and the next row.
                If Not (tName = nName AndAlso nFirNm = tFirNm AndAlso nLstNm = tLstNm AndAlso nUseName = tUseName AndAlso aaaBase.nxtUseCustNm = aaaBase.useCustNm) OrElse tTrnDateRaw <> nTrnDateRaw Then
                    If aaaBase.useCustNm = aaaBase.SkipName AndAlso aaaBase.SkipName <> "" Then
                        CommonM.fnDebug("Process It, Doing Break Rtn AFter No Picks (2) ShipName =" & aaaBase.SkipName, 5, False, True, True, False, False, 100000, 10000000)
                        BreakRtnAfterNoPicks()
                    Else
                        BreakOk = DoTheBreak("")
                        DidTheBreak = True
                        If BreakOk Then aaaBase.FormSettings.PickTicketsAdd2ItemX()
                        BreakRtnAfterNoPicks()
                        If Not BreakOk Then Return BreakRtnFailed()
                    End If
                ElseIf Not (nFirNm = tFirNm AndAlso nLstNm = tLstNm AndAlso nName = tName AndAlso nUseName = tUseName AndAlso aaaBase.nxtUseCustNm = aaaBase.useCustNm) OrElse tTrnDateRaw <> nTrnDateRaw Then
                    If aaaBase.useCustNm = aaaBase.SkipName AndAlso aaaBase.SkipName <> "" Then
                        CommonM.fnDebug("Process It,  Doing Break Rtn AFter No Picks (3) ShipName =" & aaaBase.SkipName, 5, False, True, True, False, False, 100000, 10000000)
                        BreakRtnAfterNoPicks()
                    Else
                        BreakOk = DoTheBreak("")
                        DidTheBreak = True
                        If BreakOk Then aaaBase.FormSettings.PickTicketsAdd2ItemX()
                        BreakRtnAfterNoPicks()
                        If Not BreakOk Then Return BreakRtnFailed()
                    End If
                End If
                SaveCust = "A"
                ' Counts rows that reached this point without a break. Once it is above 0, the
                ' first-row snapshot at the top of the loop is no longer taken.
                TrnsRecCnt += 1

' For file input, the first time SysFileNoMoreData is seen only EofSwt is set. This allows one
' more pass to handle the buffered look-ahead row, and the next pass exits.
NextRec:
                CommonM.WhereAT = "After Next Rec"
                If EofSwt Then Exit Do
                If Not DoingXLS Then
                    If CommonM.SysFileNoMoreData Then
                        If EofSwt Then Exit Do
                        EofSwt = True
                    End If
                Else
                    ' For spreadsheet input, end of data is reached when InMax is passed.
                    ' Without a maximum, it is reached after more consecutive blank rows than
                    ' the limit allows. Example: with a limit of 3, the fourth blank row in a
                    ' row ends the input.
                    If CommonM.InMax > 0 Then
                        If CommonM.InCnt > CommonM.InMax Then EofSwt = True
                    Else
                        s = Trim(Join(CommonM.Flds, ""))
                        If s = "" Then
                            YahooMergeM.Brows += 1
                            If YahooMergeM.Brows > Val(My.Forms.frmSpecial.lblMaxBlankRows.Text) Then EofSwt = True
                        Else
                            YahooMergeM.Brows = 0
                        End If
                    End If
                End If

                ' SaveCust lets the next record take the SameCust shortcut when the customer
                ' name does not change.
                SaveCust = aaaBase.useCustNm : aaaBase.LastAmtStr = LineAmtStr
Again:
SkipGoto:
                ' After a posted order, SkipOrder is cleared and the status line is refreshed.
                ' In step-through mode, Cancel stops the import and sets the resume point to
                ' the previous record, No turns stepping off, and Yes moves on to the next
                ' order.
                If DidTheBreak Then
                    aaaBase.SkipOrder = ""
                    lblMsg.Text = "Doing Order=" & aaaBase.sLastOrder & ", Rec=" & CommonM.InCntWorkingOn & ", Added Sales Trns=" & CommonM.TheCountsAR(12) & ", Errs=" & CommonM.TheCountsAR(0) & ", Receive Payments=" & CommonM.TheCountsAR(17) & ", Items added=" & CommonM.TheCountsAR(5) & ", Changed Items=" & CommonM.TheCountsAR(6) & ", Customers Added=" & CommonM.TheCountsAR(10) & ", Changed Customers=" & CommonM.TheCountsAR(11) & ", Terms Added=" & CommonM.TheCountsAR(21) & ", ShipMethods Added=" & CommonM.TheCountsAR(22) & ", PaymentMethods Added=" & CommonM.TheCountsAR(23) & ", POs Added=" & CommonM.TheCountsAR(19) & ", Total Orders Amt=" & Format(CommonM.dTotalOrderAmtThisRun, "$#,##0.00")
                    If chkStepThru.Checked Then
                        CommonM.retB = MessageBox.Show(Me, "Order Stepping (i.e. Test Mode). Continue Stepping? Cancel to Terminate import " & vbCrLf & vbCrLf & "Stopped on orderId=" & aaaBase.OrderIDStr & "/" & CommonM.TheRefNo & " MarketPlaceId=" & aaaBase.ClientMarketPlaceOrderId & " row=" & CommonM.InCntWorkingOn & vbCrLf, "VelmeLor", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                        If CommonM.retB = MsgBoxResult.Cancel Then
                            lblMsg.Text = "Canceled - from Stepping "
                            txtResumeRecNo.Text = CStr(CommonM.InCntWorkingOn - 1)
                            pOutReason = "PIT Step Cancel"
                            CommonM.fnDebug(pOutReason, 5, False, True, True, False, False, 100000, 10000000)
                            Exit Do
                        End If
                        If CommonM.retB = MsgBoxResult.No Then chkStepThru.Checked = False
                    End If
                End If
                ' The loop ends once the input is exhausted and the current row is blank.
                If TestStr = "" AndAlso EofSwt Then
                    Exit Do
                End If
            Loop

            If aaaBase.iAddedLines > 0 Then CommonM.fnDebug("Process It - End Loop - iAddedlines not zero " & aaaBase.iAddedLines, 5, False, True, True, False, False, 100000, 10000000)

            ' Multi-send results are checked once after the loop. The return value does not
            ' change the result of the method.
            If Not aaaBase.DoMultiSendSyncCheckResults("") Then i = i

            CommonM.fnDebug("Process It Exit ", 5, False, True, True, False, False, 100000, 10000000)
            ReturnTrue = True

        Catch ex As Exception
            ' The message includes the VB error number and any inner exception message. After
            ' the error prompt, control continues to Done and the method returns False.
            pOutReason = "Process It Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then pOutReason &= " " & ex.InnerException.Message
            If CommonM.MyTesting Then Stop
            ErrorLogHandling.DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & CommonM.InCntWorkingOn & vbTab & CommonM.TheName & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try

' Every early exit comes here. ReturnTrue is True only after a normal end of the loop, or after
' the multiple-customer prompt is answered with retB 0 or 1. The Return False for a blank customer
' returns directly and skips this exit logging.
Done:
        CheckDesignerStud("Process it Exit ", True, "")
        CommonM.fnDebug("Process It Exit " & ReturnTrue & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        Return ReturnTrue
    End Function

End Class
