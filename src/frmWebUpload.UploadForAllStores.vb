Imports Interop.qbposfc4
Imports Newtonsoft.Json
Imports MSXML2
Imports WooCommerceNET
Imports WooCommerceNET.WooCommerce.v2

Partial Public Class frmWebUpload
    Inherits System.Windows.Forms.Form

#Region "Do Utility Routines"

    ''' <summary>
    ''' Pushes changed item quantities to each integrator store from index pIntegratorStoreStart
    ''' through pStoreEnd. For each store whose upload box is checked, it runs the pre-update step
    ''' and then walks the changed-item arrays starting at pContCount. It checks each item against
    ''' ItemInventoryUpdateCol, works out quantities for each mapped POS store through DoUploadQty,
    ''' and sends them with DoUploadFor1StoresBySystem, or with the SQL routine as a fallback.
    ''' pItemChangedPtr is the ByRef loop variable, so the caller can see where processing stopped.
    ''' The function returns True only when every store finishes without a stop, an abort or an
    ''' exception.
    ''' </summary>
    Private Function DoUploadForAllStores(ByRef pItemChangedPtr As Int32, ByRef pContCount As Int32,
                                          ByRef LastMsg As String, Optional ByVal pIntegratorStoreStart As Int32 = 0,
                                          Optional ByVal pStoreEnd As Int32 = -4,
                                          Optional ByRef pOutReason As String = "") As Boolean
        ' Passed ByRef to DoUploadQty together with OverrideStoreNdx; this method itself never
        ' reads either value.
        Dim ItemQtyOverrideCnt() As Int32
        Dim OverrideStoreNdx As Int32
        Dim POSStoreNo As Int32
        Dim OnHandQOH As Double
        Dim QtyAvail As Double
        Dim SaleOrderQtyAvail As Double
        Dim i As Int32 = 0
        Dim j As Int32 = 0
        Dim x As Int32 = 0
        Dim ItemNoQBPOS As String = ""
        Dim ItemNoPOSAR As String = ""
        Dim Sect03 As String = ""
        Dim Sect03a As String = ""
        Dim Sect03b As String = ""
        Dim Sect04 As String = ""
        Dim Sect05 As String = ""
        Dim Sect06 As String = ""
        Dim Sect07 As String = ""
        Dim Sect08 As String = ""
        Dim Sect10 As String = ""
        Dim Sect11 As String = ""

        Dim QOH As Double = 0
        Dim PO As Double = 0
        Dim SaleOrderQty As String = 0
        Dim QtyAvailToSell As Double = 0
        Dim PendingPO As Double = 0
        Dim ItemsChangedQtyAR() As String = Nothing
        ' One slot per changed item (indexes 0 to ItemChangedNdx-1), which matches the item loop
        ' range. It is sized once from ItemChangedNdx as it stands on entry and is shared by all
        ' stores.
        ReDim ItemsChangedQtyAR(ItemChangedNdx - 1)
        ' retB is shared status that the called routines set. Here 2 means stop the whole run, and
        ' a negative value after a send triggers the SQL path. It is reset so that a status from
        ' an earlier run does not cut this run short.
        retB = 0 'zero out 
        pOutReason = ""

        Dim OutMsg As String = ""
        Dim Flag As Boolean = True
        Dim ItemsChangedQtyOverrideCnt() As Int32 = Nothing
        ' The store range defaults to the whole store list. With 3 entries in cboStoreCurrent and
        ' the default pStoreEnd of -4, the range is 0 to 2. Passing pStoreEnd=1 gives 0 to 1.
        Dim ThisStoresPartOfIntegratorStoreNo As Int32 = pIntegratorStoreStart
        Dim EndThisStoresPartOfIntegratorStoreNo As Int32 = FormMain.cboStoreCurrent.Items.Count - 1
        If pStoreEnd > -1 Then EndThisStoresPartOfIntegratorStoreNo = pStoreEnd
        ' Reassigned for each store in the loop. It serves as the interface name in messages and
        ' is compared with each POS store row's store combo to decide which rows belong to this
        ' store.
        Dim SaveStoreCurrentText As String = FormMain.cboStoreCurrent.Text

        ' A negative start would index the per-store control arrays out of range, so it is clamped
        ' to 0.
        If ThisStoresPartOfIntegratorStoreNo < 0 Then ThisStoresPartOfIntegratorStoreNo = 0 'make sure start is good

        Try
            For IntegratorStoreNdx As Int32 = ThisStoresPartOfIntegratorStoreNo To EndThisStoresPartOfIntegratorStoreNo
                SaveStoreCurrentText = FormMain.cboStoreCurrent.Items(IntegratorStoreNdx) 'make sure set right
                ' The store's comma-separated inventory criteria are left in the shared
                ' StoreCriteriaStr/StoreCritValsAR for the called routines. For example, "A,B"
                ' splits into two values. This method does not read them.
                StoreCriteriaStr = Me.txtInventoryCriteriaVal(IntegratorStoreNdx).Text
                StoreCritValsAR = Split(StoreCriteriaStr, ",")

                Flag = True
                ' ThisStoreNdx is shared state and always equals the loop index here. It selects
                ' this store's checkbox, its not-positive quantity combo and its cart entry.
                ThisStoreNdx = IntegratorStoreNdx

                fnDebug("Do Upload for ThisStoreNdx=" & ThisStoreNdx & " pContCount=" & pContCount, 5, False, True, True, False, False, 100000, 10000000)

                ' CartProfile decides the Channel Advisor branches below and the Magento logoff at
                ' the end of each store pass.
                CartProfile = GetCartProfile(IntegratorStoreNdx, pOutReason)

                B2 = chkUpdateAutoActiveItems(ThisStoreNdx).Checked

                ' Unchecked stores skip the whole item loop but still reach the Magento logoff
                ' below.
                If chkUpdateAutoActiveItems(ThisStoreNdx).Checked Then 'only stores selected for upload
                    Dim bItemChangeIsPrice As Boolean = True 'assume true
                    Dim OutReason As String = ""
                    ' A failed pre-update aborts only when it signals stop (retB=2). Otherwise the
                    ' item loop still runs.
                    If Not DoPreUpdateStuff(pContCount, ItemChangedNdx, pOutReason) Then
                        If retB = 2 Then GoTo ExitPoint
                    End If

                    fnDebug("DUFAS, pContCount=" & pContCount & " ItemChangedNdx=" & ItemChangedNdx &
                            " ItemChangedItemNoAR.length=" & ItemChangedItemNoAR.Length &
                            " ItemInventoryUpdateCol.count=" & ItemInventoryUpdateCol.Count, 5, False, True, True, False, False, 100000, 10000000)

                    ' Diagnostic only: when DebugLevel is above 5, compares each array item number
                    ' with the 1-based collection entry i+1 and tags mismatches " DIFF" in the
                    ' log. It does not stop the run.
                    If DebugLevel > 5 Then
                        For i = 0 To ItemChangedNdx - 1
                            ItemNoQBPOS = aaaBase.ItemChangedItemNoAR(i)
                            If ItemNoQBPOS <> "" Then
                                Ern = 0
                                Erd = ""
                                Try
                                    ItemNoPOSAR = ItemInventoryUpdateCol(i + 1).ItemNumber.getvalue
                                Catch ex As Exception
                                    Ern = Err.Number
                                    Erd = ex.Message
                                    ItemNoPOSAR = ""
                                End Try
                                ' The error is captured in the Catch block, so a failed collection read is
                                ' logged with the array item number it was checked against.
                                If Ern <> 0 Then
                                    pOutReason = "DUFAS, ERROR ItemNo=" & ItemNoQBPOS & " pItemChangedPtr >= ItemChangedItemNoAR.Length " & pItemChangedPtr &
                                            ">=" & aaaBase.ItemChangedItemNoAR.Length & Erd
                                    fnDebug(pOutReason, 5, False, True, True, False, False, 100000, 10000000)
                                End If
                            Else
                                ItemNoPOSAR = ""
                            End If
                            Sect07 = If(ItemNoQBPOS <> ItemNoPOSAR, " DIFF", "")
                            fnDebug("DUFAS, AR/Cols ItemNo " & i & " item=" & ItemNoQBPOS & "/" & ItemNoPOSAR & Sect07, 5, False, True, True, False, False, 100000, 10000000)
                        Next
                    End If

                    'For Now...if Channel Advisor - add new skus first
                    If CartProfile = "ChannelAdvisors" Then
                        ' For Channel Advisor, new SKUs are added once per store before any
                        ' quantities are sent. A failure is shown but does not stop the upload
                        ' unless a stop was signalled.
                        If Not CADoAddNewSkus("NUM", -2, pOutReason) Then
                            If retB = 2 Then GoTo ExitPoint
                            LabelUpdateUp("Channel Advisor - adding new skus failed " & pOutReason, True, False, 5)
                        Else
                            LabelUpdateUp("Channel Advisor - adding new skus succeeded " & pOutReason, True, False, 5)
                        End If
                    End If

                    ' Every store restarts at pContCount, which lets a caller resume partway
                    ' through the list. Because pItemChangedPtr is ByRef, it holds ItemChangedNdx
                    ' after a complete pass, or the index reached when the loop is abandoned.
                    For pItemChangedPtr = pContCount To ItemChangedNdx - 1
                        WhereAT = "DU4AS, Item Loop=" & pItemChangedPtr & "/" & ItemChangedNdx & " Length ListId=" & ItemChangedListIDAR.Length &
                            " Desc1" & ItemChangedDesc1AR.Length & " Done=" & ItemChangedDoneBolAR.Length

                        'if the item NOW has a ~~~, then skip it....
                        If ItemChangedListIDAR(pItemChangedPtr) <> "" AndAlso ItemChangedListIDAR(pItemChangedPtr).StartsWith("~~~") Then
                            fnDebug("Do Upload for all Stores - Skipping item already done ind on " & ItemChangedDesc1AR(pItemChangedPtr) & " " & pItemChangedPtr & " " & ItemChangedListIDAR(pItemChangedPtr), 5, False, True, True, False, False, 100000, 10000000)
                        ElseIf ItemChangedDoneBolAR(pItemChangedPtr) Then
                            fnDebug("Do Upload for all Stores - Skipping item already done " & ItemChangedDesc1AR(pItemChangedPtr) & " " & pItemChangedPtr, 5, False, True, True, False, False, 100000, 10000000)
                        Else
                            WhereAT = "DU4AS, Item Loop b4 Get Index " & pItemChangedPtr & "/" & ItemChangedNdx & " Length ListId=" & ItemChangedListIDAR.Length &
                                " Desc1" & ItemChangedDesc1AR.Length & " Done=" & ItemChangedDoneBolAR.Length & " No=" & ItemChangedItemNoAR.Length
                            ' Looks the item up by ListID and item number. A result of 0 or more
                            ' means it was found and must be checked against the collection. A
                            ' negative result skips that check but still goes on to the quantity
                            ' upload.
                            i = GetThisItemNdx("", "", "", False, False, Nothing, aaaBase.ItemChangedListIDAR(pItemChangedPtr),
                                                False, ItemChangedItemNoAR(pItemChangedPtr), pOutReason)

                            WhereAT = "DU4AS, Item Loop after Get Index " & pItemChangedPtr & "/" & ItemChangedNdx
                            ' Guard before indexing the arrays. It shows a Yes/No error and then
                            ' always abandons the whole run through ExitPoint.
                            If pItemChangedPtr >= ItemChangedItemNoAR.Length Then
                                pOutReason = "DUFAS, pItemChangedPtr >= ItemChangedItemNoAR.Length " & pItemChangedPtr &
                                                         ">=" & ItemChangedItemNoAR.Length
                                ErrorLogHandling.DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & vbTab & vbTab & pOutReason,
                                                        "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No,
                                                        False, False, True, MsgBoxResult.Ok, True, Nothing)
                                GoTo ExitPoint
                            End If

                            If i >= 0 Then
                                WhereAT = "DUFAS, i>0 x " & pItemChangedPtr & "/" & ItemInventoryUpdateCol.Count & " itemNo=" & ItemChangedItemNoAR(pItemChangedPtr) & " item=" & ItemChangedNameAR(pItemChangedPtr)
                                If pItemChangedPtr >= ItemInventoryUpdateCol.Count Then
                                    pOutReason = "DUFAS, pItemChangedPtr >= ItemInventoryUpdateCol.Count " & pItemChangedPtr &
                                                        ">=" & ItemInventoryUpdateCol.Count & " itemNo=" & ItemChangedItemNoAR(pItemChangedPtr) & " item=" & ItemChangedNameAR(pItemChangedPtr)
                                    ErrorLogHandling.DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & vbTab & vbTab & pOutReason,
                                                        "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No,
                                                        False, False, True, MsgBoxResult.Ok, True, Nothing)

                                    GoTo ExitPoint
                                End If

                                ' ItemInventoryUpdateCol is 1-based, so array index
                                ' pItemChangedPtr matches collection entry pItemChangedPtr+1.
                                ItemInventoryRet = ItemInventoryUpdateCol.Item(pItemChangedPtr + 1)
                                ItemNoQBPOS = ItemInventoryRet.ItemNumber.GetValue
                                ItemNoPOSAR = ItemInventoryRet.ListID.GetValue
                                ' Both the item number and the ListID must match the arrays. Any
                                ' mismatch aborts the run, so a quantity is never sent for an item
                                ' that is out of step with the collection.
                                If ItemNoQBPOS <> ItemChangedItemNoAR(pItemChangedPtr) _
                                            OrElse ItemNoPOSAR <> ItemChangedListIDAR(pItemChangedPtr) Then 'mismatch stop...
                                    pOutReason = "Incorrect item retrieved - Needed ItemNo/listid=" & ItemChangedItemNoAR(pItemChangedPtr) _
                                            & "/" & ItemChangedListIDAR(pItemChangedPtr) & " have=" & ItemNoQBPOS & "/" & ItemNoPOSAR
                                    ErrorLogHandling.DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & vbTab & vbTab & pOutReason,
                                                        "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No,
                                                        False, False, True, MsgBoxResult.Ok, True, Nothing)
                                    GoTo ExitPoint
                                End If

                                WhereAT = "DU4AS, xuxuxuxux  " & pItemChangedPtr & "/" & ItemChangedNdx
                            Else
                                WhereAT = "DU4AS, Item Loop index=0 " & pItemChangedPtr & "/" & ItemChangedNdx
                            End If

                            ' DoEvents lets the form's stop control set bStop. A stop clears the
                            ' flag, sets retB=2 so callers also stop, and returns False.
                            System.Windows.Forms.Application.DoEvents()
                            If bStop Then
                                bStop = False
                                retB = 2
                                lblMsg.Text = "Stoppped (FwUP00406)"
                                pOutReason = lblMsg.Text
                                DoUploadForAllStores = False
                                GoTo ExitPoint
                            End If

                            ' ItemNoQBPOS is a reused scratch string from here on: the interface
                            ' name, then a group box caption, then the negative-quantity
                            ' replacement, then log text.
                            ItemNoQBPOS = SaveStoreCurrentText
                            lblMsg.Text = "Doing Interface " & ItemNoQBPOS & " " & LastMsg
                            UsePriceStr = ""
                            ' pStoreCtlCnt is the upper bound of the POS store loop below. Every
                            ' mapped POS store is walked only for Channel Advisor, with
                            ' store-to-site mapping active, thisPV of 8 or more, and a multi-store
                            ' company. In every other case it is 0, so only the first mapping row
                            ' is used.
                            Dim pStoreCtlCnt As Int32 = FormQBPOSStoresToSites.grpPOSSStore.Count - 1
                            Dim bDoingQBPOSSStoreUpload As Boolean = FormQBPOSStoresToSites.chkPOSStoresToSiteActive.Checked AndAlso
                                                            thisPV >= 8 AndAlso QBPOSMultiStore.IsQBPOSMultiStore
                            If CartProfile <> "ChannelAdvisors" Then 'is push to 1 store only at a time
                                bDoingQBPOSSStoreUpload = False
                            End If

                            If Not bDoingQBPOSSStoreUpload Then
                                pStoreCtlCnt = 0
                            End If

                            theDistributionCenter = ""
                            WhereAT = "DU4AS, before store loop " & pItemChangedPtr & "/" & ItemChangedNdx
                            ' Quantity accumulators are cleared for each item before being passed
                            ' ByRef to DoUploadQty, so values from the previous item cannot carry
                            ' over.
                            QOH = 0
                            PendingPO = 0
                            PO = 0
                            SaleOrderQty = 0
                            QtyAvailToSell = 0
                            Sect06 = ""
                            Sect04 = ""
                            Sect08 = ""
                            Dim Sect13 As String = ""
                            ' Runs at least once, with index 0. Each pass can send the item for
                            ' one POS store.
                            For PosStoreNdx As Int32 = 0 To pStoreCtlCnt 'always at least 1
                                'if a multi store upload then 'get OnHand, CustomerOrder, finish stuff for each store in case its used.....
                                WhereAT = "DU4AS, store loop " & pItemChangedPtr & "/" & ItemChangedNdx & " POSStore ptr=" & PosStoreNdx & " to " & pStoreCtlCnt
                                ItemNoQBPOS = FormQBPOSStoresToSites.grpPOSSStore(PosStoreNdx).Text
                                Sect03a = FormQBPOSStoresToSites.cboStore(PosStoreNdx).Text
                                Sect03 = FormQBPOSStoresToSites.cboItemSite(PosStoreNdx).Text
                                Sect13 = " store#=" & ItemNoQBPOS
                                theDistributionCenter = FormQBPOSStoresToSites.cboItemSite(PosStoreNdx).Text
                                Dim CenterNo As String = ""
                                Dim storeName As String = ""
                                ' A mapping row is used as a distribution center only when its
                                ' caption is not the default "GroupBox1", its store combo equals
                                ' the current interface, and a site is chosen.
                                If ItemNoQBPOS <> "GroupBox1" AndAlso Sect03a <> "" _
                                        AndAlso Sect03a = SaveStoreCurrentText AndAlso Sect03 <> "" Then ' default set for main interface to all stores
                                    Sect03b = ItemNoQBPOS ' interface name = distribuion center name

                                    ' Parses a caption shaped like "(3) 12 - Main": ")" is at
                                    ' index 2, so Mid(…,2,1) gives store number 3. " - " is at
                                    ' index 6, so Mid(…,4,4) trimmed gives center "12", and
                                    ' Mid(…,10) gives store name "Main". The caption is expected
                                    ' to have " - " after the ")".
                                    i = ItemNoQBPOS.IndexOf(")")
                                    If i >= 0 Then
                                        Sect07 = Trim(Mid(ItemNoQBPOS, 2, i - 1)) 'just get the center integer, thats all we need here (no )
                                        POSStoreNo = CInt(Sect07)
                                        j = ItemNoQBPOS.IndexOf(" - ")
                                        CenterNo = Trim(Mid(ItemNoQBPOS, i + 2, j - i))
                                        storeName = Trim(Mid(ItemNoQBPOS, j + 4))
                                    End If

                                    fnDebug("Do Upload for All Stores Interface=" & SaveStoreCurrentText & " Center=" & theDistributionCenter &
                                            " POSStoreName=" & storeName & " StoreCode=" & CenterNo &
                                            " StoreNo=" & POSStoreNo, 5, False, True, True, False, False, 100000, 10000000)
                                Else
                                    ' In a multi-store company, a row with a caption but a blank
                                    ' store or site is skipped outright.
                                    If QBPOSMultiStore.IsQBPOSMultiStore Then
                                        If ItemNoQBPOS <> "" AndAlso ItemNoQBPOS <> "GroupBox1" _
                                                AndAlso (Sect03a = "" OrElse Sect03 = "") Then 'ignore if nothing
                                            fnDebug("Do Upload All Stores Skipping (<> grpbox) " & ItemNoQBPOS & "-" & Sect03a & "-" & Sect03, 5, False, True, True, False, False, 100000, 10000000)
                                            Continue For
                                        End If
                                        If ItemNoQBPOS <> "" AndAlso (Sect03a = "" OrElse Sect03 = "") Then 'ignore if nothing
                                            fnDebug("Do Upload All Stores Skipping (<>) " & ItemNoQBPOS & "-" & Sect03a & "-" & Sect03, 5, False, True, True, False, False, 100000, 10000000)
                                            Continue For
                                        End If
                                    End If

                                    bDoingQBPOSSStoreUpload = False
                                    bItemChangeIsPrice = bDoingQBPOSSStoreUpload
                                End If

                                'each item changed then - sku,upc,listid,desc1,desc2,
                                'qoh summary 
                                'pending on po
                                'qoh+pending summary 
                                'sales orders qty avaliable from sales order = qoh-sold
                                'qty selling - if qty avaliable-pending > 0 then selling qty = qty avail -pending else 0
                                'sold qty = qoh-qty available - just for display purposes 
                                'purchased qty - sum all qty from po's - just for display purpses
                                'available now to sell - the final qty, subtract all - the pos, web pending qty, and customer orders
                                WhereAT = "DU4AS, Item qty Up " & pItemChangedPtr & "/" & ItemChangedNdx
                                ' DoUploadQty fills the quantity totals and Sect04/Sect06/Sect08
                                ' ByRef. A return of -2 ends just this item's store loop, and any
                                ' other negative value aborts the whole run.
                                i = DoUploadQty(pItemChangedPtr, ItemQtyOverrideCnt, OverrideStoreNdx,
                                        TheItemName, QOH, PendingPO, QtyAvailToSell, PO, SaleOrderQty, Sect08, Sect06, Sect04,
                                        bItemChangeIsPrice, OutReason, POSStoreNo, pOutReason)
                                If i = -2 Then Exit For
                                If i < 0 Then GoTo ExitPoint
                                If Not bItemChangeIsPrice Then Exit For

                                WhereAT = "DU4AS, Item qty Up Return " & pItemChangedPtr & "/" & ItemChangedNdx

                                ItemNoQBPOS = TheItemName
                                If TheItemName <> ItemChangedSKUAR(pItemChangedPtr) Then
                                    ItemNoQBPOS = TheItemName & "/" & ItemChangedSKUAR(pItemChangedPtr)
                                End If
                                fnDebug("Do Upload item=" & TheItemName & "/" & ItemChangedSKUAR(pItemChangedPtr) & " qty to update=" & Sect04 &
                                                    " QOH=" & QOH & " Pending=" & PendingPO & " CustSaleOrder=" & SaleOrderQty & " PO=" & PO & " avail=" & QtyAvailToSell & OutReason, 5, False, True, True, False, False, 100000, 10000000)
                                ' TheCountsAR slots 27, 28, 26 and 25 are shown as request blocks
                                ' sent, items sent, succeeded and failed. The same text is
                                ' mirrored onto the main form.
                                lblMsg.Text = "Uploading Qty for Item " & TheItemName & " Interface=" & SaveStoreCurrentText &
                                              " Count=" & Format(pItemChangedPtr, "#,##0") & " of " & Format(ItemChangedNdx, "#,##0") &
                                              " items to go=" & Format(ItemChangedNdx - pItemChangedPtr, "#,##0") &
                                              ", Request Blocks sent=" & TheCountsAR(27) &
                                              ", items sent=" & TheCountsAR(28) &
                                              ", Succeeded=" & Format(TheCountsAR(26), "#,##0") &
                                              ", Failed=" & Format(TheCountsAR(25), "#,##0")
                                lblMsg.Refresh()
                                fnDebug(lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000)

                                FormMain.lblMsg.Text = lblMsg.Text
                                FormMain.lblMsg.Refresh()

                                ' Nothing is sent when Item is blank or Sect04 (logged as the
                                ' quantity to update) is blank. Otherwise a non-blank SKU replaces
                                ' Item, because the send step needs a SKU.
                                If Item = "" OrElse Sect04 = "" Then
                                    Exit For
                                Else
                                    ItemNoQBPOS = Item
                                    If ItemChangedSKUAR(pItemChangedPtr) <> "" Then
                                        Item = ItemChangedSKUAR(pItemChangedPtr)  '<<<<<<<<<<<<<<<<<<<<<<    MUST HAVE SKU or GET ERROR...
                                    ElseIf ItemChangedSKUAR(pItemChangedPtr) = "" OrElse FormQBCompany.cboSKUIs.Text = "" Then
                                        'no sku source to use
                                    ElseIf FormQBCompany.cboSKUIs.Text.StartsWith("ALU") Then
                                        ItemNoQBPOS = ItemChangedALUAR(pItemChangedPtr)
                                    ElseIf FormQBCompany.cboSKUIs.Text.StartsWith("Desc") Then
                                        ItemNoQBPOS = ItemChangedDesc2AR(pItemChangedPtr)
                                    ElseIf FormQBCompany.cboSKUIs.Text.StartsWith("Num") Then
                                        ItemNoQBPOS = ItemChangedItemNoAR(pItemChangedPtr)
                                    ElseIf FormQBCompany.cboSKUIs.Text.StartsWith("Name") Then
                                        ItemNoQBPOS = ItemChangedDesc1AR(pItemChangedPtr)
                                    ElseIf FormQBCompany.cboSKUIs.Text.StartsWith("UPC") Then
                                        ItemNoQBPOS = ItemChangedUPCAR(pItemChangedPtr)
                                    Else
                                        fnDebug("Do Upload for CA unknown Sku Is " & FormQBCompany.cboSKUIs.Text, 5, False, True, True, False, False, 100000, 10000000)
                                    End If
                                End If
                                'can only use 1 sku min on ca
                                WhereAT = "DU4AS, DO Upload for all stores " & pItemChangedPtr & "/" & ItemChangedNdx
                                ' When the excluded-store calculation succeeds, this item's slot
                                ' gets the all-stores available quantity. If excluded stores hold
                                ' stock (OnHandQOH > 0) and on-hand mode is selected, it becomes
                                ' Sect04 minus that stock, for example "10" - 3 = "7". Sect08
                                ' takes the netted sales-order figure.
                                If Not QBPOSMultiStore.MSExcludeQtySub(ItemRetChangedListOf(pItemChangedPtr), OnHandQOH, pItemChangedPtr,
                                                                    0, 0, QtyAvail, SaleOrderQtyAvail, pOutReason) Then
                                    If retB = 2 Then GoTo ExitPoint
                                Else 'set Qty Available Now 
                                    ItemsChangedQtyAR(pItemChangedPtr) = ItemChangeQtyAvailAllStoresAR(0, pItemChangedPtr)
                                    If OnHandQOH > 0 Then 'if store to exclude stuff is any...
                                        If Me.optInventoryIsQtyAval.Checked Then
                                            ItemsChangedQtyAR(pItemChangedPtr) = ItemChangeQtyAvailAllStoresAR(0, pItemChangedPtr) ' this is just available
                                        Else 'its on hand 
                                            ItemsChangedQtyAR(pItemChangedPtr) = Format(Val(Sect04) - OnHandQOH, "0") 'qty avail qty to sell =qoh less any in stores to exclude from counts
                                        End If
                                        Sect08 = SaleOrderQtyAvail 'has also been netted (qoh-exluded less sales order = avail)
                                    End If
                                End If

                                ' Only negative values are replaced, never zero. The replacement
                                ' is "0", or the store's not-positive combo value if that is
                                ' numeric. For example, Sect04 "-2" with combo "1" becomes "1",
                                ' and with combo "abc" it becomes "0".
                                If chkInventoryQtyNegIs0.Checked Then 'if qty sent is negative then set it to 0......
                                    ItemNoQBPOS = "0" 'default
                                    If cboQtyIfNotPositive(ThisStoreNdx).Text <> "" Then
                                        ItemNoQBPOS = cboQtyIfNotPositive(ThisStoreNdx).Text
                                        If Not IsNumeric(ItemNoQBPOS) Then ItemNoQBPOS = "0"
                                    End If

                                    If Val(Sect08) < 0 Then Sect08 = ItemNoQBPOS
                                    If Val(Sect04) < 0 Then Sect04 = ItemNoQBPOS
                                End If

                                If Not DoUploadFor1StoresBySystem(pItemChangedPtr, Sect04, Sect08, Sect10, Sect11,
                                                            Sect06, Sect06, Flag, ItemsChangedQtyAR, Sect13, pOutReason) Then
                                    LabelUpdate(FormWebUpload.lblMsg, pOutReason, True, False, 5)
                                    If retB = 2 Then Exit Try
                                End If
                                Flag = False ' only call Upload4QBPOSSSTore once or error
                                ' A negative retB after the system send routes this item through
                                ' the SQL upload for ODBC carts. Otherwise the store loop ends.
                                If retB < 0 Then
                                    If Not FormStores.cboCart(IntegratorStoreNdx).Text.EndsWith("{ODBC}") OrElse FormStores.cboCart(IntegratorStoreNdx).Text.EndsWith("{API}") Then
                                        Exit For
                                    End If
                                    WhereAT = "DU4AS, DO Upload by SQL " & pItemChangedPtr & "/" & ItemChangedNdx
                                    If Not DoUploadFor1StoresSQL(pItemChangedPtr, Sect04, Sect08, Sect10, Sect11,
                                                        Sect06, pOutReason) Then 'just do 1....
                                        If retB = 2 Then GoTo ExitPoint
                                    End If
                                End If
                            Next 'store loop
                        End If

                        Flag = False ' only call Upload4QBPOSSSTore once or error

                        ' Records the index reached, not a number of items updated.
                        ItemsChangedCnt = pItemChangedPtr 'this is not delta so shows where stopped at, not how many.....

                        lblMsg.Text = ("Uploading Item=" & TheItemName & " updated count=" & Format(pItemChangedPtr, "#,###,##0") &
                                " to go=" & Format(ItemChangedNdx - pItemChangedPtr, "#,###,##0") &
                            ", Request Blocks Sent=" & Format(TheCountsAR(27), "#,##0") &
                            ", Items Sent=" & Format(TheCountsAR(28), "#,##0") &
                            ", Succeeded=" & Format(TheCountsAR(26), "#,##0") &
                            ", Failed=" & Format(TheCountsAR(25), "#,##0") & " " & CartProfile & "  " & SaveStoreCurrentText)
                        FormMain.lblMsg.Text = lblMsg.Text
                        lblMsg.Refresh()
                        FormMain.lblMsg.Refresh()
                        fnDebug(lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000)
                    Next 'item loop

                    ' The database connection is closed once per store, after its item loop.
                    ODBCm.DBClose()
                    WhereAT = "DU4AS, After DBClose "

                    ' Pending Channel Advisor item-sync requests are checked unless that check is
                    ' turned off. Slots that are empty or never opened (readyState 0) are ignored.
                    ' Each result is logged as WARNING with the fault text that CACheckItemResults
                    ' returns in ItemNoPOSAR, or as INFO with the new quantity.
                    If XMLSoapM.ItemSyncXMLHTTPobjAR Is Nothing Then
                    Else
                        If FormStores.cboCart(ThisStoreNdx).Text = "ChannelAdvisors" _
                        AndAlso Not FormCartDefaults.chkCAMultiSendItemDontCheck.Checked Then
                            For i = 0 To XMLSoapM.ItemSyncXMLHTTPobjAR.Length - 1
                                WhereAT = "DU4AS, sync " & i & "/" & XMLSoapM.ItemSyncXMLHTTPobjAR.Length
                                If XMLSoapM.ItemSyncXMLHTTPobjAR(i) Is Nothing OrElse XMLSoapM.ItemSyncXMLHTTPobjAR(i).readyState = 0 Then 'ignore
                                Else

                                    If Not CACheckItemResults(Sect07, "", False, ItemNoPOSAR, False, XMLSoapM.ItemSyncXMLHTTPobjAR(i), Nothing, pOutReason) Then
                                        ItemNoQBPOS = "Item Sync Failed for item=" & XMLSoapM.ItemSyncSKUs111AR(i) & " Fault=" & ItemNoPOSAR &
                                                 " did not update qty to " & XMLSoapM.ItemSyncQtyNewAR(i) &
                                                 " Center=" & theDistributionCenter & " for Interface=" & SaveStoreCurrentText
                                        ErrorLogHandling.WriteLog("WARNING" & vbTab & vbTab & XMLSoapM.ItemSyncSKUs111AR(i) & vbTab & ItemNoQBPOS, False, "", "", "", "", "", "")
                                    Else
                                        ItemNoQBPOS = "Item Sync succeeded for item=" & XMLSoapM.ItemSyncSKUs111AR(i) & " new qty=" & XMLSoapM.ItemSyncQtyNewAR(i) &
                                                 " Center=" & theDistributionCenter & " for Interface=" & SaveStoreCurrentText
                                        ErrorLogHandling.WriteLog("INFO" & vbTab & vbTab & XMLSoapM.ItemSyncSKUs111AR(i) & vbTab & ItemNoQBPOS, False, "", "", "", "", "", "")

                                    End If
                                    XMLSoapM.ItemSyncXMLHTTPobjAR(i) = New XMLHTTP       'throw it away
                                End If
                            Next
                        End If

                        ' Every request slot is replaced with a fresh XMLHTTP and ItemSyncNdx is
                        ' reset to 0, so the next store starts with an empty request list.
                        For i = 0 To XMLSoapM.ItemSyncXMLHTTPobjAR.Length - 1
                            XMLSoapM.ItemSyncXMLHTTPobjAR(i) = New XMLHTTP       'throw it away
                        Next
                        XMLSoapM.ItemSyncNdx = 0
                    End If
                End If

                ' The Magento session is logged off after every store pass, checked or not. A
                ' failed logoff only adds its message to pOutReason.
                If CartProfile = "Magento" Then
                    If Not MagentoAPIm.MagentoLogoff(False, Sect07) Then
                        pOutReason = pOutReason & " " & Sect07
                    End If
                End If

            Next

            ' Reached only when every store pass completes. All GoTo ExitPoint and Exit Try paths
            ' leave the return value False.
            DoUploadForAllStores = True
            WhereAT = "DoU, after item loop"

        Catch ex As Exception
            ' Any unexpected exception ends the run and is reported with the inner exception's
            ' message, if there is one. When MyTesting is set, Stop breaks into the debugger
            ' first.
            pOutReason = "Do Upload Err For All Stores  Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then pOutReason = pOutReason & " " & ex.InnerException.Message
            If MyTesting Then
                Stop
            End If
            ErrorLogHandling.DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason,
                "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No,
                False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try

' Every path ends here, whether normal completion, stop, abort, or exception. The exit is logged
' and SetCtls(True) runs last.
ExitPoint:
        fnDebug("Do Upload for all stores Exit " & DoUploadForAllStores & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        SetCtls(True)

    End Function

#End Region

End Class
