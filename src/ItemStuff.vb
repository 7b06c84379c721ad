''' <summary>
''' Holds GetInvItem, which builds the item name in the shared QBPOSCommon.Item and writes it back
''' to the record's fields. pOffSet is passed to every field read and write so the same code can
''' serve more than one line of the record. pIgnoreLenErr skips only the whole-name length check,
''' not the per-segment one. pOutOptionsDone reports whether size and attribute were split off and
''' replaced. pOutReason stays blank on success and carries the message when the item is blank,
''' skipped, terminated or failed.
''' </summary>
Module ItemStuff

#Region "Documentation"

    Private Sub Doc()

    End Sub

#End Region ' "Documentation"

#Region "Items"

    ' ************************************************************
    ' GetInvItem === GetInvItem === GetInvItem === GetInvItem === 
    ' ************************************************************
    Function GetInvItem(Optional ByRef pOffSet As Int16 = 0, Optional pIgnoreLenErr As Boolean = False, Optional ByRef pOutOptionsDone As Boolean = False, Optional ByRef pOutReason As String = "") As String
        ' *** gets all fields needed for checks using UseItem ***

        Dim i As Integer = 0
        Dim iv As Integer = 0
        Dim j As Integer = 0

        Dim ItemName As String = ""
        Dim ItemNameUC As String = ""
        Dim ua() As String
        Dim x As String = ""

        Dim z As String = ""
        Dim RepStr As String = ""

        Dim TheTrnsType As String = ""

        Dim UseItem As String = ""

        Dim InvItem As String = ""

        Dim TLine As String = ""

        Dim ItemALUVariations As Int16 = 0

        Dim TheOption As String = ""

        Dim TheVal As String = ""

        Dim HadError As Boolean = False

        Dim TheTruncatedName As String = ""
        Dim ReplacedName As String = ""
        Dim ItemCategoryWithDelim As String
        Dim ItemCond As String

        Dim TempStr As String = ""
        Dim Ndx As Int16

        Try

            GetFldIfThere(QBPOSCommon.DepartmentName, pgmFDepartment)
            GetFldIfThere(QBPOSCommon.DepartmentCode, pgmFDepartmentCode)

            ' Looks up the department by name only when no code was supplied and no default list
            ' ID is cached yet. Storing DefaultDepartmentListID means later calls skip this lookup
            ' while the default stays set.
            If QBPOSCommon.DepartmentCode = "" And
               QBPOSCommon.DepartmentName <> "" And
               QBPOSCommon.DefaultDepartmentListID = "" Then

                ItemNameUC = UCase(QBPOSCommon.DepartmentName)
                ' The shared DepartmentRet is the loop variable, so after Exit For it still points
                ' at the matched department. The name comparison ignores case and the first match
                ' wins.
                For Each QBPOSCommon.DepartmentRet In QBPOSCommon.DepartmentCollection
                    InvItem = UCase(QBPOSCommon.DepartmentRet.DepartmentName.GetValue())
                    If ItemNameUC = InvItem Then
                        QBPOSCommon.QBPOSGetVal(QBPOSCommon.DepartmentRet.DepartmentCode, QBPOSCommon.DepartmentCode)
                        QBPOSCommon.DefaultDepartmentListID = QBPOSCommon.DepartmentRet.ListID.GetValue()
                        QBPOSCommon.DepartmentListID = QBPOSCommon.DepartmentRet.ListID.GetValue()

                        Exit For
                    End If
                Next
            End If

            ' A second lookup runs whenever DepartmentListID is still empty. It fills the code and
            ' list ID but leaves the cached default alone.
            If QBPOSCommon.DepartmentListID = "" Then
                ItemNameUC = UCase(QBPOSCommon.DepartmentName)
                For Each QBPOSCommon.DepartmentRet In QBPOSCommon.DepartmentCollection
                    InvItem = UCase(QBPOSCommon.DepartmentRet.DepartmentName.GetValue())
                    If ItemNameUC = InvItem Then
                        QBPOSCommon.QBPOSGetVal(QBPOSCommon.DepartmentRet.DepartmentCode, QBPOSCommon.DepartmentCode)
                        QBPOSCommon.DepartmentListID = QBPOSCommon.DepartmentRet.ListID.GetValue()
                        Exit For
                    End If
                Next
            End If


            ' TrnsType is the concatenation of the transaction-type fields from pgmFTrnsType
            ' through pgmFTrnsType5, each run through the transaction-type replacements and
            ' upper-cased.
            TrnsType = ""
            For i = pgmFTrnsType To pgmFTrnsType5
                GetFldIfThere(ItemName, i, True)
                ItemName = MakeReplace(ItemName, RepTrnsTypeFndAR, RepTrnsTypeAR, RepTrnsTypeNdx)
                TrnsType = TrnsType & UCase(ItemName)
            Next i


            bItemIsSalesTax = False
            bItemIsSalesTaxGroup = False

            TheTruncatedName = ""

            pOutReason = ""

            GetFldIfThere(QBPOSCommon.ItemType, pgmFItemType, False, pOffSet)

            ' Scans the 15 item-name field slots. With store option 33 checked, the first
            ' non-empty slot wins. Otherwise the item is the first slot, and the others are
            ' appended below as sub-items.
            For iv = pgmFInvItem To (pgmFInvItem + 15 - 1)
                GetFldIfThere(QBPOSCommon.Item, iv, False, pOffSet, B3)
                If FormStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(33) Then ' Run Event Specified by Name 2019/01/13
                    If QBPOSCommon.Item <> "" Then
                        Exit For
                    End If
                Else
                    Exit For
                End If
            Next

            ' ????????? we only do this if we have no alu ???????????
            If QBPOSCommon.Item = "" Then

                ' Fallback when no item name was found. A choice that starts with "--" is a
                ' placeholder: if it mentions ALU, the ALU field is read instead. Any other text
                ' in the box becomes the item name itself.
                If FormMain.cboItemNameIf(0).Text <> "" Then
                    If FormMain.cboItemNameIf(0).Text.StartsWith("--") Then
                        If FormMain.cboItemNameIf(0).Text.Contains("ALU") Then
                            GetFldIfThere(QBPOSCommon.Item, pgmFALU, False, pOffSet)
                        End If
                    Else
                        QBPOSCommon.Item = FormMain.cboItemNameIf(0).Text
                    End If


                    ' Exit Try jumps past all naming steps to the exit log, so the caller gets a
                    ' blank item with the reason " Item is blank".
                    If QBPOSCommon.Item = "" Then
                        pOutReason = " Item is blank"
                        Exit Try
                    End If

                    QBPOSCommon.ThisItemNdx = GetThisItemNdx(QBPOSCommon.Item)

                    ' Reuses the list ID cached in ItemNameIfListID(0) if there is one. Otherwise
                    ' it takes the ID from the item list at ThisItemNdx, and caches it for the next
                    ' call only for the fixed name, not for an ALU read per record.
                    If QBPOSCommon.ItemNameIfListID(0) <> "" Then
                        ThisItemListID = QBPOSCommon.ItemNameIfListID(0)
                    ElseIf QBPOSCommon.ThisItemNdx > -1 Then
                        ThisItemListID = QBPOSCommon.ItemXListIDAR(QBPOSCommon.ThisItemNdx)
                        If Not FormMain.cboItemNameIf(0).Text.StartsWith("--") Then
                            QBPOSCommon.ItemNameIfListID(0) = ThisItemListID
                        End If
                    End If
                End If
            End If

            GetFldIfThere(TheTrnsType, pgmFTrnsType)

            GetFldIfThere(CommonM.TheDBProductID, pgmFDBProductID)

            ' For this cart and transaction type, the item name is cleared and the blank value is
            ' written back to the field.
            If FormStores.cboCart(ThisStoreNdx).Text = "PayPal" And
                    TheTrnsType = "Web Accept Payment Received" Then ' 05/28/2013 The issue here is that the name is blank in PayPal When Shipping
                QBPOSCommon.Item = ""

                PutFldIfThere(QBPOSCommon.Item, pgmFInvItem, pOffSet)
            End If

            ' Check for a Size/Attribute without a space before the and passed in as a 3 combined field
            ua = Split(QBPOSCommon.Item, "-")
            ' UBound of the "-" split is the number of dashes. For example, "SHIRT-RED-L" gives 2,
            ' so TheSize is "L" and TheAttribute is "RED". At least two dashes are needed before
            ' options are taken from the name.
            ItemALUVariations = UBound(ua)
            TheOption = ""
            TempStr = ""

            If FormStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(lstOptsStoresAdvReverseSAInITEMEn) Then ' Replace Options
                Dim DoneS As Boolean = False
                Dim DoneA As Boolean = False
                If ItemALUVariations > 1 Then
                    If FormStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(lstOptsStoresAdvSAMustBeInRepEn) Then
                        If FormMain.chkReplaceItemOptions.Checked Then
                            TheSize = ua(ItemALUVariations)
                            TheAttribute = ua(ItemALUVariations - 1)

                            ' these get used with Replace Items
                            UseTheSizeForItemSA = TheSize
                            UseTheAttributeForItemSA = TheAttribute

                            ' these get set here and changed below if replacements (/cr) is set
                            UseTheSizeForItemName = TheSize
                            UseTheAttributeForItemName = TheAttribute

                            ' DoneS and DoneA report whether a replacement actually matched. The
                            ' replaced values feed only the name variants, while the SA variants
                            ' keep the raw size and attribute.
                            TempStr = MakeReplace(TheSize, RepItemOptionsFndAR, RepItemOptionsAR, RepItemOptionsNdx, RepItemOptionsOptsAR, , , DoneS)
                            TheOption = MakeReplace(TheAttribute, RepItemOptionsFndAR, RepItemOptionsAR, RepItemOptionsNdx, RepItemOptionsOptsAR, , , DoneA)

                            UseTheSizeForItemName = TempStr
                            UseTheAttributeForItemName = TheOption

                            pOutOptionsDone = True

                        End If
                    End If
                End If

                ' The options are removed from the base name only when both the size and the
                ' attribute were replaced. Otherwise every option variable is cleared, so no stale
                ' size or attribute from a previous line is appended later.
                If DoneS = True AndAlso DoneA = True Then
                    If ItemALUVariations > 2 Then

                        If ItemALUVariations > 0 Then
                            z = ua(ItemALUVariations - 1)
                            UseItem = UseItem & z & " "
                        End If

                        If ItemALUVariations > 1 Then
                            RepStr = ua(ItemALUVariations)
                            UseItem = UseItem & RepStr & " "
                        End If

                        ReDim Preserve ua(ItemALUVariations - 2)
                        QBPOSCommon.Item = Join(ua, "-")

                        PutFldIfThere(QBPOSCommon.Item, pgmFInvItem, pOffSet)
                    ElseIf ItemALUVariations = 2 Then

                        If ItemALUVariations > 0 Then
                            z = ua(ItemALUVariations - 1)
                            UseItem = UseItem & z & " "
                        End If

                        If ItemALUVariations > 1 Then
                            RepStr = ua(ItemALUVariations)
                            UseItem = UseItem & RepStr & " "
                        End If

                        ' With exactly two dashes, the array shrinks to its first element. For
                        ' example, "SHIRT-RED-L" becomes "SHIRT". Joining a single element adds no
                        ' separator.
                        ReDim Preserve ua(ItemALUVariations - 2)
                        QBPOSCommon.Item = Join(ua, FormMain.cboItemOptionAppend.Text)
                        PutFldIfThere(QBPOSCommon.Item, pgmFInvItem, pOffSet)
                    End If
                Else
                    ' no options so clear all fields for them
                    TheSize = ""
                    TheAttribute = ""
                    UseTheSizeForItemSA = ""
                    UseTheAttributeForItemSA = ""
                    UseTheSizeForItemName = ""
                    UseTheAttributeForItemName = ""
                    pOutOptionsDone = False
                End If
            End If

            ' Now strip any leading, trailing spaces 2016/07/29
            ua = Split(QBPOSCommon.Item, ":")
            ' Trims spaces around each colon-separated part. For example, "Tops : Tee " becomes
            ' "Tops:Tee". The field is rewritten only if the text changed.
            ItemALUVariations = UBound(ua)
            If ItemALUVariations > 0 Then
                i = 0
                For i = 0 To ItemALUVariations
                    ua(i) = Trim(ua(i))
                Next
                x = Join(ua, ":")
                If QBPOSCommon.Item <> x Then
                    QBPOSCommon.Item = x
                    PutFldIfThere(QBPOSCommon.Item, pgmFInvItem, pOffSet)
                End If
            End If


            ' 2017/05/2 We get the classID or use a Default so we can let the category be put in the item name so we can get the category in QB
            GetFldIfThere(ItemCategory, pgmFItemCategory, False, pOffSet)
            ItemCategoryWithDelim = ""
            If ItemCategory <> "" Then
                ' The category gets a trailing colon so it can sit between the parent and the
                ' item. An empty category adds nothing.
                ItemCategoryWithDelim = ItemCategory & ":"
            End If

            If FormMain.cboItemsParent.Text <> "" Then
                If FormMain.chkItemsParentNewOnly.Checked = False Then
                    ' Prefixes the parent and category. For example, parent "Apparel", category
                    ' "Shirts" and item "Tee" give "Apparel:Shirts:Tee". This is skipped when the
                    ' parent is set for new items only.
                    QBPOSCommon.Item = FormMain.cboItemsParent.Text & ":" & ItemCategoryWithDelim & QBPOSCommon.Item
                End If
            End If

            ' Now remove any blank "SubItem"
            ItemName = QBPOSCommon.Item
            ' Keeps the name as it stood before sub-items and options were appended. Later code
            ' compares against it to decide whether the field needs rewriting.
            ItemNameUC = ItemName ' 12/27/11

            If Not FormStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(33) Then ' NOT Run Event Specified by Name 2019/01/13
                ' Appends each non-empty sub-item field as a further colon level. When colon
                ' replacement is on, colons inside a sub-item are replaced first so they cannot
                ' create extra levels.
                For iv = pgmFInvItem2 To pgmFInvItemF
                    GetFldIfThere(ItemName, iv, False, pOffSet)
                    If FormMain.chks(8).Checked Then ' Replace Colon
                        ItemName = Replace(ItemName, ":", FormMain.txtReplaceColonWith.Text)
                    End If
                    If Len(ItemName) > 0 Then
                        QBPOSCommon.Item = QBPOSCommon.Item & ":" & ItemName
                    End If
                Next
                ' Removes trailing colons so the name never ends on an empty level.
                QBPOSCommon.Item = QBPOSCommon.Item.TrimEnd(New Char() {":"c}) ' 11/19/2015
            End If

            ' 2017/05/19
            If Not FormMain.optItemNameLookupItemNo.Checked Then

                ' 2017/02/11 Change to check this for Store not main form being checked
                If Not FormStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(5) And FormStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(lstOptsStoresAdvAddOptionToItemEn) Then
                    ' Appends the first option field with the append separator. This is skipped
                    ' entirely when the separator choice is "--None--".
                    GetFldIfThere(ItemName, pgmFItemOP1, False, pOffSet)
                    If FormMain.chks(8).Checked Then ' Replace Colon
                        ItemName = Replace(ItemName, ":", FormMain.txtReplaceColonWith.Text)
                    End If
                    If Len(ItemName) > 0 Then
                        If FormMain.cboItemOptionAppend.Text <> "--None--" Then
                            QBPOSCommon.Item = QBPOSCommon.Item & FormMain.cboItemOptionAppend.Text & ItemName
                        End If
                    End If
                ElseIf FormStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(2) AndAlso FormMain.cboItemOptionAppend.Text <> "--None--" Then
                    ' Appends size and attribute, each preceded by the separator, even when they
                    ' are empty. For example, "Tee" with both empty becomes "Tee--", which the two
                    ' checks below reduce back to "Tee". Like the first option field above, this
                    ' is skipped when the separator choice is "--None--".
                    QBPOSCommon.Item = QBPOSCommon.Item & FormMain.cboItemOptionAppend.Text & UseTheSizeForItemName & FormMain.cboItemOptionAppend.Text & UseTheAttributeForItemName

                End If

                If QBPOSCommon.Item <> "" Then
                    ' Each check drops one trailing character when it equals the separator text.
                    ' Two checks cover the case where both the size and the attribute are empty.
                    ' This only matches when the separator is a single character.
                    If Microsoft.VisualBasic.Right(QBPOSCommon.Item, 1) = FormMain.cboItemOptionAppend.Text Then
                        QBPOSCommon.Item = Microsoft.VisualBasic.Left(QBPOSCommon.Item, Len(QBPOSCommon.Item) - 1)
                    End If

                    If Microsoft.VisualBasic.Right(QBPOSCommon.Item, 1) = FormMain.cboItemOptionAppend.Text Then
                        QBPOSCommon.Item = Microsoft.VisualBasic.Left(QBPOSCommon.Item, Len(QBPOSCommon.Item) - 1)
                    End If

                    ' The field is written only when the name differs from the value captured
                    ' before sub-items and options were added.
                    If QBPOSCommon.Item <> ItemNameUC Then
                        PutFldIfThere(QBPOSCommon.Item, pgmFInvItem, pOffSet)
                    End If
                End If
            End If


            ItemCond = ""
            If Len(QBPOSCommon.Item) > 0 Then
                If FormMain.chkReplaceItems.Checked Then ' Replace Items
                    GetFldIfThere(ItemCond, pgmFItemCond)
                    ReplacedName = ""
                    RepStr = ""

                    ' Item replacement may depend on the line's condition field through
                    ' RepItemCondAR. RepStr receives the quantity multiplier tied to the matched
                    ' entry. A blank result means no replacement, so the name is kept.
                    ReplacedName = MakeReplace(QBPOSCommon.Item, RepItemFndAR, RepItemAR, RepItemNdx, RepItemQtyAR, RepStr, False, , False, False, , RepItemCondAR, ItemCond)

                    If ReplacedName = "" Then
                        ReplacedName = QBPOSCommon.Item
                    End If

                    If QBPOSCommon.Item <> ReplacedName Then
                        QBPOSCommon.Item = ReplacedName
                        PutFldIfThere(QBPOSCommon.Item, pgmFInvItem, pOffSet)
                        If Not RepItemQtyAR Is Nothing Then
                            ' A quantity multiplier applies only when a quantity list with more
                            ' than one entry exists and both the line quantity and the multiplier
                            ' are present. For example, quantity 3 with multiplier "2.5" becomes
                            ' 7.5, rounded to 5 decimals.
                            If UBound(RepItemQtyAR) > 0 Then
                                GetFldIfThere(TLine, pgmFLineQty, False, pOffSet)
                                If TLine <> "" And RepStr <> "" Then
                                    D = Math.Round(Val(RepStr) * Val(TLine), 5)
                                    fnDebug("Get Inv Item -Qty Replacement Change for item (" & QBPOSCommon.Item & ") Qty * Multiplier (" & RepStr & ")",, , , True)
                                    PutFldIfThere(D, pgmFLineQty, pOffSet)
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            '********************************
            ' NOTE: This must be after TheSize and TheAttribute are removed if the name doesn't exist
            '********************************
            ' if forcing THE item name to not go over a MAX length - See if the name IS OVER MAX LEN
            HadError = False

            If ItemFindNameMaxLen > 0 Then
                ' Only a flat name without colons is tested against ItemFindNameMaxLen. Names with
                ' sub-items are left to the per-segment check at CheckSize.
                If Len(QBPOSCommon.Item) > ItemFindNameMaxLen AndAlso InStr(QBPOSCommon.Item, ":") = 0 Then ' Only do this is NOT a ITEM/SUB-ITEM / SUB-ITEM/SUBSUB-ITEM
                    HadError = True
                End If
            End If


            ' Names within the limit, or calls that ignore the length error, go straight to the
            ' per-segment check.
            If HadError = False Or pIgnoreLenErr = True Then
                GoTo CheckSize
            End If

            ' TheItem over the max length and NOT ignoring Error 
            ItemName = QBPOSCommon.Item ' set this for later use in put fields

            If FormMain.chkItemTruncationIsErr.Checked Then
                Msg = "Item " & ItemName & " is over the max of " & ItemFindNameMaxLen & ", rec#=" & InCntWorkingOn & ", Truncating"

                ' The name is truncated to ItemFindNameMaxLen and written back before the user is
                ' asked. It therefore stays truncated whatever answer is given.
                QBPOSCommon.Item = Trim(Left(QBPOSCommon.Item, ItemFindNameMaxLen))

                PutFldIfThere(QBPOSCommon.Item, pgmFInvItem, pOffSet)
                DoErrorsNoReturn(Msg, "ERROR" & vbTab & InCntWorkingOn & vbTab & Msg, "Hit Yes if OK to Truncate, No to SKIP Item, Cancel to Cancel Import", vbYesNoCancel, -93, False, False, True, vbOK, True)

                ' After the prompt, retB is compared with the dialog results. Cancel returns an
                ' empty string right away, without the exit log. No records the message in
                ' pOutReason as the skip reason.
                If retB = vbCancel Then ' CANCEL the whole thing
                    FormMain.lblMsg.Text = "Operation Canceled (GII005443)"

                    Return ""

                ElseIf retB = vbNo Then   ' Skip this item
                    pOutReason = Msg
                End If
                AnyErrsThisTransBol = False
                SkipSPLs = False
                ' At this point IF we are TRUNCATING, he wants to TRUNCATE, 
                '*******************************************
                PutFldIfThere(QBPOSCommon.Item, pgmFInvItem, pOffSet)
                ' The untruncated full name is written into every sub-item field.
                For i = pgmFInvItem2 To pgmFInvItemF
                    PutFldIfThere(ItemName, i, pOffSet)
                Next
                Msg = "Item " & ItemName & " is over the max of " & ItemFindNameMaxLen & ", rec#=" & InCntWorkingOn & vbCrLf & "Truncated to " & QBPOSCommon.Item
                fnDebug(Msg)

                ' Any answer other than Yes exits with the truncated name already in place. Yes
                ' records the truncated name and jumps to the final separator cleanup.
                If retB <> vbYes Then ' TruncateTheItemName?
                    Exit Try
                End If
                TheTruncatedName = QBPOSCommon.Item
                GoTo Done
            Else
                ' When truncation is not treated as an error, the name is cut and logged without
                ' asking the user.
                QBPOSCommon.Item = Trim(Left(QBPOSCommon.Item, ItemFindNameMaxLen))

                PutFldIfThere(QBPOSCommon.Item, pgmFInvItem, pOffSet)
                ' At this point IF we are TRUNCATING, he wants to TRUNCATE, 
                '*******************************************
                For i = pgmFInvItem2 To pgmFInvItemF
                    PutFldIfThere(ItemName, i, pOffSet)
                Next

                Msg = "Item " & ItemName & " is over the max of " & ItemFindNameMaxLen & ", rec#=" & InCntWorkingOn & vbCrLf & "Truncated to " & QBPOSCommon.Item
                WriteLog(Msg)
                GoTo Done
            End If
