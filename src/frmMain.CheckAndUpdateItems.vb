Imports Interop.qbposfc4

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds one flag per item custom field, set by DidItemCFsChange when the input value differs
    ''' from the stored one. It is resized to CustomFldNames4ItemsCboAR before the update check on
    ''' matched items.
    ''' </summary>
    Dim bCFItemDiffAR() As Boolean
    ''' <summary>
    ''' True when any custom field differs. It alone decides whether DoItemCFModify is called.
    ''' </summary>
    Dim bCFItemDiffAny As Boolean
    ''' <summary>
    ''' Document number placed at the start of the log line written when a fallback item is
    ''' substituted.
    ''' </summary>
    Dim tDocNum As String

    ''' <summary>
    ''' Resolves QBPOSCommon.Item for the input line at offset pOffSet and brings the point-of-sale
    ''' item into line with it. It returns True when the line may go on: that covers a blank Item on
    ''' entry, a matched item and a substituted fallback name. It returns False when a SKU write
    ''' reports retB = 2, when a modify on the compare-only path reports retB = 2 or 3, when the
    ''' query or add fails, when the name is blank after lookup, or when an exception is caught.
    ''' pOutReason carries any message.
    ''' </summary>
    Public Function CheckAndUpdateItems(ByRef pOffSet As Short, Optional ByRef pOutReason As String = "") As Boolean
        Dim ThisSKU As String
        Dim Desc1 As String
        Dim ItemMod As Boolean
        Dim TheItemRetObj As IItemInventoryRet
        Dim TheItemRet As IItemInventoryRet
        Dim TheItemType As Short
        Dim TotQty As Integer = 0
        Dim TotCnt As Integer = 0
        Dim TestAmt As Integer = 0
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim Hld As String
        Dim tThisDate As String
        Dim ThisDate As String
        Dim GSKU As String = ""
        Dim XIDX As Integer
        ' retB is cleared so that a 2 or 3 tested later can only come from calls made for this
        ' item.
        CommonM.retB = 0
        pOutReason = ""
        ' -777 marks that no lookup has run yet. GetThisItemNdx replaces it below.
        QBPOSCommon.ThisItemNdx = -777
        CommonM.fnDebug("Check and Update Items Entered ", 5, False, True, True, False, False, 100000, 10000000)
        CommonM.WhereAT = "CAUI, Enter "
        Try

            ' With a blank Item nothing is looked up and the function still ends with True.
            If Len(QBPOSCommon.Item) > 0 Then
                Dim ItemDesc As String
                ItemDesc = QBPOSCommon.Item
                Dim UItem As String
                UItem = UCase(QBPOSCommon.Item)
                CommonM.WhereAT = "CAUI, Item=" & QBPOSCommon.Item
                ' Looks the item up in the cached item arrays, honouring the size and attribute
                ' options. An index below 0 sends the line to the query path.
                XIDX = QBPOSCommon.GetThisItemNdx(QBPOSCommon.Item, QBPOSCommon.UseTheSizeForItemName, QBPOSCommon.UseTheAttributeForItemName, False, False, Nothing, "", True, -4, pOutReason)
                QBPOSCommon.ThisItemNdx = XIDX
                ' A cached index alone is not enough. The names must also match below, or the line
                ' goes to the compare-only branch.
                If QBPOSCommon.ThisItemNdx > -1 Then
                    CommonM.WhereAT = "CAUI, This Item Ndx=" & QBPOSCommon.ThisItemNdx & " " & QBPOSCommon.Item
                    Dim t4Match As String = ""
                    Dim UC2 As String = ""
                    '10-26-2020 Match on Item and Size
                    Dim UC1 As String = UCase(QBPOSCommon.ItemXNameAR(XIDX))
                    UC2 = UCase(QBPOSCommon.ItemXFNAR(XIDX))
                    ' For example, take input "shirt" with cached short name "Shirt" and full name
                    ' "Tops:Shirt". When checked, UC1 = "SHIRT" matches. When clear, UC1 is
                    ' blanked and "SHIRT" differs from "TOPS:SHIRT", so the line falls through to
                    ' the compare-only branch.
                    If chkMatchSubItemsToItems.Checked Then
                        t4Match = "N"
                        ItemDesc = QBPOSCommon.ItemXNameAR(XIDX)
                    Else
                        UC1 = ""
                        t4Match = "F"
                        ItemDesc = QBPOSCommon.ItemXFNAR(XIDX)
                    End If

                    ' Fills bCFItemDiffAR and returns whether any custom field differs. It is
                    ' repeated after the match and again once the array has been resized.
                    bCFItemDiffAny = QBPOSCommon.DidItemCFsChange(bCFItemDiffAR, bCFItemDiffAny, pOutReason)
                    ' A blank UC1 never matches, so with sub-item matching off only the full name
                    ' counts.
                    If UItem = UC2 OrElse (UItem = UC1 AndAlso UC1 <> "") Then '10-09-2020
                        CommonM.WhereAT = "CAUI, ====" & QBPOSCommon.Item & " " & XIDX
                        QBPOSCommon.ThisItemNdx = XIDX
                        ItemDesc = QBPOSCommon.ItemXFNAR(XIDX)
                        ' From here Item carries the full name, which is also what gets written
                        ' back into the input fields.
                        QBPOSCommon.Item = QBPOSCommon.ItemXFNAR(XIDX)
                        aaaBase.UseItem = QBPOSCommon.Item
                        ' The SKU write and the modify calls work on this ListID and EditSequence
                        ' of the cached item.
                        QBPOSCommon.ListID = QBPOSCommon.ItemXListIDAR(XIDX)
                        QBPOSCommon.EditSequence = QBPOSCommon.ItemXEditSequenceAR(XIDX)
                        bCFItemDiffAny = QBPOSCommon.DidItemCFsChange(bCFItemDiffAR, bCFItemDiffAny, pOutReason)
                        ' The two fallback items are never updated here. Control drops to the
                        ' ThisItemNdx test below, which sends them to the compare-only branch,
                        ' where Desc1 has no value.
                        If QBPOSCommon.ListID = QBPOSCommon.ItemNameIfListID(0) OrElse
                                QBPOSCommon.ListID = QBPOSCommon.ItemNameIfListID(1) Then
                            'Don't update these
                        Else


                            aaaBase.ThisItemListID = QBPOSCommon.ItemXListIDAR(XIDX)
                            Dim Desc2 As String
                            Call GetIfThere(Desc1, TheNdxAR, pgmFDesc, Flds, False, pOffSet, True, False, True)
                            ' Desc1 becomes the concatenation of every description field from
                            ' pgmFDesc to pgmFDesc19. For example, "Blue " and "Shirt" give "Blue
                            ' Shirt".
                            Desc1 = ""
                            For i = pgmFDesc To pgmFDesc19
                                Call GetIfThere(Desc2, TheNdxAR, i, Flds, False, pOffSet, True, False, True)
                                Desc1 = Desc1 & Desc2
                            Next
                            Dim LinePriceStr As String
                            Dim LineCostStr As String
                            Call GetIfThere(LinePriceStr, TheNdxAR, pgmFLinePrice, Flds, False, pOffSet, True, False, True)
                            ' The amount from GetAmt replaces the raw field value. FixVal makes it
                            ' numeric, and rounding to two places keeps comparisons at cent level,
                            ' so 12.499 becomes 12.5.
                            LinePriceStr = GetAmt(pgmFLinePrice, Flds, pOffSet, False, 0, "", "")
                            Dim LinePriceDbl As Double
                            ' If the price is empty, LinePriceStr stays "" and the price test
                            ' below is skipped.
                            LinePriceDbl = Math.Round(CommonM.FixVal(LinePriceStr, False, True), 2)
                            Dim LineCostDbl As Double
                            Call GetIfThere(LineCostStr, TheNdxAR, pgmFLineCost, Flds, False, pOffSet, True, False, True)
                            LineCostStr = GetAmt(pgmFLineCost, Flds, pOffSet, False, 0, "", "")
                            LineCostDbl = Math.Round(CommonM.FixVal(LineCostStr, False, True), 2)

                            CommonM.WhereAT = "CAUI, Before Desc "
                            ' DescBOK is true only when the description field is mapped (its index
                            ' is not negative) and non-empty. Only then may the cached description
                            ' overwrite it.
                            Dim DescBOK As Boolean = True
                            If TheNdxAR(pgmFDesc) < 0 Then
                                DescBOK = False
                            Else
                                If Len(Flds(TheNdxAR(pgmFDesc))) = 0 Then
                                    DescBOK = False
                                End If
                            End If
                            CommonM.WhereAT = "CAUI, Before Desc B=" & B & " " & TheNdxAR(pgmFDesc)
                            If DescBOK Then
                                If Not chkUseItemDescInInput.Checked Then
                                    Flds((TheNdxAR(pgmFDesc))) = QBPOSCommon.ItemXDesc1AR(XIDX)
                                End If
                            End If
                            ' An empty SKU leaves both the cached and the point-of-sale SKU
                            ' unchanged.
                            Dim enteredSKU As String
                            Call GetFldIfThere(enteredSKU, pgmFSKU, False, 0, False, Nothing, True)
                            If enteredSKU <> "" Then
                                ' The cache is updated first, so later lookups see the new SKU
                                ' even when the point-of-sale write is skipped or fails.
                                If cboSKUto.Text = "ALU" Then '10-09-2020
                                    QBPOSCommon.ItemXSKUAR(QBPOSCommon.ThisItemNdx) = enteredSKU
                                    '03-28-2023
                                    Dim bOKQB As Boolean
                                    bOKQB = True
                                    ' The separator is the option text with each "~" turned into a
                                    ' space. In location-suffix mode bOKQB is cleared only when the
                                    ' last segment is a known item suffix, and then the SKU change
                                    ' stays in the cache only.
                                    If aaaBase.FormSettings.cboItemNameCustomization.Text = aaaBase.ItemCustomizationLocationSuffixCon Then
                                        aaaBase.ItemCustomizationSplitValue = Replace(aaaBase.FormSettings.txtItemCustomizationOpt1.Text, "~", " ")
                                        sAR3 = Split(QBPOSCommon.Item, aaaBase.ItemCustomizationSplitValue)
                                        If sAR3.Length > 0 Then
                                            If Array.IndexOf(aaaBase.ItemCustomizationItemSuffixesAR, sAR3(sAR3.Length - 1)) > 0 Then
                                                bOKQB = False
                                            End If
                                        End If
                                    End If
                                    If bOKQB Then
                                        Dim tCustAlias As String = ""
                                        ' Only ListID and the SKU are passed with values.
                                        ' tCustAlias goes in blank and is reused afterwards to
                                        ' build the log line.
                                        If Not QBPOSCommon.ItemInventoryModSub(QBPOSCommon.ListID,
                                                                    "", '  pName,
                                                                    "", '  pAlias,
                                                                    "", '  pActive,
                                                                    "", '  pMTaxcode,
                                                                    "", '  pStype,
                                                                    "", '  pIncAcct,
                                                                    "", '  pCoGSAcct,
                                                                    "", '  pAssetAcct,
                                                                    "",
                                                                    enteredSKU, '  pSKU,
                                                     "", '  pManufacturerPartNumber,
                                                     "", '  pSalesTaxCodeListID,
                                                     "", '  pSalesTaxCodeFullName,
                                                     tCustAlias) Then
                                            ' A retB of 2 ends the item with False. Any other
                                            ' failure carries on with the remaining updates.
                                            If retB = 2 Then
                                                GoTo CAUIExitTag
                                            End If
                                        Else
                                            ' The log line reads INFO, the input count, the item,
                                            ' an empty column, then the message, all separated by
                                            ' tabs.
                                            Msg = "Item " & QBPOSCommon.Item & " changed SKU=ALU=" & enteredSKU
                                            tCustAlias = "INFO" & vbTab & InCntWorkingOn & vbTab & QBPOSCommon.Item & vbTab & vbTab & Msg
                                            ErrorLogHandling.WriteLog(tCustAlias, True, "", "", "", "", "", "") '04-18-2020
                                        End If

                                    End If
                                End If
                            End If


                            '10-15-2020

                            If TheNdxAR(pgmFLinePrice) > -1 Then
                                ' Updates run only when a line price field is mapped and updating
                                ' is switched on. Otherwise the item name is just written back
                                ' into the input fields.
                                If chkUpdateItemsDesc.Checked Then
                                    CommonM.WhereAT = "CAUI, ubound "
                                    ' The flag array gets one slot per entry of
                                    ' CustomFldNames4ItemsCboAR, so DidItemCFsChange can set a
                                    ' flag for every custom field.
                                    ReDim bCFItemDiffAR(UBound(QBPOSCommon.CustomFldNames4ItemsCboAR))
                                    bCFItemDiffAny = QBPOSCommon.DidItemCFsChange(bCFItemDiffAR, bCFItemDiffAny, pOutReason)
                                    CommonM.WhereAT = "CAUI, Next INCF"
                                    ItemMod = False
                                    Dim ItemGood As Boolean = False
                                    Dim XSKU As String = ""

                                    ' GSKU stays "" unless ALU mode is on and the input has a SKU.
                                    ' DoItemModify receives it either way.
                                    If cboSKUto.Text = "ALU" Then
                                        Call GetFldIfThere(XSKU, pgmFSKU, False, pOffSet, False, Nothing, True)
                                        If XSKU <> "" Then
                                            GSKU = XSKU
                                        End If
                                    End If
                                    ' A modify is sent in three cases: the description differs, a
                                    ' price was given and differs from the cached price, or both
                                    ' costs are present and differ. For example, input price
                                    ' "12.50" against cached "12.5" compares 12.5 with 12.5 and
                                    ' sends nothing. An empty input cost skips the cost test.
                                    If Desc1 <> QBPOSCommon.ItemXDesc1AR(XIDX) OrElse
                                        Not (LinePriceStr = "" OrElse LinePriceDbl = Val(QBPOSCommon.ItemXPriceAR(XIDX))) OrElse
                                    (Not (LineCostStr = "" OrElse QBPOSCommon.ItemXOrderCostAR(XIDX) = "") AndAlso Not LineCostDbl = Val(QBPOSCommon.ItemXOrderCostAR(XIDX))) Then
                                        CommonM.WhereAT = "CAUI, Do Item mod " & XIDX
                                        ' ItemMod records success only. A failed modify does not
                                        ' stop the custom-field update that follows.
                                        If DoItemModify(XIDX, pOffSet, GSKU, "") Then
                                            ItemMod = True
                                        End If
                                    End If
                                    ' Custom fields are modified by a separate call, so one item
                                    ' can change in both places yet be counted once.
                                    If bCFItemDiffAny Then
                                        CommonM.WhereAT = "CAUI, Do Item mod " & XIDX
                                        If DoItemCFModify(XIDX, pOutReason) Then
                                            ItemMod = True
                                        End If
                                    End If
                                    CommonM.WhereAT = "CAUI, after Item mod " & XIDX
                                    ' TheCountsAR(6) counts changed items, adding at most one per
                                    ' call.
                                    If ItemMod Then
                                        TheCountsAR(6) += 1
                                    End If
                                End If
                            End If
                            aaaBase.SkipSPLs = False
                            CommonM.WhereAT = "CAUI, AFter fail " & XIDX
                            ItemDesc = QBPOSCommon.ItemXFNAR(XIDX)
                            ' The full name goes into the main inventory item field and into every
                            ' field from pgmFInvItem2 to pgmFInvItemF. Later steps then post
                            ' against the exact point-of-sale name.
                            Call PutFldIfThere(ItemDesc, pgmFInvItem, pOffSet)
                            For i = pgmFInvItem2 To pgmFInvItemF
                                Call PutFldIfThere(ItemDesc, i, pOffSet)
                            Next
                            ' Matched items leave here with True and skip the uncached branches.
                            CheckAndUpdateItems = True
                            GoTo CAUIExitTag
                        End If
                    End If
                End If
                ' Reached with no cached index, or with an index whose names did not match, or
                ' with a fallback item. The last two go to the compare-only branch at the end.
                If QBPOSCommon.ThisItemNdx < 0 Then
                    ' The result was never set, so a blank name ends with False after the error
                    ' dialog.
                    If QBPOSCommon.Item = "" Then
                        CommonM.Msg = "Check and Update Item but it is blank (err)"
                        pOutReason = CommonM.Msg
                        Call DoErrorsNoReturnStd(CommonM.Msg, "ERROR", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)

                        GoTo CAUIExitTag
                        '11-28-2023 
                    Else
                        ' The current size and attribute narrow the query to the matching variant
                        ' of the item.
                        Dim As1 As String = ""
                        Dim As2 As String = ""
                        As2 = QBPOSCommon.TheAttribute
                        As1 = QBPOSCommon.TheSize
                        ' Asks the point-of-sale company for up to 100 active items matching Item
                        ' with this size and attribute. A False result ends the item with False,
                        ' whatever retB holds.
                        If QBPOSCommon.QBPOSItemQuerySub(-9999, '   ByVal pTimeValue As Integer,
                                                                    "", '   ByVal pCriteriaRowCountS1 As String,
                                                                    "", '   ByVal pCriteriaRowCountS2 As String, 
                                                                    "", '   ByVal pCriteriaRowCountS3 As String, 
                                                                    "", '   ByVal pCriteriaModVariableValue1 As String,
                                                                    "", '   ByVal pCriteriaModVariableValue2 As String, 
                                                                    "", '   ByVal pCriteriaModVariableValue3 As String, 
                                                                    "", '   ByVal pCriteriaModFieldName As String,
                                                                    "", '   ByVal pCriteriaName As String, 
                                                                    "", '   ByVal pCriteriaSKU As String,
                                                                    "", '   ByVal PCriteriaNameContains As String, 
                                                                    "", '   ByVal pCriteriaUPC As String,
                                                                    "", '   ByVal pCriteriaCategoryName As String, 
                                                                    "", '   ByVal pCriteriaManufacturer As String,
                                                                    False, '   ByVal pCriteriaInStock As Boolean, 
                                                                        True, '   ByVal pCriteriaItemActive As Boolean,
                                                                        100, '  ByVal pCriteriaNoRecsToReturn As Integer
                                                                        TheItemRet,
                                                                        TheItemRetObj,
                                                                        TheItemType,
                                                                        "",
                                                                        Nothing,
                                                    False, '   ByVal pCriteriaQuantity As Boolean,
                                                     False, '   ByVal pCriteriaLocationCat As Boolean,
                                                     -9999, '   ByVal pCriteriaLocationCat As Integer,
                                                     True, '   ByVal pCriteriaMatchAll As Boolean,
                                                     QBPOSCommon.Item, '   ByVal pCriteriaItem As String,
                                                     0, '   ByVal pCriteriaMatchItemWay As Integer,
                                                     2, '   ByVal pCriteriaMatchSizeWay As Integer,
                                                     As2, '   ByVal pCriteriaAttribute As String,
                                                     As1,
                                                    -4, '   ByVal pCriteriaInvItemType As String,
                                        "", '   ByVal pCriteriaInvItemValue As String
                                        "", '   ByVal pCriteriaInvItemValue2 As String
                                        "0", '   ByVal pCriteriaInvItemCompare As String
                                        "", '   ByVal pCriteriaInvItemQty As String
                                        "",
                                        "",
                                        "",
                                        "",
                                        "",
                                        "",
                                        "",
                                        False,
                                        Nothing,
                                        pOutReason) Then

                            ' The item returned by the query supplies the ListID before it is
                            ' added to the cache arrays.
                            QBPOSCommon.ListID = TheItemRet.ListID.GetValue()
                            ' A failed add ends the item with False. Otherwise the ThisItemNdx
                            ' test below decides between the cached item and the fallback name.
                            If Not AddItemToARandCollection(QBPOSCommon.Item, TheItemRet, TheItemType, -4, True, Nothing, "", pOutReason) Then
                                GoTo CAUIExitTag
                            End If
                            '09-15-2021
                            Call GetFldIfThere(ThisSKU, pgmFSKU, False, 0, False, Nothing, True)
                            ' The same ALU SKU update as for cached items, applied to the newly
                            ' added one.
                            If ThisSKU <> "" Then
                                If cboSKUto.Text = "ALU" Then
                                    QBPOSCommon.ItemXSKUAR(QBPOSCommon.ThisItemNdx) = ThisSKU
                                    '03-28-2023
                                    Dim bOKQB2 As Boolean
                                    bOKQB2 = True
                                    ' Here the cached description is split, and the SKU write is
                                    ' skipped only when its last segment appears in
                                    ' ItemCustomizationItemSuffixesAR at a position above 0. For
                                    ' example, option "~/~" gives separator " / ", and "Shirt /
                                    ' S2" yields the last segment "S2".
                                    If aaaBase.FormSettings.cboItemNameCustomization.Text = aaaBase.ItemCustomizationLocationSuffixCon Then
                                        aaaBase.ItemCustomizationSplitValue = Replace(aaaBase.FormSettings.txtItemCustomizationOpt1.Text, "~", " ")
                                        sAR3 = Split(QBPOSCommon.ItemXDesc1AR(QBPOSCommon.ThisItemNdx), aaaBase.ItemCustomizationSplitValue)
                                        If sAR3.Length > 0 Then
                                            If Array.IndexOf(aaaBase.ItemCustomizationItemSuffixesAR, sAR3(sAR3.Length - 1)) > 0 Then
                                                bOKQB2 = False
                                            End If
                                        End If
                                    End If
                                    If bOKQB2 Then
                                        Dim tCustAlias As String = ""
                                        If Not QBPOSCommon.ItemInventoryModSub(QBPOSCommon.ListID,
                                                                    "", '  pName,
                                                                    "", '  pAlias,
                                                                    "", '  pActive,
                                                                    "", '  pMTaxcode,
                                                                    "", '  pStype,
                                                                    "", '  pIncAcct,
                                                                    "", '  pCoGSAcct,
                                                                    "", '  pAssetAcct,
                                                                    "",
                                                                    ThisSKU, '  pSKU,
                                                     "", '  pManufacturerPartNumber,
                                                     "", '  pSalesTaxCodeListID,
                                                     "", '  pSalesTaxCodeFullName,
                                                     tCustAlias) Then
                                            ' As above, a retB of 2 ends the item with False.
                                            If retB = 2 Then
                                                GoTo CAUIExitTag
                                            End If
                                        Else
                                            Msg = "Item " & QBPOSCommon.Item & " changed SKU=ALU=" & ThisSKU
                                            tCustAlias = "INFO" & vbTab & InCntWorkingOn & vbTab & QBPOSCommon.Item & vbTab & vbTab & Msg
                                            ErrorLogHandling.WriteLog(tCustAlias, True, "", "", "", "", "", "") '04-18-2020
                                        End If

                                    End If
                                End If
                            End If
                        Else
                            i = i
                            If retB = 2 Then
                                GoTo CAUIExitTag
                            End If
                            GoTo CAUIExitTag
                        End If
                        CommonM.WhereAT = "CAUI, After Mext " & XIDX
                        ' A negative index here means the query and add gave no usable index. The
                        ' fallback name, if configured, stands in.
                        If QBPOSCommon.ThisItemNdx < 0 Then
                            ' If cboItemNameIf(1) is blank, nothing is substituted and the
                            ' function still returns True with a negative index.
                            If cboItemNameIf(1).Text <> "" Then
                                ItemDesc = cboItemNameIf(1).Text
                                ' ItemIndex4UnknownName becomes the current index, so later steps
                                ' use the fallback item's cached data.
                                QBPOSCommon.ThisItemNdx = ItemIndex4UnknownName
                                XIDX = QBPOSCommon.ThisItemNdx
                                Call PutFldIfThere(ItemDesc, pgmFInvItem, pOffSet)
                                For i = pgmFInvItem2 To pgmFInvItemF
                                    Call PutFldIfThere(ItemDesc, i, pOffSet)
                                Next
                                CheckAndUpdateItems = True
                                ' The log line starts with tDocNum and names both the missing item
                                ' and its substitute.
                                CommonM.Msg = tDocNum & vbTab &
                            "Item " & QBPOSCommon.Item &
                                        " Not found substituting " & cboItemNameIf(1).Text & vbTab & vbTab & vbTab & vbTab
                                Hld = "INFO" & vbTab & QBPOSCommon.Item & vbTab & Msg
                                ErrorLogHandling.WriteLog(Hld, True, "", "", "", "", "", "")
                                ' Item is replaced last, so the log line above still shows the
                                ' original name.
                                QBPOSCommon.Item = ItemDesc
                            End If

                        Else
                            i = i
                            ' Price and cost come from QBPOSCommon's PriceStr, PriceDbl and
                            ' CostStr rather than the line fields. Desc1 was never filled on this
                            ' path, so the description test never triggers a modify.
                            QBPOSCommon.CostDbl = Math.Round(Val(QBPOSCommon.CostStr), 2)
                            If chkUpdateItemsDesc.Checked Then
                                If Not (Desc1 = "" OrElse Desc1 = QBPOSCommon.ItemXDesc2AR(QBPOSCommon.ThisItemNdx)) OrElse
                                Not (QBPOSCommon.PriceStr = "" OrElse QBPOSCommon.PriceDbl = Val(QBPOSCommon.ItemXPriceAR(QBPOSCommon.ThisItemNdx))) OrElse
                                (Not (QBPOSCommon.CostStr = "" OrElse QBPOSCommon.ItemXOrderCostAR(QBPOSCommon.ThisItemNdx) = "") AndAlso
                                Not QBPOSCommon.CostDbl = Val(QBPOSCommon.ItemXOrderCostAR(QBPOSCommon.ThisItemNdx))) Then
                                    CommonM.WhereAT = "CAUI, Do Item mod " & XIDX
                                    bCFItemDiffAny = QBPOSCommon.DidItemCFsChange(bCFItemDiffAR, bCFItemDiffAny, pOutReason)
                                    If DoItemModify(QBPOSCommon.ThisItemNdx, pOffSet, GSKU, "") Then
                                        ItemMod = True
                                    End If
                                    ' A retB of 2 or 3 from the modify ends the item with False
                                    ' before custom fields are touched.
                                    If retB = 2 OrElse retB = 3 Then
                                        GoTo CAUIExitTag
                                    End If
                                    If bCFItemDiffAny Then
                                        CommonM.WhereAT = "CAUI, Do Item mod " & XIDX
                                        If DoItemCFModify(QBPOSCommon.ThisItemNdx, "") Then
                                            ItemMod = True
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If

                Else
                    ' Compare-only branch for a found index whose names did not match, or for a
                    ' fallback item. Nothing is written back into the input fields here.
                    QBPOSCommon.CostDbl = Math.Round(Val(QBPOSCommon.CostStr), 2)
                    If chkUpdateItemsDesc.Checked Then
                        If Not (Desc1 = "" OrElse Desc1 = QBPOSCommon.ItemXDesc2AR(QBPOSCommon.ThisItemNdx)) OrElse
                        Not (QBPOSCommon.PriceStr = "" OrElse QBPOSCommon.PriceDbl = Val(QBPOSCommon.ItemXPriceAR(QBPOSCommon.ThisItemNdx))) OrElse
                        (Not (QBPOSCommon.CostStr = "" OrElse QBPOSCommon.ItemXOrderCostAR(QBPOSCommon.ThisItemNdx) = "") AndAlso
                        Not QBPOSCommon.CostDbl = Val(QBPOSCommon.ItemXOrderCostAR(QBPOSCommon.ThisItemNdx))) Then
                            CommonM.WhereAT = "CAUI, Do Item mod " & XIDX
                            If DoItemModify(QBPOSCommon.ThisItemNdx, pOffSet, GSKU, "") Then
                                ItemMod = True
                            End If
                            If bCFItemDiffAny Then
                                CommonM.WhereAT = "CAUI, Do Item mod " & XIDX
                                If DoItemCFModify(XIDX, "") Then
                                    ItemMod = True
                                End If
                            End If
                        End If
                    End If
                    ' Custom-field differences are applied here even when chkUpdateItemsDesc is
                    ' clear.
                    If bCFItemDiffAny Then
                        CommonM.WhereAT = "CAUI, Do Item mod " & XIDX
                        If DoItemCFModify(XIDX, "") Then
                            ItemMod = True
                        End If
                        If bCFItemDiffAny Then
                            CommonM.WhereAT = "CAUI, Do Item mod " & XIDX
                            If DoItemCFModify(XIDX, "") Then
                                ItemMod = True
                            End If
                        End If
                    End If
                    CommonM.WhereAT = "CAUI, after Item mod " & XIDX
                    ' Counts at most once per changed item, as on the matched path.
                    If ItemMod Then
                        TheCountsAR(6) += 1
                    End If
                End If
            End If
            ' Every path that reaches here reports True, including an unmatched cached item and an
            ' unknown item with no fallback name.
            CheckAndUpdateItems = True
        Catch ex As Exception
            ' Err.Number and any inner exception message are added so the reason shows the
            ' underlying failure. The result stays False.
            pOutReason = "Check and Update Items  Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then
                pOutReason = pOutReason & " " & ex.InnerException.Message
            End If
            ' In testing mode, execution halts in the debugger before the dialog is shown.
            If MyTesting Then
                Stop
            End If
            ' The CRITICAL line uses the same tab-separated layout as the INFO lines, with TheName
            ' in the item column.
            Call DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try
CAUIExitTag:
        ' Every exit passes here, whether normal or through CAUIExitTag, and logs the result with
        ' its reason.
        CommonM.fnDebug("Check and Update Items Exit " & CheckAndUpdateItems & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
    End Function
End Class
