Option Strict Off
Option Explicit On

Partial Public Class frmWebUpload
    Inherits System.Windows.Forms.Form
    

#Region "Private Functions"

    ''' <summary>
    ''' Pushes one changed item's quantity to the online store set for ThisStoreNdx, choosing the
    ''' upload routine by CartProfile (or by the cart combo text). The item name comes from the
    ''' shared QBPOSCommon.Item, not from a parameter, and pItemChangedPtr indexes the ItemChanged*
    ''' arrays. It returns False only when a branch jumps to the cancel label. Skipped items,
    ''' unsupported profiles and errors handled by the handler all return True, so callers must also
    ''' read pOutReason and retB. pQtyToUpdateStr is ByRef and may come back changed.
    ''' </summary>
    Private Function DoUploadFor1StoresBySystem(ByRef pItemChangedPtr As Int32,
                                                ByRef pQtyToUpdateStr As String,
                                                ByRef pQtyAvailStr As String,
                                                ByRef pQtyOnPOStrNotUsed As String,
                                                ByRef pQtyOnSOStrNotUsed As String,
                                                ByRef pQtyOHStrNotUsed As String,
                                                ByRef pQtyOHStr As String,
                                                ByRef pFirstTimePerIntegratorStore As Boolean,
                                                ByRef pQtyToUpdate1StStrAR() As String,
                                                Optional ByVal pPOSStore As String = "",
                                                Optional ByRef pOutReason As String = Nothing) As Boolean
        ' Every runtime error below lands in the handler at the end. That handler either retries,
        ' skips the statement, or resumes at the normal exit label.
        On Error GoTo DoUploadFor1StoresBySystemERR
        Dim EndingMsg As String
        Dim EndingMsg2 As String
        Dim ItemNdx As Integer
        Dim Msg As String
        Dim ErrStatusStr As String 'Y - did fail N - did not fail S - did not fail but success not yet checked F - Sent but did NOT request response
        Dim ErrDescStr As String
        Dim ItemDescStr As String
        Dim NewQtyForStore As String
        Dim HowClicked As String = ""
        Dim i As Integer ' generic loop counter
        Dim J As Integer ' generic loop counter
        Dim K As Integer ' generic loop counter
        Dim Item As String
        Dim TheIDInWebStore As String
        Dim Sku As String
        Dim TheNs As String
        Dim NsSearchId As String
        Dim TheXRefs As String = ""
        Dim ts As String
        Dim TheStoreName As String
        Dim TheSalesChannel As String
        Dim ChangeTheQty As Boolean 'tells showinventoryinterface to change the qty in the grid after
        Dim UseThisQtyToUpdateStr As String
        Dim theAttrib As String
        Dim TheType2 As String
#Disable Warning IDE0059 ' Value assigned to symbol is never used
        Dim TheID As String = ""
#Enable Warning IDE0059 ' Value assigned to symbol is never used
        Dim TheUnitOfMeasure As String
        Dim TheIsActive As Integer
        Dim GetItmDataAlso As Boolean
        Dim TheQOH As Double
        Dim TheQAvail As Double
        Dim TheExcQR As Double
        Dim TheExtraQtyDbl As Double
        Dim TheFoundATNdx As Integer
        Dim ActionToTake As Integer
        Dim ErrReasonNumeric As Integer
        Dim WillDoUplaodAll As Boolean
        Dim UpQtyNdx As Integer
        Dim TheNewInvalue As Double
        Dim FldName As String
        Dim DeltasUseQAvail As Boolean
        Dim TheListID As String
        Dim TheEditSeq As String
        Dim ThePhoto1 As String
        Dim TheDOrE As Boolean
        Dim TheNewPriceStr As String
        Dim TheNewPrice As Double
        Dim TheXWebCat As String
        Dim TheRetPrice As String
        Dim TheRetPriceDbl As Double
        Dim TheRetPriceSingle As Single
        Dim GotAdds As Boolean
        Dim NotFoundAs As String
        Dim ErrStat As Boolean
        Dim TheXMLHTTP As MSXML2.XMLHTTP

#Disable Warning IDE0054 ' Use compound assignment
        ' ActionToTake starts at 0. Only the unknown-profile case and the weltaVio/BusinessCatalyst
        ' key lookups set it to 1.
        ActionToTake = 0