CheckSize:
            '  now do if ITEM/SubItem has item part over max len
            ' Now see if we are going OVER the QB limit of the length of each distinct name between the colons

            If ItemALUMaxLen > 0 Then

                ' Each colon level is limited separately. For example, with a limit of 5,
                ' "Shirts:Tee" becomes "Shirt:Tee". Msg collects the original text of every level
                ' that was cut.
                If InStr(QBPOSCommon.Item, ":") > 0 Then ' This may be a item:subitem -strip back colon items to prevent error
                    ua = Split(QBPOSCommon.Item, ":")
                    Ndx = UBound(ua)
                    Msg = ""

                    For j = 0 To Ndx
                        If Len(ua(j)) > ItemALUMaxLen Then
                            Msg = Msg & ua(j) & " "
                            ua(j) = Left(ua(j), ItemALUMaxLen)
                        End If
                    Next

                    If Msg <> "" Then ' There is a sub/item over the max
                        Msg = "Item/subitem " & QBPOSCommon.Item & "/" & Msg & " is over the max of " & ItemALUMaxLen & ", rec#=" & InCntWorkingOn & ", Truncating"
                        QBPOSCommon.Item = Join(ua, ":")
                        ItemName = QBPOSCommon.Item ' set this for later use in put fields

                        If FormMain.chkItemTruncationIsErr.Checked Then ' AN ERROR for ITEMs and SUBITEMS if the item with NO sub items is over the max length 2021/12/05
                            TheVal = "ERROR"

                            DoErrorsNoReturn(Msg, TheVal & vbTab & InCntWorkingOn & vbTab & Msg, "Hit Yes if to Truncate, No to TERMINATE, Cancel to terminate import", vbYesNoCancel, vbNo, False, False, True, vbOK, True)

                            ' On Cancel, the import is stopped through the form and the message is
                            ' returned in pOutReason. Otherwise Item, which already holds the
                            ' truncated, rejoined name, is written back to the fields as in the
                            ' warning branch.
                            If retB = vbCancel Then
                                FormMain.lblMsg.Text = "Operation terminated (DD77D)"
                                FormMain.SetCtls(True)

                                pOutReason = Msg
                                Exit Try
                            End If
                            PutFldIfThere(QBPOSCommon.Item, pgmFInvItem, pOffSet)
                            For i = pgmFInvItem2 To pgmFInvItemF
                                PutFldIfThere(ItemName, i, pOffSet)
                            Next
                        Else
                            ' In the warning branch, the truncated name is written without
                            ' prompting and the message is only logged for debugging.
                            TheVal = "WARNING"

                            PutFldIfThere(QBPOSCommon.Item, pgmFInvItem, pOffSet)
                            If retB = vbCancel Then
                                pOutReason = Msg
                            End If
                            PutFldIfThere(QBPOSCommon.Item, pgmFInvItem, pOffSet)
                            For i = pgmFInvItem2 To pgmFInvItemF
                                PutFldIfThere(ItemName, i, pOffSet)
                            Next
                            fnDebug(Msg)
                        End If
                    End If
                End If
            End If
