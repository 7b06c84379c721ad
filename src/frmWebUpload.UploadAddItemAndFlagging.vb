Imports System.Windows.Forms
Imports Interop
Imports Interop.qbposfc4
Imports VelmeLor.aaaBase
Imports VelmeLor.CommonFields
Imports VelmeLor.CommonM
Imports VelmeLor.ErrorLogHandling
Imports VelmeLor.QBPOSCommon

Partial Public Class frmWebUpload
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Per-store control lists; DoUploadAddItem indexes the checkbox lists by ThisStoreNdx. The
    ''' criteria lists are read only at index 0, the single vendor criterion row used by
    ''' IsItemFlaggedForWebUpdateByItem.
    ''' </summary>
    Public chkAddAutoActiveItems As List(Of CheckBox)

    ''' <summary>
    ''' Queries point-of-sale items and sorts them by description. Each eligible item with no stored
    ''' shop id is sent to WooCommerce in a batch with its same-description neighbours, and a shop
    ''' id left in tid is written back to the item. Returns True when the run completes, or when
    ''' neither auto-active option is set. Returns False when the query fails, when retB is 2 after
    ''' an upload or when an exception occurs. pOutReason carries the explanation.
    ''' </summary>
    Private Function DoUploadAddItem(Optional pItemLUID As String = "", Optional pALU As String = "", Optional pDesc1 As String = "",
                                Optional pItemNo As Long = 0, Optional pDesc2 As String = "", Optional pUPC As String = "", Optional pFromModDate As String = "",
                                Optional pFromModTime As String = "", Optional pToModDate As String = "", Optional pToModTime As String = "", Optional ByRef pOutReason As String = "") As Boolean
        ' retB is shared state; clearing it stops a value left by an earlier call from triggering
        ' the retB = 2 exits below.
        retB = 0
        pOutReason = ""
        Dim CtrWorking, CtrWorking2 As Integer
        Dim mRetB As Boolean
        Dim ID, TheItemItemText As String
        Dim ModDate, ModTime As String
        Dim mFilterDefault() As String
        Dim mFilterNames() As String
        Dim FilterTypes() As ENItemType
        Dim ThruCount As Integer
        Dim myColl As Collection
        Dim myselCriterion As Interop.qbposfc4.ENMatchStringCriterion
        Dim myItemColl, myReturnedItemColl As Collection
        Dim CurItem As String
        Dim myItemRet As IItemInventoryRet
        Dim myItemRet2 As Dictionary(Of String, IItemInventoryRet)
        Dim myFilValue, myFromModDate, myFromModTime, tname As String
        Dim REtVal As Boolean
        Dim tid As String

        Try
            Dim myProcName As String = "Do Upload Add Item "
            Dim nMsg As Short = 5
            fnDebug(myProcName, nMsg, False, True, True, False, False, 100000, 10000000L)
            TheName = ""
            TheRefNo = ""
            TheItem = ""

            CheckVendorsBounds(False, 100, 100, -3, False)

            ' Work continues only when an add or update auto-active checkbox is ticked for the
            ' current store. Otherwise the function returns True with "Not Set", which callers can
            ' treat as nothing to do rather than a failure.
            If (DoingPollNowBol AndAlso chkUpdateAutoActiveItems(ThisStoreNdx).Checked) OrElse
                chkUpdateAutoActiveItems(ThisStoreNdx).Checked OrElse chkAddAutoActiveItems(ThisStoreNdx).Checked Then
                CtrWorking = CtrWorking 'keep going
            Else
                pOutReason = "Not Set "
                mRetB = True
                GoTo L3
            End If

            ' The modified-since date comes from the picker unless pFromModDate is supplied. The
            ' time is everything after the first space in the picker text, e.g. "x 10:15 AM" gives
            ' "10:15 AM"; with no space, myFromModTime stays unset.
            myFromModDate = dtpFromUpdateItems.Value
            If pFromModDate <> "" Then myFromModDate = pFromModDate
            Dim t As String = dtpFromUpdateItems.Text
            CtrWorking = CtrWorking : CtrWorking = InStr(t, " ")
            If CtrWorking > 0 Then
                myFromModTime = Trim(Mid(t, CtrWorking + 1))
            End If

            GetCartProfile(-999, "")
            ' CtrWorking doubles as the numeric filter passed to the query. It is -33 in
            ' changed-since mode and -22 in all-items mode with a text start value. A numeric
            ' start value replaces both: "1500" sets CtrWorking to 1500 and empties myFilValue.
            myFilValue = "" : CtrWorking = -33
            ' All-items mode clears both date filters. The start value comes from txtItemAllStart,
            ' then pDesc1 overrides it, then pItemNo overrides both.
            If optUpLoadAllItems.Checked Then
                myFromModDate = "" : myFromModTime = ""
                myFilValue = FormWebUpload.txtItemAllStart.Text

                If pDesc1 <> "" Then myFilValue = pDesc1
                If pItemNo > 0 Then myFilValue = pItemNo
                CtrWorking = -22
                If IsNumeric(myFilValue) Then
                    CtrWorking = Val(myFilValue) : myFilValue = ""
                End If
            End If

            myselCriterion = 0
            ' A trailing asterisk switches to a starts-with match and is stripped, so "Shirt*"
            ' becomes "Shirt" with mscStartsWith. Any other value keeps criterion 0.
            If Not IsNumeric(myFilValue) AndAlso myFilValue.EndsWith("*") Then
                myselCriterion = ENMatchStringCriterion.mscStartsWith
                myFilValue = Microsoft.VisualBasic.Left(myFilValue, myFilValue.Length - 1)
            End If
            ' The query result is negated, so REtVal True means the query failed, and the function
            ' exits returning False. Items come back in myItemRet2. A positive txtIterationMax
            ' both enables and sizes the iteration limit.
            REtVal = Not QBPOSItemQuerySub(CtrWorking, "", "", "", "", myFromModDate, myFromModTime, "", "",
                "", "", "", "", "",
                False,
                Val(FormSettingsBase.txtIterationMax.Text) > 0, CInt(Val(FormSettingsBase.txtIterationMax.Text)), Nothing, Nothing, Nothing, "",
                myColl, True, False, -9999, False, myFilValue, myselCriterion, ENMatchNumericCriterion.mncEqual, "", "", -4, "", "", "0", "", "", "", "", "", "", "", "", True, myItemRet2, pOutReason)
            If REtVal Then
                LabelUpdateUp(pOutReason, True, True, 5)
                GoTo L3
            End If
            myItemColl = New Collection
            If Not myItemRet2 Is Nothing Then
                ' Reorders the results by Desc1 so items sharing a description sit next to each
                ' other, which the WooCommerce grouping loop below depends on. The query's own key
                ' stays the collection key, as the items of a group share their description.
                For Each keyValPair In myItemRet2.OrderBy(Function(ky) ky.Value.Desc1.GetValue).ToDictionary(Function(ky) ky.Key, Function(el) el.Value)
                    myItemColl.Add(keyValPair.Value, keyValPair.Key)
                Next
            End If
            'end sort hack
            CtrWorking = myColl.Count
            ' WhereAT is a progress marker that the shared error handling can report.
            WhereAT = "DUAC, Oritemret " & CtrWorking
            CtrWorking = myItemColl.Count
            lblMsg.Text = "Item count=" & CtrWorking
            TheItemItemText = ""
            Dim LastItemNdx As Integer = 0
            CurItem = ""
            ' Walks the 1-based collection. The WooCommerce branch advances LastItemNdx itself to
            ' jump past items it has already batched.
            For LastItemNdx = 1 To myItemColl.Count
                myItemRet = CType(myItemColl(LastItemNdx), IItemInventoryRet)
                SkipSPLs = False
                ' Only inventory and non-inventory items are processed; every other type goes
                ' straight to the bookkeeping at L2.
                If (myItemRet.ItemType.GetValue <> ENItemType.iitInventory) AndAlso
                    (myItemRet.ItemType.GetValue <> ENItemType.iitNonInventory) Then
                Else
                    ' Fills the shared DepartmentCode field; items in excluded departments are
                    ' logged and skipped.
                    QBPOSGetVal(myItemRet.DepartmentCode, DepartmentCode, False, False)
                    QBPOSCommon.Item = myItemRet.Desc1.GetValue
                    If Not IsItemEligibleByDept(DepartmentCode) Then
                        WriteLog($"Item ({QBPOSCommon.Item}) skipped due to Department Code={DepartmentCode}", True, "", "", "", "", "", "")
                    Else
                        ' Shared field buffer, reallocated for each item so no values leak from
                        ' the previous one. Slots 0 and 1 hold the description, 2 holds Desc2, 3
                        ' the quantity on hand and 6 Price1.
                        ReDim TheItemFldsAR(6)
                        ID = myItemRet.ListID.GetValue
                        TheItemFldsAR(1) = myItemRet.Desc1.GetValue
                        TheItemItemText = myItemRet.Desc1.GetValue
                        WhereAT = "DUAC, Oritemret Name=" & TheItemFldsAR(1)
                        TheItemFldsAR(0) = myItemRet.Desc1.GetValue
                        ' CtrWorking2 starts at 0, so the label shows a zero-based position.
                        LabelUpdateUp("Doing Item count= " & CtrWorking2 & " of " & myItemColl.Count & " " & QBPOSCommon.Item, True, False, 5)

                        If myItemRet.ItemType.GetValue = ENItemType.iitInventory Then
                            QBPOSCommon.ItemInventoryRet = myItemRet
                            ' A negative on-hand quantity is reported as "0", e.g. -3 becomes "0".
                            QBPOSGetVal(QBPOSCommon.ItemInventoryRet.QuantityOnHand, TheItemFldsAR(3), False, True)
                            If Val(TheItemFldsAR(3)) < 0 Then TheItemFldsAR(3) = "0"
                        End If
                        If myItemRet.ItemType.GetValue = ENItemType.iitInventoryAssembly Then
                            QBPOSGetVal(myItemRet.QuantityOnHand, TheItemFldsAR(3), False, True)
                        End If
                        WhereAT = "DUAC, Oritemret 3443"
                        QBPOSGetVal(myItemRet.Desc2, TheItemFldsAR(2), False, False)
                        QBPOSGetVal(myItemRet.Price1, TheItemFldsAR(6), False, True)
                        If TheItemFldsAR(6) = "" Then
                            CtrWorking = CtrWorking
                        End If
                        TheItemFldsAR(1) = TheItemFldsAR(0)
                        WhereAT = "DUAC, Oritemret 3456"
                        ' An empty tid marks an item as not yet linked to the shop, and only such
                        ' items are uploaded.
                        tid = GetQBItemRecordWithID(myItemRet, myItemRet, "", "LorveTorTid", "")
                        WhereAT = "DUAC, Oritemret   3459-"
                        If tid = "" Then
                            Dim myForUploadItemColl As New Collection
                            ' An item with the same description as the previous one has already
                            ' gone out in that item's batch, so it is skipped.
                            If QBPOSCommon.Item = CurItem Then GoTo L2
                            If CartProfile = "WooCommerce" Then
                                ' Gathers consecutive items whose Desc1 equals the current
                                ' description. For sorted A,A,B starting at 1, items 1 and 2 are
                                ' batched and LastItemNdx reaches 3. The decrement brings it back
                                ' to 2, so Next resumes at B (index 3).
                                For CtrWorking = LastItemNdx To myItemColl.Count
                                    If myItemColl(CtrWorking) IsNot Nothing Then
                                        tname = myItemColl(CtrWorking).desc1.getvalue
                                        If tname <> TheItemItemText Then Exit For
                                        myForUploadItemColl.Add(myItemColl(CtrWorking))
                                    Else
                                        CtrWorking = CtrWorking
                                    End If
                                    LastItemNdx += 1
                                Next
                                LastItemNdx -= 1
                                ' A failed upload with retB = 2 ends the whole run, returning
                                ' False; other failures move on to the next item.
                                If Not awsWooCommerceProductAddNew.WooCommerceAddProducts(myForUploadItemColl, True, False, pOutReason) Then
                                    If retB = 2 Then GoTo L3
                                End If
                            End If
                            If tid = "" Then
                                If retB = 2 Then GoTo L3
                            ElseIf Microsoft.VisualBasic.Left(tid, 1) = "?" Then
                                CtrWorking = CtrWorking
                            Else
                                ' Writes tid back onto the item whose ListID is ID, the first item
                                ' of the batch.
                                If Not UpdateQBItemRecordWithID(tid, ID, Nothing) Then
                                    CtrWorking = CtrWorking
                                End If
                                Msg = "Item " & TheItemFldsAR(1) & " added to " & frmMain.cboStoreCurrent.Text & " id=" & tid
                            End If
                        End If
                    End If
                End If
