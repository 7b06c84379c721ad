Module CustomerSpecfic


    ''' <summary>
    ''' Uploads stock for a changed item whose name ends in a suffix segment. Each configured suffix
    ''' under the main name is posted, then the main name itself, and the changed-item entries used
    ''' are marked done afterwards. Returns 0 when every upload succeeds. Returns -2 when a quantity
    ''' upload fails, unless retB is 2, in which case it still returns 0. pOutReason carries the
    ''' last reason text.
    ''' </summary>
    Public Function DoUploadQtySpecialSuffixes(ByRef pItemChangedPtr As Integer, ByRef myMainItemName As String, ByRef ItemSuffixedNdxAR() As Integer, ByRef mySuffixesAR() As String, ByRef ItemSuffixedNdx As Integer, ByRef myItemName As String, ByRef myItemRet As Interop.qbposfc4.IItemInventoryRet, ByRef pItemChangedPtrTemp As Integer, ByRef QtyOHDbl As Double, ByRef QtyAvailStr As String, ByRef QtyAvailDbl As Double, ByRef QtyOnSODbl As Double, ByRef QtyOnPODbl As Double, ByRef QtyOPendingDBL As Double, ByRef QtyToUpdateStr As String, QtyOHStr As String, ByRef myMsg As String, Optional ByRef pOutReason As String = Nothing) As Integer
        On Error GoTo ErrHand


        Dim QBDefaultItemName As String, ItemNdx As Integer, SuffixNdx As Integer, thereIsaREAL_SKU As Boolean, myMainItemListID As String, REALllistID As String = Nothing, REALItemName As String, sAR() As String, suffix As String, SuffixUC As String, LastMainItemNdx As Integer, REALItemSKU As String
        '1. item changed has suffixes - so upload a MainItem if none and then upload suffixes that have data under this main item
        '2. each of these suffixes will be marked as uploded
        'Newest QTY is there FOR AVAILABLE and ON HAND
        '3 do the normal Qty Add - Just Like for any item
        TheItemName = ItemChangedDesc1AR(pItemChangedPtr)
        Item = TheItemName
        TheSize = ItemChangedSizeAR(pItemChangedPtr)
        TheAttribute = ItemChangedAttrbAR(pItemChangedPtr)
        myMainItemName = TheItemName 'get the main item i.e. Bb1234-Blk from nothing-Blk

        'we are saving the LAST record in the original array
        If myMainItemName.Contains(ItemCustomizationSplitValue) Then
            'was on O(N) we start on O(N-1) to get the last field
            sAR3 = Split(myMainItemName, ItemCustomizationSplitValue) 'get list of suffixes come first
            ' Dropping the last split element and rejoining strips only the final segment: with
            ' "-" as split value, "AB12-X-RED" becomes "AB12-X". A name without the split value is
            ' used whole.
            ReDim Preserve sAR3(sAR3.Length - 2)
            myMainItemName = Join(sAR3, ItemCustomizationSplitValue)
        End If
        If ItemSuffixedNdxAR Is Nothing = True Then
            ' ReDim to the suffix count gives one slot more than there are suffixes, which leaves
            ' room for the main item processed after them.
            ReDim ItemSuffixedNdxAR(ItemCustomizationItemSuffixesAR.Length)
        End If
        For ItemNdx = 0 To ItemSuffixedNdxAR.Length - 1
            ' -3 marks a slot that no upload filled; the marking loop below reads only slots below
            ' ItemSuffixedNdx and skips negative ones.
            ItemSuffixedNdxAR(ItemNdx) = -3
        Next
        mySuffixesAR = Microsoft.VisualBasic.Compatibility.VB6.Support.CopyArray(ItemCustomizationItemSuffixesAR)
        ' Growing the copy by one appends an element that is Nothing, and VB treats Nothing as
        ' equal to "". That last pass therefore names the main item alone, so the main item is
        ' always processed after its suffixes.
        ReDim Preserve mySuffixesAR(mySuffixesAR.Length)
        'this allows the parent - above the suffix
        'here we check each Changed item we construct the Sub-Item name and if already changed just process it
        'we have to find (try a find in existing array) before QBPOSCommon.GetThisItemNdx
        For Each suffix In mySuffixesAR
            TheItemName = myMainItemName
            'now XXX will only add subs. YYY.ZZZ will add all suffixes
            If suffix <> "" Then
                'the parent will always be done later when the Qty is uploaded
                TheItemName = myMainItemName & ItemCustomizationSplitValue & suffix 'this is the actual sub-item name prefix-num xx-Blk
            End If
            myItemName = TheItemName
            myItemRet = Nothing 'make sure new ,old test
            pItemChangedPtrTemp = 0
            'first see if exists main item that is a group master aleady changed
            ItemNdx = ItemChangedFindSub(myItemName, TheSize, TheAttribute, pOutReason)
            ' This is the default when neither search finds the variant: its quantity is then
            ' posted against the original changed entry.
            pItemChangedPtrTemp = pItemChangedPtr 'set temp ptr to the main item both here and in DBUpItem
            If ItemNdx > -1 Then
                ITemChangedFound:
                ItemNdx = ItemNdx
                pItemChangedPtrTemp = ItemNdx
            Else
GoDoneUpItemGroup:
                'EXIST and QBPOS Item according to these inputs - We changed something or added it to ItemsChanged and ItemChangedNdx advanced
                ItemNdx = GetThisItemNdx(myItemName, TheSize, TheAttribute, True, True, myItemRet, "", True, -4, pOutReason) 'post to ItemsChanged() if found the item
                If ItemNdx > -1 Then 'found add item and its done with it's changes considered fixed up
                    If aaaBase.FormWebUpload.DBUpDoItem(myItemRet, 1, True, -5, True, pOutReason) = False Then  'force adding
                        ItemNdx = ItemNdx
                    End If
                    ' DBUpDoItem advanced ItemChangedNdx, so the entry just appended sits at
                    ' ItemChangedNdx - 1.
                    pItemChangedPtrTemp = ItemChangedNdx - 1  '.DBUpDoItem() upped the ndx adjust index
                End If
            End If


            WhereAT = "DUQ, DoUpload Qtys Add "

            If aaaBase.FormWebUpload.DoUploadQtysAdd(QtyOHDbl, QtyOPendingDBL, QtyOnPODbl, QtyOnSODbl, QtyAvailDbl, QtyOHStr, QtyToUpdateStr, QtyAvailStr, myMsg, pItemChangedPtrTemp, -4, pOutReason) = False Then
                ' retB is shared state set elsewhere; when it is 2, this exit skips setting -2, so
                ' the function reports 0.
                If retB = 2 Then GoTo TryAgainNext
                GoTo TryAgainNext2
            End If
            'we are done with this items qty upload
            ItemSuffixedNdxAR(ItemSuffixedNdx) = pItemChangedPtrTemp
            ItemSuffixedNdx = ItemSuffixedNdx + 1
            ItemNdx = ItemNdx
        Next suffix 'item

        'Mark all the changed itemchanged as ITME CHANGED -1 = DONE :-)  'let's advance the changed so wooCommerce will update the items
        TheItemName = myMainItemName
        Item = TheItemName
        sAR3 = Split(TheItemName, ItemCustomizationSplitValue)
        SuffixUC = UCase(sAR3(sAR3.Length - 1))
        ' Because the main item's pass runs last, this is the main item's index. With suffixes S
        ' and M the recorded order is S, M, main, and this reads slot 2.
        LastMainItemNdx = ItemSuffixedNdxAR(ItemSuffixedNdx - 1)  'we bump ItemSuffixedNdx at the end of the is
        REALItemSKU = ""
        For SuffixNdx = 0 To ItemSuffixedNdx - 1 'mark all the WooCommerce Items as ready to go
            ItemNdx = ItemSuffixedNdxAR(SuffixNdx)
            ' This is re-read on each pass, so once the main entry has a SKU, later entries no
            ' longer replace it.
            REALItemSKU = ItemChangedSKUAR(LastMainItemNdx)
            If ItemNdx > -1 Then  'unnecessary but for safety
                ' The "~~~" prefix on the list ID, together with the done flag, records the entry
                ' as handled.
                If Left(ItemChangedListIDAR(ItemNdx), 3) <> "~~~" Then ItemChangedListIDAR(ItemNdx) = "~~~" & ItemChangedListIDAR(ItemNdx)
                ItemChangedDoneBolAR(ItemNdx) = True
                'any suffix that is not a subitem (or a special item) is halted here only at the END!
                'the first non subitems SKUis the MAIN PARENT sku that children look for and get WooPID as parent
                If ItemChangedSKUAR(ItemNdx) <> TheName Then  'the parent never gets this
                    If REALItemSKU = "" Then
                        REALItemSKU = ItemChangedSKUAR(ItemNdx) 'the first non subitems SKUis the MAIN PARENT
                        ItemChangedSKUAR(LastMainItemNdx) = REALItemSKU
                    End If
                End If
            End If
        Next

        DoUploadQtySpecialSuffixes = 0 'good
        GoTo DoneExit
TryAgainNext2:
        DoUploadQtySpecialSuffixes = -2  'fatal error
TryAgainNext:
DoneExit:
        ' Every exit, including the error path through Resume DoneExit, logs the result code and
        ' reason.
        fnDebug("Do Upload Special Suffixes Exit " & DoUploadQtySpecialSuffixes & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function


ErrHand:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Upload For 1 Stores by System Err=" & Ern & " " & Erd & " " & WhereAT & vbCrLf & "doing " & TheItemName
        ' In testing mode, execution stops in the debugger and Resume reruns the failing
        ' statement.
        If MyTesting = True Then
            Stop
            If Ern = 70 Then
                retB = MsgBox("The file below is locked by another process. Please release the file then hit YES, no to terminate" & vbCrLf & TheFFN, MsgBoxStyle.YesNoCancel)
                If retB = MsgBoxResult.Cancel Then
                    aaaBase.FormWebUpload.lblMsg.Text = "Canceled"
                End If
                If retB = MsgBoxResult.No Then
                    CloseEnd()
                End If
                Resume
            End If
            Resume
            If Ern = 438 Or Ern = -2147220725 Then
                Resume Next
            End If
            Resume
        End If
        ' When the error number is 70, the user is asked to release a locked file and Resume
        ' retries the failing statement. Answering No (7) closes the program through CloseEnd.
        If Ern = 70 Then
            retB = MsgBox("The file below is locked by another process. Please release the file then hit YES, no to terminate" & vbCrLf & TheFFN, MsgBoxStyle.YesNoCancel)
            If retB = MsgBoxResult.Cancel Then
                aaaBase.FormWebUpload.lblMsg.Text = "Canceled"
            End If
            If retB = MsgBoxResult.No Then
                CloseEnd()
            End If
            Resume
        End If
        ' Error 438 (object does not support the member) and the other listed number are ignored:
        ' Resume Next continues with the statement after the one that failed.
        If Ern = 438 Or Ern = -2147220725 Then
            Resume Next
        End If
        ' Any other error is handed back in pOutReason and shown to the user, and the function
        ' leaves through DoneExit. Its return value is set to -2.
        DoUploadQtySpecialSuffixes = -2
        pOutReason = Msg
        DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        If retB = MsgBoxResult.Cancel Then
            aaaBase.FormWebUpload.lblMsg.Text = "Canceled (UpCUF00313)"
        End If
        Resume DoneExit
    End Function

End Module