Done:
            If QBPOSCommon.Item <> "" Then
                ItemName = UCase(QBPOSCommon.Item)
            End If

            ' ItemName is reused to hold the append separator text.
            ItemName = FormMain.cboItemOptionAppend.Text

            If ItemName <> "" Then
                ' Strips up to two trailing copies of the separator, but only when the name is
                ' longer than the separator. This keeps a name that is nothing but the separator.
                If Len(QBPOSCommon.Item) > Len(ItemName) Then
                    If Microsoft.VisualBasic.Right(QBPOSCommon.Item, Len(ItemName)) = ItemName Then
                        QBPOSCommon.Item = Microsoft.VisualBasic.Left(QBPOSCommon.Item, Len(QBPOSCommon.Item) - Len(ItemName))
                    End If

                    If Microsoft.VisualBasic.Right(QBPOSCommon.Item, Len(ItemName)) = ItemName Then
                        QBPOSCommon.Item = Microsoft.VisualBasic.Left(QBPOSCommon.Item, Len(QBPOSCommon.Item) - Len(ItemName))
                    End If

                End If
            End If

            ' Reads the ALU for the same record offset so it is available to callers next to the
            ' finished name.
            GetFldIfThere(QBPOSCommon.TheALU, pgmFALU, False, pOffSet)

        Catch ex As Exception
            ' Any exception becomes the reason text, with the error number and any inner exception
            ' message. The user is then shown a critical prompt to continue or terminate.
            pOutReason = "Get Inv Item err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then pOutReason = pOutReason & " " & ex.InnerException.Message
            If MyTesting Then Debugger.Break()
            DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True)

        End Try

        ' This exit log runs on every path except the Cancel return at the over-length prompt.
        fnDebug("Get Inv Item Exit " & TheTruncatedName & "  item=" & QBPOSCommon.Item & " outErr=" & pOutReason)

        ' The result is the shared QBPOSCommon.Item, which can be non-empty even when pOutReason
        ' reports a skip or termination. Callers need to check both.
        Return QBPOSCommon.Item

    End Function

#End Region ' "ITEMS"


End Module
