#Region "Imports"

Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Newtonsoft.Json.Linq
Imports WooCommerceNET
Imports WooCommerceNET.WooCommerce.v3


#End Region ' Imports

Partial Public Class frmWebUpload
    Inherits System.Windows.Forms.Form

#Region "Public Methods"

    ''' <summary>
    ''' Collects the stock items changed since the From date, or all items when that option is
    ''' chosen, and uploads them to every selected store. Form settings go first into shared fields
    ''' that the helper routines read. Optional add-only passes handle customers, items and
    ''' transactions. Then the item query runs, and each line from sales receipts, quantity
    ''' adjustments, sales orders, vouchers and purchase orders goes to DBUpDoItemFromTrans. When
    ''' aaaBase.ItemChangedNdx is above zero, DoUploadForAllStores sends the items, and items queued
    ''' for retry are touched afterwards. Exits go through DoneGood, which saves the From date,
    ''' DoneBad or Done1, and a CommonM.retB of 2 is handled as a stop request.
    ''' </summary>
    Public Function DoUpload(Optional ByVal pSkipQuery As Boolean = False, Optional ByVal pContCount As Integer = 0, Optional ByVal pStoreNdxStart As Short = -3, Optional ByVal pStoreNdxEnd As Short = -3, Optional ByRef pOutReason As String = "") As Boolean
        Dim C As Integer = 0
        Dim iFound As Integer = 0
        Dim iNewNdx As Integer
        Dim iBox As Integer = 0
        Dim sMaxLastMod As String = ""
        Dim s4 As String = ""
        Dim sFromDtmCur As String = ""
        Dim sFromTimeCur As String = ""
        Dim sLastOrdAdjAll As String = ""
        Dim sLastOrdAdjCur As String = ""
        Dim sCurFrom As String = ""
        Dim sExtra As String = ""
        Dim sTemp As String = ""
        pOutReason = ""
        CommonM.retB = 0
        Dim dtLastOrdAdjAll As DateTime = Now
        Dim dtMaxLastMod As DateTime = Now
        Dim iCrit As Integer
        Dim iPGtMax As Integer
        Dim bItemsUploadedOK As Boolean
        Dim sItemSearchCriteria As String
        Dim iSt As Integer
        Dim sSearchValue As String
        Dim sFilterAt As String
        Dim s2 As String
        Dim iComparePriceItem As Interop.qbposfc4.ENMatchStringCriterion
        Dim sStartingItemDont As String
        Dim sCriteriaCust As String
        Dim sForceOne As String
        Dim iCount As Integer
        Dim sAgain As String
        Dim objBox As Object
        Dim s2ItemInventoryRetLast As Interop.qbposfc4.IItemInventoryRet
        Dim s1 As String
        Dim s6 As String
        Dim sScratch As String
        Dim sScratch2 As String
        Dim sScratch4 As String
        Dim sScratch5 As String
        Dim bFirst As Boolean
        Dim bGoodResultAll As Boolean
        Dim sPurchaseOrderNumberFirst As String
        Dim sPORetListIDFirst As String
        Dim sPOTxnIDFirst As String

        Try
            ' The department list is split on commas after uppercasing but not trimmed, so
            ' "gift,misc" gives {"GIFT","MISC"} while "gift, misc" keeps a leading space on "
            ' MISC".
            DepartmentCodesToIgnoreAR = Me.txtExcludeItemDepts.Text.ToUpper.Split(New Char() {","c})

            QBPOSCommon.CheckVendorsBounds(False, 100, 100, -3, False)

            ' The add-only checkbox is read for the store index in effect on entry, because the
            ' pStoreNdxStart override below has not been applied yet.
            If chkUpdateAutoActiveItems(aaaBase.ThisStoreNdx).Checked = True Then
                DoingAddOnlyItems = True
                DoingAddOnlyAny = True
            Else
                DoingAddOnlyItems = False
                DoingAddOnlyAny = False
            End If

            ' ReDim without Preserve discards the previous run's per-store quantities and leaves
            ' 21 zeroed rows.
            ReDim aaaBase.ItemChangeQtyAvailAllStoresAR(20, 0)
            ReDim aaaBase.ItemChangeQtyOhAllStoresAR(20)

            ' The count slots read in the final summary are 25 (Failed), 26 (Succeeded), 27
            ' (Request Blocks Sent) and 28 (Items Sent), as labelled there.
            ReDim CommonM.TheCountsAR(50)  ' init to zeroes

            txtInventoryCriteriaVal(aaaBase.ThisStoreNdx).Text = Trim(txtInventoryCriteriaVal(aaaBase.ThisStoreNdx).Text)

            aaaBase.ItemListIDsToTouchLO = New List(Of String)

            TheUpdateCmd = ""

            StoreCriteriaStr = ""

            ' The default of -3 keeps the current store. Any index of 0 or more makes that store
            ' current for the rest of the run.
            If pStoreNdxStart > -1 Then
                aaaBase.ThisStoreNdx = pStoreNdxStart
            End If

            ' Determine if a Vendor query needs to be done
            DoVendorQuery = False  ' init False
            ' The vendor query is flagged as soon as any criteria field reads "VENDOR COMPANY" in
            ' any letter case, and blank fields are skipped.
            For iCrit = 0 To cboInventoryCriteriaFld.Count - 1
                If cboInventoryCriteriaFld(iCrit).Text <> "" Then
                    If cboInventoryCriteriaFld(iCrit).Text.ToUpper = "VENDOR COMPANY" Then
                        DoVendorQuery = True
                        Exit For
                    End If
                End If
            Next iCrit

            StoreCriteriaStr = txtImportCriteriaAll.Text


            ' Each value is trimmed and its tildes become spaces, so "A~B, C" gives "A B" and "C".
            ' This is done only when the current store's criteria value box is not blank.
            ' Otherwise the raw split pieces are kept.
            StoreCritValsAR = Split(StoreCriteriaStr, ",")
            If txtInventoryCriteriaVal(aaaBase.ThisStoreNdx).Text <> "" Then  ' There is at least one user criteria in the text box
                For iCrit = 0 To StoreCritValsAR.Length - 1  ' loop for each criterion desired
                    StoreCritValsAR(iCrit) = Replace(Trim(StoreCritValsAR(iCrit)), "~", " ")
                Next iCrit
            End If

            ' Reallocating to the same upper bound without Preserve clears every entry and keeps
            ' the array size.
            ReDim QBPOSCommon.ItemXConfirmedRecentAR(UBound(QBPOSCommon.ItemXConfirmedRecentAR))

            sTemp = "Do Upload Entered " & pSkipQuery & " Criteria=" & StoreCriteriaStr
            CommonM.fnDebug(sTemp, 5, False, True, True, False, False, 100000, 10000000)
            CommonM.WhereAT = "DoUpl, entry "
            lblMsg.Text = "Starting Upload"
            QBPOSCommon.UsePriceStr = ""

            ' With pSkipQuery the collections, date setup, add-only passes and all scans are
            ' skipped, and whatever changed-item list is already held goes straight to the upload
            ' step.
            If pSkipQuery = True Then
                GoTo SkipQuery
            End If

            ' Clean out collections that are used later
            CommonM.CollectionClear(QBPOSCommon.SalesReceiptCollection)
            ' These shared collections are refilled by the scans below, so clearing them stops
            ' lines from a previous run being processed again.
            CommonM.CollectionClear(QBPOSCommon.SalesReceiptLineCollection)
            CommonM.CollectionClear(QBPOSCommon.VoucherCollection)
            CommonM.CollectionClear(QBPOSCommon.VoucherItemCollection)
            CommonM.CollectionClear(QBPOSCommon.SalesOrderCollection)
            CommonM.CollectionClear(QBPOSCommon.SalesOrderItemCollection)
            CommonM.CollectionClear(QBPOSCommon.PurchaseOrderCollection)
            CommonM.CollectionClear(QBPOSCommon.PurchaseOrderItemCollection)

            frmMain.DoMapHouse("", "")

            CommonM.WhereAT = "DoUpl, after map house "

            ' Called with True before the scans. At SkipQuery it is called again with False and
            ' the current ItemChangedNdx.
            QBPOSCommon.CheckItemChangedBounds(True, 1000, 1000, -99, False)

            iPGtMax = 0

            bItemsUploadedOK = True
            sItemSearchCriteria = ""
            iSt = -1112
            sSearchValue = "" ' init
            sFilterAt = "" ' init
            s2 = ""
            iComparePriceItem = Interop.qbposfc4.ENMatchStringCriterion.mscStartsWith
            sStartingItemDont = ""
            sCriteriaCust = ""
            sForceOne = ""

            ' Get the info needed for whether an item is to be added or updated and clean the values up
            If optUpLoadAllItems.Checked = False Then
                ' The string actually used is always the picker's Value, whatever its Text held.
                sFromDtmCur = dtpFromUpdateItems.Text
                If sFromDtmCur = "" Then
                    sFromDtmCur = dtpFromUpdateItems.Value
                End If
                sFromDtmCur = dtpFromUpdateItems.Value

                If CommonM.MyTesting = True Then
                    If sFromDtmCur = "" Then
                        C = C
                        sMaxLastMod = dtpFromUpdateItems.Value
                    End If
                End If
                sMaxLastMod = dtpFromUpdateItems.Value

                ' The time part is everything after the first space of the picker text. A text
                ' made of a date, a space and "10:15 AM" gives sFromTimeCur = "10:15 AM". A text
                ' with no space leaves it empty.
                s4 = dtpFromUpdateItems.Text

                C = C
                C = InStr(s4, " ")

                If C > 0 Then
                    sFromTimeCur = Trim(Mid(s4, C + 1))  ' Contains the time portion
                End If
            End If

            sTemp = "Web upload Go entered from date/time=" & sFromDtmCur
            CommonM.fnDebug(sTemp, 5, False, True, True, False, False, 100000, 10000000)

            ' The add-only passes run only when adds are supported. A retB of 2 from any of them
            ' ends the run through Done1, which skips saving the From date.
            If AddNotSupported = False Then
                If chkUploadAddCustomersActive.Checked = True Then
                    If DoingAddOnlyCusts = True Or DoingAddOnlyAll = True Or DoingUpdateOnlyCusts = True Then
                        CommonM.WhereAT = "DQUQI, Do The Update 111 "
                        If DoUploadAddCust() = False Then
                            If CommonM.retB = 2 Then
                                GoTo Done1
                            End If
                        End If
                    End If
                End If

                If chkUploadAddItemsActive.Checked = True Then
                    ' In upload-all mode the date filters are cleared, so the query starts from
                    ' the item in txtItemAllStart rather than from a modification time.
                    If DoingAddOnlyItems = True Or DoingAddOnlyAll = True Then
                        CommonM.WhereAT = "DQUQI, Item Do The Update  "
                        If optUpLoadAllItems.Checked = True Then
                            sStartingItemDont = Trim(txtItemAllStart.Text)
                            sFromDtmCur = ""
                            sFromTimeCur = ""
                            sLastOrdAdjAll = ""
                            sLastOrdAdjCur = ""
                        End If
                        If DoUploadAskIfAllAndQuery(sCriteriaCust, sStartingItemDont, sItemSearchCriteria, sSearchValue, sFilterAt, s2, iSt, sFromDtmCur, sFromTimeCur, sLastOrdAdjAll, sLastOrdAdjCur, iComparePriceItem, bItemsUploadedOK, sForceOne, True, pOutReason) = False Then
                            If CommonM.retB = 2 Then
                                GoTo Done1
                            End If
                        End If

                        ' The query can force the outcome through sForceOne. A value ending in
                        ' "good" exits as success and one ending in "bad" exits as failure,
                        ' whatever the letter case.
                        If sForceOne.ToLower.EndsWith("good") Then
                            GoTo DoneGood
                        ElseIf sForceOne.ToLower.EndsWith("bad") Then
                            GoTo DoneBad
                        End If

                        ' The same From date and time are passed for both date pairs. After this
                        ' pass the method always exits through DoneGood, so the transaction scans
                        ' and store upload below never run on this path.
                        If DoUploadAddItem(sStartingItemDont, sItemSearchCriteria, sSearchValue, iSt, sFilterAt, s2, sFromDtmCur, sFromTimeCur, sFromDtmCur, sFromTimeCur, pOutReason) = False Then
                            If CommonM.retB = 2 Then
                                GoTo Done1
                            End If
                        End If
                        DoUpload = True
                        GoTo DoneGood  ' all done
                    End If
                End If

                ' Transactions are added only when no update-only mode is active.
                If DoingUpdateOnlyAny = False Then
                    If chkUploadAddTransActive.Checked = True Then
                        If DoingAddOnlyTrans = True Or DoingAddOnlyAll = True Then
                            If DoUploadAddTrans() = False Then
                                If CommonM.retB = 2 Then
                                    GoTo Done1
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            ' This call with False is paired with SetCtls(True) at Done1, which every exit passes
            ' through.
            SetCtls(False)

            C = 0
            objBox = Nothing

            sStartingItemDont = Trim(txtItemAllStart.Text)

            CommonM.WhereAT = "DoUpl, 111111 " & sStartingItemDont
            ' This is the same query as in the add-only item pass, but with False in place of
            ' True, and it again honours sForceOne.
            If DoUploadAskIfAllAndQuery(sCriteriaCust, sStartingItemDont, sItemSearchCriteria, sSearchValue, sFilterAt, s2, iSt, sFromDtmCur, sFromTimeCur, sLastOrdAdjAll, sLastOrdAdjCur, iComparePriceItem, bItemsUploadedOK, sForceOne, False, pOutReason) = False Then
                If CommonM.retB = 2 Then
                    GoTo Done1
                End If
            End If

            If sForceOne.ToLower.EndsWith("good") Then
                GoTo DoneGood
            ElseIf sForceOne.ToLower.EndsWith("bad") Then
                GoTo DoneBad
            End If

            ' iBox is still 0 here, so the label reports 0 completed against the size of
            ' ItemInventoryUpdateCol.
            lblMsg.Text = "Getting items from QuickBooks Point Of Sale® completed " & Format(iBox, "#,###0") & " out of " & Format(QBPOSCommon.ItemInventoryUpdateCol.Count, "#,###0")
            frmMain.lblMsg.Text = lblMsg.Text

            ' In upload-all mode the transaction scans are skipped because the item query has
            ' already chosen what to send.
            If optUpLoadAllItems.Checked = True Then
                GoTo SkipQuery
            End If

            CommonM.WhereAT = "DoUpl, B4 chk ScanS Rs "
            If chkScanSRs.Checked = True Then
                lblMsg.Text = "Retrieving Modified Sales Receipts from QuickBooks Point Of Sale® since " & sFromDtmCur
                frmMain.lblMsg.Text = lblMsg.Text

                ' The iteration limit is turned on only when txtIterationMax is positive. CShort
                ' throws for values above 32767, which sends control to the Catch.
                DoUpload = QBPOSCommon.SalesReceiptQuerySub("", "", "", "", "", sFromDtmCur, sLastOrdAdjAll, sFromTimeCur, sLastOrdAdjCur, Nothing, QBPOSCommon.SalesReceiptLineCollection, (Val(frmSettingsBase.txtIterationMax.Text) > 0), CShort(Val(frmSettingsBase.txtIterationMax.Text)), True, "", "", Nothing, Nothing, "", "")
                If DoUpload Then
                    C = QBPOSCommon.SalesReceiptLineCollection.Count
                    sTemp = "Do Upload Scan Sales Receipts done, count=" & C
                    CommonM.fnDebug(sTemp, 5, False, True, True, False, False, 100000, 10000000)

                    ' The shared field QBPOSCommon.SalesReceiptItemRet is the loop variable, so
                    ' after the loop it still holds the last line.
                    For Each QBPOSCommon.SalesReceiptItemRet In QBPOSCommon.SalesReceiptLineCollection
                        sCurFrom = QBPOSCommon.SalesReceiptItemRet.ListID.GetValue
                        If DBUpDoItemFromTrans(QBPOSCommon.SalesReceiptItemRet, 1, Nothing, "", "", pOutReason) = False Then
                            If CommonM.retB = 2 Then
                                GoTo Done1
                            End If
                        End If
                    Next
                ElseIf CommonM.retB = 2 Then
                    GoTo Done1
                End If
            End If

            CommonM.WhereAT = "DoUpl, B4 chk Inv Qty Adj "
            If chkScanInventoryQtyAdjustments.Checked = True Then
                lblMsg.Text = "Retrieving Modified Inventory Quantity Adjustments from QuickBooks Point Of Sale® since " & sFromDtmCur
                CommonM.fnDebug(lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000)
                frmMain.lblMsg.Text = lblMsg.Text


                DoUpload = QBPOSCommon.InventoryQtyAdjustmentQuerySub("", "", "", "", "", sFromDtmCur, sLastOrdAdjAll, sFromTimeCur, sLastOrdAdjCur, Nothing, QBPOSCommon.InventoryQtyAdjustmentLineCollection, (Val(frmSettingsBase.txtIterationMax.Text) > 0), CShort(Val(frmSettingsBase.txtIterationMax.Text)), True, "", "")
                If DoUpload Then
                    C = QBPOSCommon.InventoryQtyAdjustmentLineCollection.Count
                    CommonM.LabelUpdate(lblMsg, "Retrieving Modified Inventory Quantity Adjustments from QuickBooks Point Of Sale® since " & sFromDtmCur & " count=" & C, True, False, 5)
                    iNewNdx = 0
                    For Each QBPOSCommon.InventoryQtyAdjustmentItemRet In QBPOSCommon.InventoryQtyAdjustmentLineCollection
                        iNewNdx = iNewNdx + 1
                        sCurFrom = QBPOSCommon.InventoryQtyAdjustmentItemRet.ListID.GetValue
                        s2ItemInventoryRetLast = Nothing
                        ' Items already in aaaBase.ItemChangedListIDAR are skipped. For the rest,
                        ' the full inventory record is fetched by ListID and passed on instead of
                        ' the adjustment line.
                        iFound = Array.IndexOf(aaaBase.ItemChangedListIDAR, sCurFrom)
                        If iFound < 0 Then
                            If QBPOSCommon.QBPOSItemQuerySub(-9999, "", "", "", "", "", "", "", "", "", "", "", "", sCurFrom, False, True, 100, s2ItemInventoryRetLast, Nothing, Nothing, "", Nothing, False, False, -9999, False, "", 0, Interop.qbposfc4.ENMatchNumericCriterion.mncEqual, "", "", -4, "", "", "0", "", "", "", "", "", "", "", "", False, Nothing, pOutReason) = True Then

                                If DBUpDoItemFromTrans(s2ItemInventoryRetLast, 1, Nothing, "", "", pOutReason) = False Then
                                    If CommonM.retB = 2 Then
                                        GoTo Done1
                                    End If
                                End If
                            Else
                                ' An item that cannot be found is only logged and the scan carries
                                ' on.
                                sTemp = "ListID not found via item query for list id=" & sCurFrom
                                CommonM.fnDebug(sTemp, 5, False, True, True, False, False, 100000, 10000000)
                            End If
                        End If

                        If iNewNdx Mod 20 = 0 Then
                            CommonM.LabelUpdate(lblMsg, "Retrieving Modified Inventory Quantity Adjustments from QuickBooks Point Of Sale® since " & sFromDtmCur & " count=" & C & " now=" & iNewNdx & " to go=" & C - iNewNdx, True, False, 5)
                        End If
                    Next


                ElseIf CommonM.retB = 2 Then
                    GoTo Done1
                End If
            End If

            CommonM.WhereAT = "DoUpl, B4 chk ScanSO "
            If chkScanSOs.Checked = True Then
                lblMsg.Text = "Retrieving Modified Sales Orders from QuickBooks Point Of Sale® since " & sFromDtmCur
                frmMain.lblMsg.Text = lblMsg.Text

                CommonM.WhereAT = "DoUpl, B4 sales order Query sub " & sFromDtmCur & "/" & sLastOrdAdjAll & "/" & sLastOrdAdjCur
                DoUpload = QBPOSCommon.SalesOrderQuerySub("", "", "", "", "", sFromDtmCur, sLastOrdAdjAll, sFromTimeCur, sLastOrdAdjCur, Nothing, QBPOSCommon.SalesOrderLineCollection, (Val(frmSettingsBase.txtIterationMax.Text) > 0), CShort(Val(frmSettingsBase.txtIterationMax.Text)), True, "")
                If DoUpload = True Then
                    ' The line collection is checked for Nothing before its count is read.
                    If QBPOSCommon.SalesOrderLineCollection IsNot Nothing Then
                        C = QBPOSCommon.SalesOrderLineCollection.Count
                        sTemp = "Do Upload Scan Sales Orders done, count=" & C
                        CommonM.fnDebug(sTemp, 5, False, True, True, False, False, 100000, 10000000)

                        CommonM.WhereAT = "DoUpl, B4 chk ScanSO after Qry cnt=" & C
                        For Each QBPOSCommon.SalesOrderItemRet In QBPOSCommon.SalesOrderLineCollection
                            sCurFrom = QBPOSCommon.SalesOrderItemRet.ListID.GetValue
                            If DBUpDoItemFromTrans(QBPOSCommon.SalesOrderItemRet, 1, Nothing, "", "", pOutReason) = False Then
                                If CommonM.retB = 2 Then
                                    ' A stop request inside this loop exits through DoneBad and
                                    ' returns False, while a stop from the query itself exits
                                    ' through Done1.
                                    GoTo DoneBad
                                End If
                            End If
                        Next
                    End If
                ElseIf CommonM.retB = 2 Then
                    GoTo Done1
                End If
            End If

            sTemp = "DoUpl, Before Voucher "
            CommonM.fnDebug(sTemp, 5, False, True, True, False, False, 100000, 10000000)


            CommonM.WhereAT = "DoUpl, Vouchers "
            If chkScanVouchers.Checked = True Then
                lblMsg.Text = "Retrieving Modified Vouchers from QuickBooks Point Of Sale® since " & sFromDtmCur
                frmMain.lblMsg.Text = lblMsg.Text
                DoUpload = QBPOSCommon.VoucherQuerySub("", "", "", "", "", sFromDtmCur, sLastOrdAdjAll, sFromTimeCur, sLastOrdAdjCur, Nothing, QBPOSCommon.VoucherItemCollection, (Val(frmSettingsBase.txtIterationMax.Text) > 0), CShort(Val(frmSettingsBase.txtIterationMax.Text)), True, "")
                ' No stop check is made when the voucher query fails, so the scan simply moves on
                ' to purchase orders.
                If DoUpload And (QBPOSCommon.VoucherItemCollection IsNot Nothing) Then
                    C = QBPOSCommon.VoucherItemCollection.Count
                    sTemp = "Do Upload Scan Vouchers done, count=" & C
                    CommonM.fnDebug(sTemp, 5, False, True, True, False, False, 100000, 10000000)

                    For Each QBPOSCommon.VoucherItemRet In QBPOSCommon.VoucherItemCollection
                        sCurFrom = QBPOSCommon.VoucherItemRet.ListID.GetValue
                        If DBUpDoItemFromTrans(QBPOSCommon.VoucherItemRet, 1, Nothing, "", "", pOutReason) = False Then
                            If CommonM.retB = 2 Then
                                GoTo DoneBad
                            End If
                        End If
                    Next
                End If
            End If

            CommonM.WhereAT = "DoUpl, chkScanPOS "
            If chkScanPOS.Checked = True Then
                lblMsg.Text = "Retrieving Modified Purchase Orders from QuickBooks Point Of Sale® since " & sFromDtmCur
                frmMain.lblMsg.Text = lblMsg.Text


                ' empty returns since they are not needed
                s4 = "" ' return
                ' These ByRef strings and flags have to be seeded before the call because the
                ' query reads and writes them. sScratch5 starts as "0".
                sScratch4 = "" ' return
                s1 = "" ' return
                s6 = "" ' return
                sScratch = "" ' return
                sScratch2 = "" ' return
                bFirst = True
                bGoodResultAll = False
                sPurchaseOrderNumberFirst = ""
                sPORetListIDFirst = ""
                sPOTxnIDFirst = ""
                sScratch5 = "0"

                DoUpload = QBPOSCommon.PurchaseOrderQuerySub(s4, sScratch4, s1, s6, sFromDtmCur, sFromTimeCur, sLastOrdAdjAll, sLastOrdAdjCur, sScratch, sScratch2, bFirst, bGoodResultAll, sPurchaseOrderNumberFirst, sPORetListIDFirst, sPOTxnIDFirst, sScratch5, (Val(frmSettingsBase.txtIterationMax.Text) > 0), CInt(Val(frmSettingsBase.txtIterationMax.Text)), "", "", "")
                ' The loop runs only when the query succeeded and left PurchaseOrderLineRet set.
                ' The loop then reuses that shared field as its variable.
                If DoUpload AndAlso (Not QBPOSCommon.PurchaseOrderLineRet Is Nothing) Then
                    C = QBPOSCommon.PurchaseOrderItemCollection.Count
                    sScratch5 = "Do Upload Scan purchase orders done, count=" & C
                    CommonM.fnDebug(sScratch5, 5, False, True, True, False, False, 100000, 10000000)

                    For Each QBPOSCommon.PurchaseOrderLineRet In QBPOSCommon.PurchaseOrderItemCollection
                        If DBUpDoItemFromTrans(QBPOSCommon.PurchaseOrderLineRet, 1, Nothing, "", "", pOutReason) = False Then
                            If CommonM.retB = 2 Then
                                GoTo DoneBad
                            End If
                        End If
                    Next

                End If
            End If