L2:
                ' Remembers this description so the next iteration can recognise a
                ' same-description item.
                CurItem = QBPOSCommon.Item
                WhereAT = "DUAC, Oritemret next item " & CtrWorking2 : CtrWorking2 += 1

                If MyTesting Then
                End If
            Next
            WhereAT = "DUAC, Oritemret Ext "
            ' Summary built from shared counters; by the message labels, TheCountsAR slots 25 to
            ' 28 are failed, succeeded, request blocks and items sent.
            Msg = "Items Add/update completed. Changed items=" & Format(ItemChangedNdx, "#,##0") & ", Request Blocks Sent=" & Format(TheCountsAR(27), "#,##0") & ", Items Sent=" & Format(TheCountsAR(28), "#,##0") &
                ", Succeeded=" & Format(TheCountsAR(26), "#,##0") & ", Failed=" & Format(TheCountsAR(25), "#,##0")
            LabelUpdateUp(Msg, True, True, 5)
            mRetB = True
        Catch ex As Exception
            ' mRetB is still False here, so the function reports failure. The stack trace is
            ' appended only for error number 5.
            pOutReason = "Do Upload Add Item Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then pOutReason &= " " & ex.InnerException.Message
            tname = "" : If Err.Number = 5 AndAlso ex.StackTrace IsNot Nothing Then tname = ex.StackTrace.ToString
            If MyTesting Then Stop
            DoErrorsNoReturn(pOutReason, $"CRITICAL{vbTab}{InCntWorkingOn}{vbTab}{TheName}{vbTab}{pOutReason} {tname}", "Click YES to continue, NO to terminate", vbYesNo,
                MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try
' Single exit point; every path logs its result and reason before returning.
L3:
        fnDebug("Do Upload Add Item Exit " & mRetB & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        Return mRetB
    End Function
    ''' <summary>
    ''' Always returns False.
    ''' </summary>
    Private Function DoUploadAddCust() As Boolean
        Return False
    End Function
    ''' <summary>
    ''' Always returns False.
    ''' </summary>
    Private Function DoUploadAddTrans() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Returns True only if the item passes the custom-field check and, when it applies, the
    ''' vendor-code criterion; otherwise the result stays at its default False. The vendor check
    ''' applies only when the store list holds exactly one entry and criterion row 0 selects "Vendor
    ''' Code". It compares the item's vendor code with the row's value and operator. pCustFldVal is
    ''' passed through to the custom-field check.
    ''' </summary>
    Public Function IsItemFlaggedForWebUpdateByItem(ByVal pItemInventoryRet As IItemInventoryRet, Optional pCustFldVal As String = "~~~~", Optional ByRef pOutReason As String = "") As Boolean
        'pOutReason, does item pass the current settings for inclusion in update?
        Dim ctr, nSz As Integer : ctr = 0 : nSz = 0
        Dim pField As String = "",
            myVendorCode, myOp As String, myDesc1 As String = "", myCustFldVal As String = "",
            myItem As String = "", myItemNo As Integer = 0

        ' Runtime errors jump to the handler at L2.
        On Error GoTo L2

        ' When the custom-field check fails, nothing else runs, and the function returns False
        ' with pOutReason as set by that check.
        If Not IsItemEligibleByCFByItem(pItemInventoryRet, pCustFldVal, pOutReason) Then
        Else
            myVendorCode = ""
            myOp = cboInventoryCriteriaOp(0).Text
            If FormMain.cboStoreCurrent.Items.Count = 1 AndAlso cboInventoryCriteriaFld(0).Text = "Vendor Code" Then
                QBPOSGetVal(pItemInventoryRet.VendorCode, myVendorCode, True, False)
                If Not IsItemEligibleGeneric(myVendorCode, txtInventoryCriteriaVal(0).Text, myOp, pOutReason) Then
                    GoTo L1
                End If
            End If
            IsItemFlaggedForWebUpdateByItem = True
        End If
L1:
        fnDebug("Is Item Flagged For Web Update Before Interfaces exit " & IsItemFlaggedForWebUpdateByItem & " " & pOutReason & " Item=" & myItem & " ItemNo=" & myItemNo & " Cv=" & pCustFldVal & " Op=" & myOp & " Vendor Code=" & myVendorCode,
                5, False, True, True, False, False, 100000, 10000000L)

        Exit Function

L2:
        ' Errors 438 and -2147220725 resume at the next statement, skipping the failing line. In
        ' testing mode, Stop breaks first; if the error is not one of those two, Resume retries
        ' the failing line. Any other error shows a Yes/No/Cancel dialog, and Cancel is noted on
        ' lblMsg. Resume L1 then logs and exits with whatever result was already set.
        Ern = Err.Number : Erd = Err.Description
        Msg = "Is Item Flagged for Web Update Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            If Ern = 438 Or Ern = -2147220725 Then Resume Next 'and embed breakpoint OLV.modify 438=10/18/17 sub or string not set -2147220725=BwUPD5 ?
            Resume
        End If
        If Ern = 438 Or Ern = -2147220725 Then Resume Next 'and embed breakpoint OLV.modify 438=10/18/17

        DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel,
            MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        If retB = MsgBoxResult.Cancel Then lblMsg.Text = "Canceled (UpIIFFWU001533)"
        Resume L1
    End Function
    ''' <summary>
    ''' Returns True when no exclusion list is loaded or the upper-cased code is absent from it.
    ''' With "APPAREL" listed, both "apparel" and "APPAREL" are excluded.
    ''' </summary>
    Private Function IsItemEligibleByDept(ByVal pDeptCode As String, Optional ByRef pOutReason As String = "") As Boolean
        'return true if item department code is not on exlude list
        If DepartmentCodesToIgnoreAR Is Nothing Then Return True
        Return Not DepartmentCodesToIgnoreAR.Contains(pDeptCode.ToUpper)
    End Function
End Class