#Enable Warning IDE0054 ' Use compound assignment

        WillDoUplaodAll = False
        ' NotFoundAs carries the full text of the not-found error level combo to three of the
        ' upload routines. ErrStat is True unless that text starts with "L".
        NotFoundAs = cboItemQtyUpdateNotFoundErrorLvl.Text
        ErrStat = (Not cboItemQtyUpdateNotFoundErrorLvl.Text.StartsWith("L"))
        pOutReason = ""
        ' This entry trace records the quantities as they arrived, before the Magento branch can
        ' change pQtyToUpdateStr.
        Msg = "Do Upload For 1 Store By System Entered item changed ndx=" & pItemChangedPtr & " pQtyToUpdateStr=" & pQtyToUpdateStr & " pQtyAvailStr=" & pQtyAvailStr & " pQtyOHStr=" & pQtyOHStr & " pPOSStore=" & pPOSStore
        Call fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)

        ' ODBC carts are tested first, on the cart combo text rather than CartProfile. They return
        ' True with retB = -3 and pOutReason "{ODBC}". Jumping to the second exit label skips
        ' copying the label text to the main form.
        If FormStores.cboCart.Item(ThisStoreNdx).Text.EndsWith("{ODBC}") Then
            retB = -3
            pOutReason = "{ODBC}"
            DoUploadFor1StoresBySystem = True
            GoTo DoUploadFor1StoresBySystemExit2
        ElseIf (CartProfile) = "ChannelAdvisors" Then
            ' Each branch sets WhereAT first. If a runtime error occurs, the handler's message
            ' then shows which step was running.
            WhereAT = "DULD, After CA pItemChangedPtr=" & pItemChangedPtr
            Item = Global.VelmeLor.QBPOSCommon.Item
            ' HowClicked comes back from this call and picks the success wording below. This
            ' branch never changes TheCountsAR itself; the counts shown are whatever the array
            ' holds after the call.
            GotAdds = awsChannelAdvisorsStuff.ChannelAdvisorDoUpload1Item(Global.VelmeLor.QBPOSCommon.Item, pItemChangedPtr, pQtyToUpdateStr, "", ErrStatusStr, ErrDescStr,
                                                          L, L2, ItemNdx, ItemSyncXMLHTTPobjAR, pFirstTimePerIntegratorStore, HowClicked, pOutReason)
            If GotAdds = False Then
                ' retB is compared with 2 here and with vbCancel two lines down. Both mean a
                ' cancel, and a cancel skips logging and returns False.
                If retB = 2 Then GoTo DoUploadFor1StoresBySystemCancel
                lblMsg.Text = "Upload of Qty for Item " & Global.VelmeLor.QBPOSCommon.Item & ", Qty=" & (pQtyToUpdateStr) & " for Interface=" & (Global.VelmeLor.aaaBase.FormMain.cboStoreCurrent.Text) & " " & "Inventory update FAILED Reason=" & ErrDescStr
                If retB = vbCancel Then GoTo DoUploadFor1StoresBySystemCancel
                Msg = "INFO" & vbTab & vbTab & Global.VelmeLor.QBPOSCommon.Item & vbTab & lblMsg.Text
                Call WriteLog(Msg, False, "", "", "", "", "", "")
            Else
                EndingMsg = " Inventory Updated "
                ' Any HowClicked value other than "S" or "F", including empty, keeps the plain
                ' "Inventory Updated" wording.
                If HowClicked = "S" Then EndingMsg = " Inventory Update Sent but results not yet checked "
                If HowClicked = "F" Then EndingMsg = " Inventory Update Sent but RESPONSE will NOT be checked "
                ' The success text also names the POS store passed in and theDistributionCenter,
                ' so the log shows which location's quantity was sent.
                EndingMsg = EndingMsg & " for Interface=" & Global.VelmeLor.aaaBase.FormMain.cboStoreCurrent.Text & "/" & pPOSStore & " Center=" & theDistributionCenter
                lblMsg.Text = "Updating Item " & Global.VelmeLor.QBPOSCommon.Item & ", Qty=" & (pQtyToUpdateStr) & " for Interface=" & (Global.VelmeLor.aaaBase.FormMain.cboStoreCurrent.Text) & "" & EndingMsg
                Msg = "INFO" & vbTab & vbTab & Global.VelmeLor.QBPOSCommon.Item & vbTab & lblMsg.Text
                Call WriteLog(Msg, False, "", "", "", "", "", "")
            End If
            With lblMsg
                ' Counts are formatted with "#,##0". With ItemChangedNdx = 250 and pItemChangedPtr
                ' = 40, this reads "Count=40 of 250 items to go=210". A value of 1234 would show
                ' as "1,234".
                .Text = "Updating Item " & TheItemName & " Count=" & Format(pItemChangedPtr, "#,##0") & " of " & Format(ItemChangedNdx, "#,##0") & " items to go=" & Format(ItemChangedNdx - pItemChangedPtr, "#,##0") &
                                  ", Succeeded=" & Format(TheCountsAR(26), "#,##0") & ", Failed=" & Format(TheCountsAR(25), "#,##0") & " " & ErrStatusStr
                .Refresh()
                Msg = .Text
                Call fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
            End With
        ElseIf CartProfile = "ProductCart" Then
            WhereAT = "DULD, After ProductCartItemChangedPtr=" & pItemChangedPtr
            ' An empty item name or quantity sends nothing. It takes the normal exit, so the
            ' function still returns True.
            If Global.VelmeLor.QBPOSCommon.Item = "" OrElse pQtyToUpdateStr = "" Then
                GoTo DoUploadFor1StoresBySystemExit
            End If

            If ProductCartUpdate1Item(Global.VelmeLor.QBPOSCommon.Item,
                                      pQtyToUpdateStr, ErrStatusStr, ErrDescStr, ErrStat, NotFoundAs, pOutReason) = False Then
                If retB = 2 Then GoTo DoUploadFor1StoresBySystemCancel
                ' In this branch, failures are counted in TheCountsAR(29), not 25. The progress
                ' line below reads its Failed figure from the same slot.
                TheCountsAR(29) = TheCountsAR(29) + 1
                ' The composed failure text replaces whatever the upload routine put in
                ' pOutReason. The caller gets the item, quantity, store and ErrDescStr instead.
                pOutReason = "Item " & Global.VelmeLor.QBPOSCommon.Item & ", Qty=" & pQtyToUpdateStr & " for Store=" & My.Forms.frmMain.cboStoreCurrent.Text & " " & "Inventory updated FAILED " & ErrDescStr
                LabelUpdate(lblMsg, pOutReason, True, False, 5)
                Msg = lblMsg.Text
                Call WriteLog(Msg, False, "", "", "", "", "", "")
                ' retB is read again after the label and log calls, not only after the upload
                ' call.
                If retB = 2 Then GoTo DoUploadFor1StoresBySystemCancel
            Else
                TheCountsAR(26) = TheCountsAR(26) + 1
                lblMsg.Text = "Item " & Global.VelmeLor.QBPOSCommon.Item & ", Qty=" & (pQtyToUpdateStr) & " for Store=" & My.Forms.frmMain.cboStoreCurrent.Text & " " & "Inventory updated "
                Msg = lblMsg.Text
                Call WriteLog(Msg, False, "", "", "", "", "", "")
            End If
            LabelUpdate(lblMsg, "Item " & TheItemName & " Count=" & Format(pItemChangedPtr, "#,##0") & " of " & Format(ItemChangedNdx, "#,##0") & " items to go=" & Format(ItemChangedNdx - pItemChangedPtr, "#,##0") &
                                     ", Succeeded=" & Format(TheCountsAR(26), "#,##0") & ", Failed=" & Format(TheCountsAR(29), "#,##0") & " " & ErrStatusStr, True, False, 5)
        ElseIf CartProfile = "BigCommerce" Then
            WhereAT = "DULD, After BigCommerce pItemChangedPtr=" & pItemChangedPtr

            If Global.VelmeLor.QBPOSCommon.Item = "" OrElse pQtyToUpdateStr = "" Then
                GoTo DoUploadFor1StoresBySystemExit
            End If

            ' Neither this branch nor the next touches TheCountsAR. For that reason their progress
            ' lines show only position and items to go, without Succeeded/Failed figures.
            If BigCommerceDoUpload1Item("", Global.VelmeLor.QBPOSCommon.Item,
                                        pQtyToUpdateStr, "", ErrStatusStr, ErrDescStr, ErrStat, NotFoundAs, True, True, pOutReason) = False Then
                If retB = 2 Then GoTo DoUploadFor1StoresBySystemCancel
                pOutReason = "Item " & Global.VelmeLor.QBPOSCommon.Item & ", Qty=" & pQtyToUpdateStr & " for Store=" & My.Forms.frmMain.cboStoreCurrent.Text & " " & "Inventory updated FAILED " & ErrDescStr
                LabelUpdate(lblMsg, pOutReason, True, False, 5)
                Msg = lblMsg.Text
                Call WriteLog(Msg, False, "", "", "", "", "", "")
                If retB = 2 Then GoTo DoUploadFor1StoresBySystemCancel
            Else
                lblMsg.Text = "Item " & Global.VelmeLor.QBPOSCommon.Item & ", Qty=" & (pQtyToUpdateStr) & " for Store=" & My.Forms.frmMain.cboStoreCurrent.Text & " " & "Inventory updated "
                Msg = lblMsg.Text
                Call WriteLog(Msg, False, "", "", "", "", "", "")
            End If
            LabelUpdate(lblMsg, "Item " & TheItemName & " Count=" & Format(pItemChangedPtr, "#,##0") & " of " & Format(ItemChangedNdx, "#,##0") & " items to go=" & Format(ItemChangedNdx - pItemChangedPtr, "#,##0"), True, False, 5)
        ElseIf CartProfile = "SureDone" Then
            WhereAT = "DULD, After SureDone pItemChangedPtr=" & pItemChangedPtr

            If Global.VelmeLor.QBPOSCommon.Item = "" OrElse pQtyToUpdateStr = "" Then
                GoTo DoUploadFor1StoresBySystemExit
            End If

            If SureDoneDoUpload1Item(Global.VelmeLor.QBPOSCommon.Item,
                                     pQtyToUpdateStr, "", ErrStatusStr, ErrDescStr, ErrStat, NotFoundAs, True, True, pOutReason) = False Then
                If retB = 2 Then GoTo DoUploadFor1StoresBySystemCancel
                pOutReason = "Item " & Global.VelmeLor.QBPOSCommon.Item & ", Qty=" & pQtyToUpdateStr & " for Store=" & My.Forms.frmMain.cboStoreCurrent.Text & " " & "Inventory updated FAILED " & ErrDescStr
                LabelUpdate(lblMsg, pOutReason, True, False, 5)
                Msg = lblMsg.Text
                Call WriteLog(Msg, False, "", "", "", "", "", "")
                If retB = 2 Then GoTo DoUploadFor1StoresBySystemCancel
            Else
                lblMsg.Text = "Item " & Global.VelmeLor.QBPOSCommon.Item & ", Qty=" & (pQtyToUpdateStr) & " for Store=" & My.Forms.frmMain.cboStoreCurrent.Text & " " & "Inventory updated "
                Msg = lblMsg.Text
                Call WriteLog(Msg, False, "", "", "", "", "", "")
            End If
            LabelUpdate(lblMsg, "Item " & TheItemName & " Count=" & Format(pItemChangedPtr, "#,##0") & " of " & Format(ItemChangedNdx, "#,##0") & " items to go=" & Format(ItemChangedNdx - pItemChangedPtr, "#,##0"), True, False, 5)

        ElseIf CartProfile = "Magento" Then
            WhereAT = "DU41SbS, Magento chg ndx=" & ThisItemChangedNdx

            ' ErrDescStr starts out holding TheDBProductID. It is passed to the upload twice, and
            ' the failure text shows this same variable as both "Id=" and "Reason=". Both
            ' therefore carry whatever the call left in it.
            ErrDescStr = TheDBProductID

            ' A fresh XMLHTTP object is made for every item. It is passed in together with the
            ' shared ItemSyncXMLHTTPobjAR.
            TheXMLHTTP = New MSXML2.XMLHTTP
            ' NewQtyForStore captures the quantity as passed in, before the multi-store adjustment
            ' below rewrites pQtyToUpdateStr.
            NewQtyForStore = pQtyToUpdateStr
            ' The adjustment applies only when ThisStoreNdx is above 0, thisPV is at least 8 and
            ' multi-store is on. The store at index 0 always sends the quantity unchanged.
            If ThisStoreNdx > 0 AndAlso thisPV >= 8 AndAlso IsQBPOSMultiStore Then
                ' The length checks keep GetValue inside the array. If the excluded-quantity array
                ' is missing or too short, the quantity is sent unchanged.
                If Not (ItemChangedExclQtyDblAR Is Nothing) AndAlso
                                (ItemChangedExclQtyDblAR.Length > 0) AndAlso
                                (pItemChangedPtr < ItemChangedExclQtyDblAR.Length) Then
                    ' The excluded quantity for this item is subtracted. For example, "12" with
                    ' 3.25 excluded gives D = 8.75, which formats as "8.75". Because
                    ' pQtyToUpdateStr is ByRef, the caller sees the reduced value.
                    D = Val(pQtyToUpdateStr) - (ItemChangedExclQtyDblAR.GetValue(pItemChangedPtr))
                    D = Math.Round(D, 5) ' only went out to 4 in BCmath
                    pQtyToUpdateStr = Format(D, "#.#####")
                End If
            End If
            WhereAT = "DU41SbS Doing Mag upload 1 " & Global.VelmeLor.QBPOSCommon.Item
            ' The shared QtyStr gets the adjusted quantity, not NewQtyForStore.
            QtyStr = pQtyToUpdateStr
            Dim Qty1St As String = ""
            Dim Qty1StArg As String = ""
            ' Qty1St is used only in the message text. If the pointer is out of range, it holds a
            ' readable out-of-bounds note instead of a value.
            If pItemChangedPtr < pQtyToUpdate1StStrAR.Length Then
                Qty1St = pQtyToUpdate1StStrAR.GetValue(pItemChangedPtr)
                Qty1StArg = Qty1St
            Else
                Qty1St = " Qty 1st Out of bounds " & pItemChangedPtr & "<" & pQtyToUpdate1StStrAR.Length
            End If
            ' The upload receives both the raw quantity (NewQtyForStore) and this item's entry
            ' from pQtyToUpdate1StStrAR, along with the on-hand and available strings. HowClicked
            ' and pOutReason come back from it.
            If MagentoUpload1Item(TheXMLHTTP, ItemSyncXMLHTTPobjAR, ErrDescStr, pItemChangedPtr, Qty1StArg, pQtyOHStr,
                                  pQtyAvailStr, NewQtyForStore, Global.VelmeLor.QBPOSCommon.Item, TheID, TheSize, TheAttribute, "", pFirstTimePerIntegratorStore,
                                  ErrDescStr, ErrStatusStr, HowClicked, pOutReason) = False Then
                If retB = 2 Then GoTo DoUploadFor1StoresBySystemCancel
                lblMsg.Text = "Upload Qty for Item " & Global.VelmeLor.QBPOSCommon.Item & " Id=" & ErrDescStr &
                    " Variant=" & TheID & " Size=" & TheSize & " Attr=" & TheAttribute &
                    ", Qty=" & (pQtyToUpdateStr) & " CustomFldQty=" & Qty1St & " for " &
                    "Interface=" & (Global.VelmeLor.aaaBase.FormMain.cboStoreCurrent.Items.Item(ThisStoreNdx).ToString) & " " &
                    "Inventory update FAILED Reason=" & ErrDescStr
                If retB = 2 Then GoTo DoUploadFor1StoresBySystemCancel
                Msg = "INFO" & vbTab & vbTab & Global.VelmeLor.QBPOSCommon.Item & vbTab & lblMsg.Text
                Call WriteLog(Msg, False, "", "", "", "", "", "")
            Else
                EndingMsg = " Inventory Updated "
                If HowClicked = "S" Then EndingMsg = " Inventory Update Sent but results not yet checked "
                If HowClicked = "F" Then EndingMsg = " Inventory Update Sent but RESPONSE will NOT be checked "
                EndingMsg2 = Global.VelmeLor.aaaBase.FormMain.cboStoreCurrent.Text
                ' The interface name is taken from the store list entry at ThisStoreNdx, not from
                ' the combo's current text. This keeps the log tied to the store being uploaded
                ' even if another store is selected.
                EndingMsg = Global.VelmeLor.aaaBase.FormMain.cboStoreCurrent.Items(ThisStoreNdx) & EndingMsg
                lblMsg.Text = "Updating Item " & Global.VelmeLor.QBPOSCommon.Item & ", Qty=" & (pQtyToUpdateStr) & " CustomFldQty=" & Qty1St & " for Interface=" & EndingMsg
                Msg = "INFO" & vbTab & vbTab & Global.VelmeLor.QBPOSCommon.Item & vbTab & lblMsg.Text
                Call WriteLog(Msg, False, "", "", "", "", "", "")
            End If
            WhereAT = "DU41SbS Back from upload " & Global.VelmeLor.QBPOSCommon.Item
            ' The Magento progress line reads Succeeded from slot 26 and Failed from slot 25, but
            ' this branch does not increment either slot itself.
            lblMsg.Text = "Updating Item " & TheItemName & " Count=" & Format(pItemChangedPtr, "#,##0") & " of " & Format(ItemChangedNdx, "#,##0") & " items to go=" & Format(ItemChangedNdx - pItemChangedPtr, "#,##0") &
                                  ", Succeeded=" & Format(TheCountsAR(26), "#,##0") & ", Failed=" & Format(TheCountsAR(25), "#,##0") & " " & ErrStatusStr
            lblMsg.Refresh()
            Msg = lblMsg.Text
            Call fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
        ElseIf CartProfile = "weltaVio" OrElse CartProfile = "BusinessCatalyst" Then
            WhereAT = "DULD, After weltaVio pItemChangedPtr=" & pItemChangedPtr

            If Global.VelmeLor.QBPOSCommon.Item = "" OrElse pQtyToUpdateStr = "" Then
                GoTo DoUploadFor1StoresBySystemExit
            End If

            ' TheListID and TheType2 are cleared so a value from an earlier item cannot carry over
            ' when the combo maps to nothing.
            TheListID = ""
            TheType2 = ""
            ' The product-code combo chooses which per-item array supplies the store's product
            ' key. A blank choice, or one starting with "-", leaves TheListID empty and sets
            ' ActionToTake to 1.
            If FormCartDefaults.cboBusCatProductCode.Text = "" Then
                ActionToTake = 1
            ElseIf FormCartDefaults.cboBusCatProductCode.Text = "ALU" Then
                TheListID = ItemChangedALUAR.GetValue(pItemChangedPtr)
            ElseIf FormCartDefaults.cboBusCatProductCode.Text = "Name" Then
                TheListID = ItemChangedDesc1AR.GetValue(pItemChangedPtr)
            ElseIf (FormCartDefaults.cboBusCatProductCode.Text).StartsWith("Desc") Then
                TheListID = ItemChangedDesc2AR.GetValue(pItemChangedPtr)
            ElseIf FormCartDefaults.cboBusCatProductCode.Text = "Number" Then
                TheListID = ItemChangedItemNoAR.GetValue(pItemChangedPtr)
            ElseIf FormCartDefaults.cboBusCatProductCode.Text = "UPC" Then
                TheListID = ItemChangedUPCAR.GetValue(pItemChangedPtr)
            ElseIf FormCartDefaults.cboBusCatProductCode.Text = "ListID" Then
                TheListID = ItemChangedListIDAR.GetValue(pItemChangedPtr)
            ElseIf Not FormCartDefaults.cboBusCatProductCode.Text.StartsWith("-") Then
                ThisItemNdx = ItemChangedXPtrAR.GetValue(pItemChangedPtr)
                If ThisItemNdx > -1 Then
                    FldName = UCase(FormCartDefaults.cboBusCatProductCode.Text)
                    UpQtyNdx = UBound(ItemXCustomFldNamesAR)
                    ' The scan runs over the first dimension of the custom-field arrays and
                    ' compares names in upper case. For example, "color" in the combo matches a
                    ' field named "Color". The first match wins, and no match leaves TheListID
                    ' empty.
                    For J = 0 To UpQtyNdx
                        Msg = UCase(ItemXCustomFldNamesAR(J, ThisItemNdx))
                        If FldName = Msg Then
                            TheListID = ItemXCustomFldValuesAR(J, ThisItemNdx)
                            Exit For
                        End If
                    Next
                End If
            Else
                ActionToTake = 1
            End If
            WhereAT = "DU41SbS Check types " & Global.VelmeLor.QBPOSCommon.Item
            ' The variant code uses the same mapping as the product code. A blank choice sets
            ' ActionToTake. A choice starting with "-" leaves TheType2 empty without setting it.
            If FormCartDefaults.cboBusCatVariantCode.Text = "" Then
                ActionToTake = 1
            ElseIf FormCartDefaults.cboBusCatVariantCode.Text = "ALU" Then
                TheType2 = ItemChangedALUAR.GetValue(pItemChangedPtr)
            ElseIf FormCartDefaults.cboBusCatVariantCode.Text = "Name" Then
                TheType2 = ItemChangedDesc1AR.GetValue(pItemChangedPtr)
            ElseIf FormCartDefaults.cboBusCatVariantCode.Text = "Number" Then
                TheType2 = ItemChangedItemNoAR.GetValue(pItemChangedPtr)
            ElseIf (FormCartDefaults.cboBusCatVariantCode.Text).StartsWith("Desc") Then
                TheType2 = ItemChangedDesc2AR.GetValue(pItemChangedPtr)
            ElseIf FormCartDefaults.cboBusCatVariantCode.Text = "UPC" Then
                TheType2 = ItemChangedUPCAR.GetValue(pItemChangedPtr)
            ElseIf FormCartDefaults.cboBusCatVariantCode.Text = "ListID" Then
                TheType2 = ItemChangedListIDAR.GetValue(pItemChangedPtr)
            ElseIf Not FormCartDefaults.cboBusCatVariantCode.Text.StartsWith("-") Then
                ThisItemNdx = ItemChangedXPtrAR.GetValue(pItemChangedPtr)
                If ThisItemNdx > -1 Then
                    FldName = UCase(FormCartDefaults.cboBusCatVariantCode.Text)
                    UpQtyNdx = UBound(ItemXCustomFldNamesAR)
                    For J = 0 To UpQtyNdx
                        Msg = UCase(ItemXCustomFldNamesAR(J, ThisItemNdx))
                        If FldName = Msg Then
                            TheType2 = ItemXCustomFldValuesAR(J, ThisItemNdx)
                            Exit For
                        End If
                    Next
                End If
            End If
            WhereAT = "DU41SbS type=" & TheType2 & " item=" & Global.VelmeLor.QBPOSCommon.Item
            ' TheListID is passed in two argument positions. The item's size and attribute come
            ' from the shared QBPOSCommon fields.
            If weltaVioDoUpload1Item(Global.VelmeLor.QBPOSCommon.Item, Global.VelmeLor.QBPOSCommon.TheSize, Global.VelmeLor.QBPOSCommon.TheAttribute, TheListID, TheType2, pQtyToUpdateStr, "", "", TheListID, ErrStatusStr, pOutReason) = False Then
                ' On cancel, pOutReason is set to a short failure note with TheListID before
                ' returning False. A plain failure counts in slot 25 and continues.
                If retB = 2 Then
                    pOutReason = "weltaVio upload 1 item failed " & ErrStatusStr & " " & TheListID
                    GoTo DoUploadFor1StoresBySystemCancel
                End If
                TheCountsAR(25) = TheCountsAR(25) + 1
                lblMsg.Text = "Updating Item " & Global.VelmeLor.QBPOSCommon.Item & ", Qty=" & (pQtyToUpdateStr) & "  for Interface=" & My.Forms.frmMain.cboStoreCurrent.Text & " " & "Inventory updated FAILED " & TheListID
                Msg = lblMsg.Text
                Call WriteLog(Msg, False, "", "", "", "", "", "")
                If retB = 2 Then GoTo DoUploadFor1StoresBySystemCancel
            Else
                TheCountsAR(26) = TheCountsAR(26) + 1
                lblMsg.Text = "Updating Item " & Global.VelmeLor.QBPOSCommon.Item & ", Qty=" & (pQtyToUpdateStr) & "  for Interface=" & My.Forms.frmMain.cboStoreCurrent.Text & " " & "Inventory updated "
                Msg = lblMsg.Text
                Call WriteLog(Msg, False, "", "", "", "", "", "")
            End If
            lblMsg.Text = "Updating Item " & TheItemName & " Count=" & Format(pItemChangedPtr, "#,##0") & " of " & Format(ItemChangedNdx, "#,##0") & " items to go=" & Format(ItemChangedNdx - (pItemChangedPtr), "#,##0") &
                                  ", Succeeded=" & Format(TheCountsAR(26), "#,##0") & ", Failed=" & Format(TheCountsAR(25), "#,##0") & " " & ErrStatusStr
            lblMsg.Refresh()


        ElseIf CartProfile = "InfusionSoft" Then
        ElseIf CartProfile = "nsCommerce" Then
            WhereAT = "DULD, After NS pItemChangedPtr=" & pItemChangedPtr

            If Global.VelmeLor.QBPOSCommon.Item = "" OrElse pQtyToUpdateStr = "" Then
                GoTo DoUploadFor1StoresBySystemExit
            End If

            ' This branch counts failures in slot 25 and successes in slot 26. It then jumps
            ' straight to the normal exit.
            If nsCommerceDoUpload1Item(Global.VelmeLor.QBPOSCommon.Item,
                                       pQtyToUpdateStr, "", ErrStatusStr, ErrDescStr, pOutReason) = False Then
                If retB = 2 Then
                    pOutReason = "NS upload 1 item failed " & ErrStatusStr & " " & ErrDescStr
                    GoTo DoUploadFor1StoresBySystemCancel
                End If
                TheCountsAR(25) = TheCountsAR(25) + 1
                lblMsg.Text = "Updating Item " & Global.VelmeLor.QBPOSCommon.Item & ", Qty=" & (pQtyToUpdateStr) & "  for Interface=" & My.Forms.frmMain.cboStoreCurrent.Text & " " & "Inventory updated FAILED " & ErrDescStr
                Msg = lblMsg.Text
                Call WriteLog(Msg, False, "", "", "", "", "", "")
                If retB = 2 Then GoTo DoUploadFor1StoresBySystemCancel
            Else
                TheCountsAR(26) = TheCountsAR(26) + 1
                lblMsg.Text = "Updating Item " & Global.VelmeLor.QBPOSCommon.Item & ", Qty=" & (pQtyToUpdateStr) & "  for Interface=" & My.Forms.frmMain.cboStoreCurrent.Text & " " & "Inventory updated "
                Msg = lblMsg.Text
                Call WriteLog(Msg, False, "", "", "", "", "", "")
            End If
            lblMsg.Text = "Updating Item " & TheItemName & " Count=" & Format(pItemChangedPtr, "#,##0") & " of " & Format(ItemChangedNdx, "#,##0") & " items to go=" & Format(ItemChangedNdx - (pItemChangedPtr), "#,##0") &
                                  ", Succeeded=" & Format(TheCountsAR(26), "#,##0") & ", Failed=" & Format(TheCountsAR(25), "#,##0") & " " & ErrStatusStr
            lblMsg.Refresh()
            GoTo DoUploadFor1StoresBySystemExit


        ElseIf CartProfile = "FreshBooks" Then
        ElseIf CartProfile = "ProStores" Then
            WhereAT = "DULD, After ProStores pItemChangedPtr=" & pItemChangedPtr
            Dim DoProStoresAlso As Boolean = False
            If Global.VelmeLor.QBPOSCommon.Item = "" OrElse pQtyToUpdateStr = "" Then
                GoTo DoUploadFor1StoresBySystemExit
            End If

            ' A failure here is logged with an "ERROR" prefix and a success with "INFO". The count
            ' is updated before the cancel check, so a cancelled item is still counted as failed.
            If ProStoresDoUpload1Item(Global.VelmeLor.QBPOSCommon.Item,
                                      pQtyToUpdateStr, "", ErrStatusStr, ErrDescStr, pOutReason) = False Then
                TheCountsAR(25) = TheCountsAR(25) + 1
                lblMsg.Text = "Updating Item " & Global.VelmeLor.QBPOSCommon.Item & ", Qty=" & (pQtyToUpdateStr) & "  for Interface=" & My.Forms.frmMain.cboStoreCurrent.Text & " " & "Inventory updated FAILED " & ErrDescStr
                Msg = "ERROR" & vbTab & lblMsg.Text
                Call WriteLog(Msg, False, "", "", "", "", "", "")
                If retB = 2 Then GoTo DoUploadFor1StoresBySystemCancel
            Else
                TheCountsAR(26) = TheCountsAR(26) + 1
                ' The success text reports TheDBProductID as the product number.
                lblMsg.Text = "Updating Item " & Global.VelmeLor.QBPOSCommon.Item & ", Qty=" & (pQtyToUpdateStr) & "  for Interface=" & My.Forms.frmMain.cboStoreCurrent.Text & " " & "Inventory updated Product Number=" & TheDBProductID
                Msg = "INFO" & vbTab & vbTab & vbTab & lblMsg.Text
                Call WriteLog(Msg, False, "", "", "", "", "", "")
            End If
            lblMsg.Text = "Updating Item " & TheItemName & " Count=" & Format(pItemChangedPtr, "#,##0") & " of " & Format(ItemChangedNdx, "#,##0") & " items to go=" & Format(ItemChangedNdx - (pItemChangedPtr), "#,##0") &
                                  ", Succeeded=" & Format(TheCountsAR(26), "#,##0") & ", Failed=" & Format(TheCountsAR(25), "#,##0") & " " & ErrStatusStr
            lblMsg.Refresh()
            ' This branch also writes the progress line to the log, not just to the label.
            Msg = lblMsg.Text
            Call WriteLog(Msg, False, "", "", "", "", "", "")
            GoTo DoUploadFor1StoresBySystemExit

        ElseIf FormStores.cboCart.Item(ThisStoreNdx).Text = "3DCart{API}" Then
            WhereAT = "DULD, After 3d pItemChangedPtr=" & pItemChangedPtr
            ' Only ErrStatusStr comes back from this call, so both the failure text and the
            ' progress line show it.
            If a3dCartDoUpload1Item(Global.VelmeLor.QBPOSCommon.Item,
                                    pQtyToUpdateStr, "", ErrStatusStr, "") = False Then
                TheCountsAR(25) = TheCountsAR(25) + 1
                lblMsg.Text = "Updating Item " & Global.VelmeLor.QBPOSCommon.Item & ", Qty=" & (pQtyToUpdateStr) & "  for Interface=" & My.Forms.frmMain.cboStoreCurrent.Text & " " & "Inventory updated FAILED " & ErrStatusStr
                Msg = lblMsg.Text
                Call WriteLog(Msg, False, "", "", "", "", "", "")
                If retB = 2 Then GoTo DoUploadFor1StoresBySystemCancel
            Else
                TheCountsAR(26) = TheCountsAR(26) + 1
                lblMsg.Text = "Updating Item " & Global.VelmeLor.QBPOSCommon.Item & ", Qty=" & (pQtyToUpdateStr) & "  for Interface=" & My.Forms.frmMain.cboStoreCurrent.Text & " " & "Inventory updated "
                Msg = lblMsg.Text
                Call WriteLog(Msg, False, "", "", "", "", "", "")
            End If
            lblMsg.Text = "Updating Item " & TheItemName & " Count=" & Format(pItemChangedPtr, "#,##0") & " of " & Format(ItemChangedNdx, "#,##0") & " items to go=" & Format(ItemChangedNdx - pItemChangedPtr, "#,##0") &
                                  ", Succeeded=" & Format(TheCountsAR(26), "#,##0") & ", Failed=" & Format(TheCountsAR(25), "#,##0") & " " & ErrStatusStr
            lblMsg.Refresh()
            GoTo DoUploadFor1StoresBySystemExit
        ElseIf CartProfile.StartsWith("AmazonFBA{API}") Then
            pOutReason = CartProfile + " Not supported "
            GoTo DoUploadFor1StoresBySystemExit
        ElseIf CartProfile.StartsWith("Amazon") Then
            pOutReason = CartProfile + " Not supported yet "
            GoTo DoUploadFor1StoresBySystemExit

        Else
            ActionToTake = 1 ' its an error
            ' An unmatched profile sets retB = -3 and puts the cart text in pOutReason. It then
            ' falls through to the normal exit, so it still returns True.
            retB = -3
            pOutReason = FormStores.cboCart.Item(ThisStoreNdx).Text
        End If
        WhereAT = "DU41SbS Next Item Changed s2=" & TheID & " item=" & Global.VelmeLor.QBPOSCommon.Item