SkipQuery:

            ' Bounds are checked again with the final changed-item count before the upload starts.
            QBPOSCommon.CheckItemChangedBounds(False, 1000, 0, CInt(aaaBase.ItemChangedNdx), True)

            CommonM.WhereAT = "DoUpl, Do The Update "
            iCount = 0


            CommonM.Msg = "About to update " & Format(aaaBase.ItemChangedNdx, "#,##0") & " items in the database "
            lblMsg.Text = CommonM.Msg

            sScratch5 = "Do Upload Item Changed Ndx=" & aaaBase.ItemChangedNdx
            CommonM.fnDebug(sScratch5, 5, False, True, True, False, False, 100000, 10000000)

            ' With nothing to upload, an interactive run asks the user first, and Cancel ends
            ' through Done1. Otherwise the run exits through DoneGood, so the From date still
            ' moves forward.
            If aaaBase.ItemChangedNdx = 0 Then
                SetCtls(True)
                lblMsg.Text = "There are no items to upload"
                If aaaBase.DoingPollNowBol = False Then
                    ErrorLogHandling.DoErrorsNoReturnCancelStop(lblMsg.Text, "INFO", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    If CommonM.retB = MsgBoxResult.Cancel Then
                        lblMsg.Text = "Canceled" & " (DOU00294)"
                        GoTo Done1
                    End If
                End If

                lblMsg.Text = "Updating " & Format(aaaBase.ItemChangedNdx, "#,##0") & " items"
                GoTo DoneGood
            End If

            CommonM.WhereAT = "DoUpl, Item Changed Ptr "

            ' The database connection is closed before the per-store upload.
            ODBCm.DBClose()

            sAgain = lblMsg.Text

            ' Without at least one entry in the current-store list there is no interface to send
            ' to, and the run fails.
            C = frmMain.cboStoreCurrent.Items.Count
            If C < 1 Then
                lblMsg.Text = "There is no current Interface "
                pOutReason = lblMsg.Text
                ErrorLogHandling.DoErrorsNoReturn(lblMsg.Text, "ERROR" & vbTab & lblMsg.Text, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                GoTo DoneBad
            End If

            ' iCount comes back as the number of items processed. sAgain passes on the status text
            ' captured just above.
            If DoUploadForAllStores(iCount, pContCount, sAgain, pStoreNdxStart, pStoreNdxEnd, pOutReason) = False Then  ' Does the update for all the selected stores
                GoTo DoneBad
            End If
            sExtra = ""
            ' Succeeded and Failed are appended only when the multi-send item check is enabled.
            If aaaBase.FormCartDefaults.chkCAMultiSendItemDontCheck.Checked = False Then
                sExtra = ", Succeeded=" & Format(CommonM.TheCountsAR(26), "#,##0") & ", Failed=" & Format(CommonM.TheCountsAR(25), "#,##0")
            End If
            lblMsg.Text = "Updating Complete " _
                    & " Count=" & Format(iCount, "#,##0") & " of " & Format(aaaBase.ItemChangedNdx, "#,##0") _
                    & ", Request Blocks Sent=" & Format(CommonM.TheCountsAR(27), "#,##0") _
                    & ", Items Sent=" & Format(CommonM.TheCountsAR(28), "#,##0") _
                    & ", Succeeded=" & Format(CommonM.TheCountsAR(26), "#,##0") & sExtra

            sScratch = "INFO" & vbTab & vbTab & vbTab & lblMsg.Text
            ErrorLogHandling.WriteLog(sScratch, True, "", "", "", "", "", "")
            CommonM.fnDebug(lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000)
            frmMain.lblMsg.Text = lblMsg.Text

            lblMsg.Refresh()
            SetCtls(True)

            CommonM.WhereAT = "DoU, dtp From"
            ' dtLastOrdAdjAll still holds the Now taken on entry, so the picker moves to the time
            ' this run began.
            dtpFromUpdateItems.Value = dtLastOrdAdjAll  ' Set the variable

            ' Failures while setting the picker text are stored in CommonM.Ern and Erd and are not
            ' rethrown.
            Try
                dtpFromUpdateItems.Text = Now()  ' Set the text field
                CommonM.Ern = Err.Number
                CommonM.Erd = Err.Description
            Catch ex As Exception
                CommonM.Ern = Err.Number
                CommonM.Erd = ex.Message
            End Try
            If CommonM.Ern <> 0 Then
                C = C
            End If


            ' Items that failed to upload properly are retried after a 60-second wait (1 × 60
            ' seconds, then × 1000 for Sleep).
            If Not aaaBase.ItemListIDsToTouchLO Is Nothing Then
                If aaaBase.ItemListIDsToTouchLO.Count > 0 Then
                    CommonM.L = 1 * 60
                    CommonM.LabelUpdateUp("Sleeping " & CommonM.L & " seconds before touching items that failed to properly upload" _
                                  & ", Items to touch=" & aaaBase.ItemListIDsToTouchLO.Count, True, False, 5)
                    CommonM.Sleep(CInt(CommonM.L * 1000))
                    For Each sListID As String In aaaBase.ItemListIDsToTouchLO
                        If sListID <> "" Then
                            ' Entries take the form ListID, tab, item name. An entry with no tab
                            ' uses the whole string as both the ListID and the name.
                            CommonM.sAR = sListID.Split(New Char() {vbTab})
                            sListID = CommonM.sAR.First
                            QBPOSCommon.Item = CommonM.sAR.Last
                            CommonM.LabelUpdateUp("Touching item " & QBPOSCommon.Item, True, False, 5)
                            ' The item is modified with every other field left empty, which the
                            ' messages call touching it. A failure is logged as a warning and the
                            ' loop continues.
                            If QBPOSCommon.ItemInventoryModSub(sListID, "", "", "", "", "", "", "", "", "", "", "", "", "", pOutReason) = False Then
                                pOutReason = "Unable to Touch item " & QBPOSCommon.Item & " " & pOutReason
                                ErrorLogHandling.DoErrorsNoReturn(pOutReason, "WARNING" & vbTab & vbTab & QBPOSCommon.Item & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                            End If
                        End If
                    Next
                    ' The list is replaced so the same items are not touched again on the next
                    ' run.
                    aaaBase.ItemListIDsToTouchLO = New List(Of String)
                End If
            End If

        Catch ex As Exception
            ' The reason includes Err.Number, the exception message and, when present, the inner
            ' exception's message. It is logged as CRITICAL with the item count and name being
            ' worked on.
            pOutReason = "Do Upload Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then
                pOutReason = pOutReason & " " & ex.InnerException.Message
            End If
            If CommonM.MyTesting Then
                Debugger.Break()
            End If
            ErrorLogHandling.DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & CommonM.InCntWorkingOn & vbTab & CommonM.TheName & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            GoTo DoneBad
        End Try

' The end of the Try block falls through to this point; the Catch goes to DoneBad. The last-order
' file is written unless this was an upload-all run that started from a given item.
DoneGood:
        If optUpLoadAllItems.Checked = False OrElse txtItemAllStart.Text = "" Then
            ' dtMaxLastMod also holds the Now taken on entry.
            dtpFromUpdateItems.Value = dtMaxLastMod
            CommonM.B = CommonM.WriteLastOrderFileAllStores(True, False, False, pOutReason)
        End If

        DoUpload = True
        GoTo Done1
DoneBad:
        DoUpload = False

' Done1 leaves the return value as last assigned. For early stop exits that is False, unless a
' scan query had already set DoUpload to True.
Done1:
        sScratch5 = "Do Upload Exit " & DoUpload & " " & pOutReason
        CommonM.fnDebug(sScratch5, 5, False, True, True, False, False, 100000, 10000000)

        ' Controls are restored on every exit, including stop and failure exits.
        SetCtls(True)

        Exit Function

    End Function

#End Region ' Public Methods

End Class