' The normal exit copies the form's label to the main form's label and marks the result True. The
' error handler also resumes here.
DoUploadFor1StoresBySystemExit:
        FormMain.lblMsg.Text = lblMsg.Text
        lblMsg.Refresh()
        FormMain.lblMsg.Refresh()
        DoUploadFor1StoresBySystem = True
        GoTo DoUploadFor1StoresBySystemExit2
' The cancel label falls straight into the final exit without setting the result. This leaves it
' False, which is how callers tell a cancel apart.
DoUploadFor1StoresBySystemCancel:
DoUploadFor1StoresBySystemExit2:
        Msg = "Do Upload for 1 Stores by System Exit " & DoUploadFor1StoresBySystem & " " & pOutReason
        Call fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
        ' Every path out reaches this call, including the error handler's resume, so the form's
        ' controls are always switched back on.
        Call SetCtls(True)
        Exit Function
DoUploadFor1StoresBySystemERR:
        ' The error number and description are captured first, before any later call can reset
        ' Err. The message adds WhereAT and the item name.
        Ern = Err.Number : Erd = Err.Description
        Msg = "Do Upload For 1 Stores by System Err=" & Ern & " " & Erd & " " & WhereAT & vbCrLf & "doing " & TheItemName
        ' In testing mode the debugger breaks, and Resume re-runs the failing statement.
        If MyTesting = True Then
            Call System.Diagnostics.Debugger.Break()
            If Ern = 70 Then
                retB = MsgBox("The file below is locked by another process. Please release the file then hit YES, no to terminate" & vbCrLf & TheFFN, MsgBoxStyle.YesNoCancel)
                If retB = MsgBoxResult.Cancel Then lblMsg.Text = "Canceled"
                If retB = MsgBoxResult.No Then CloseEnd()
                Resume
            End If
            Resume
            If Ern = 438 Or Ern = -2147220725 Then Resume Next
            Resume
        End If
        ' When the error number is 70, the user gets a locked-file prompt. No calls CloseEnd. Yes or Cancel
        ' re-runs the failing statement, and Cancel also sets the label to "Canceled".
        If Ern = 70 Then
            retB = MsgBox("The file below is locked by another process. Please release the file then hit YES, no to terminate" & vbCrLf & TheFFN, MsgBoxStyle.YesNoCancel)
            If retB = MsgBoxResult.Cancel Then lblMsg.Text = "Canceled"
            If retB = MsgBoxResult.No Then CloseEnd()
            Resume
        End If
        ' These two error numbers skip the failing statement and carry on at the next one.
        If Ern = 438 Or Ern = -2147220725 Then
            Resume Next
        End If
        ' Any other error puts the message in pOutReason and asks Yes/No/Cancel. It then resumes
        ' at the normal exit, so the function returns True even after an error.
        pOutReason = Msg
        Call DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        If retB = MsgBoxResult.Cancel Then lblMsg.Text = "Canceled (UpCUF00313)"
        Resume DoUploadFor1StoresBySystemExit
        Resume
    End Function


#End Region


End Class
