' Reads store quantities for an inventory item in a multi-store point-of-sale setup and turns them
' into the figures an upload uses. MSPopulate parses the company query response held in
' ResponseMsgSetCompanyXML into two collections of store names and codes, keyed by store number.
' MSGetStoresQuantities fills the module-level per-store on-hand, on-order, customer-order and
' pending arrays for one item. MSGetSitesAndQtyForItem then reads one store's slot from those
' arrays, so it must follow a MSGetStoresQuantities call for the same item. MSExcludeQtySub works
' from the item's own fields and the exclude check boxes on FormStoresAdvanced, splitting
' quantities into excluded and not-excluded totals and recording them in the item-change arrays.
Imports System.Xml

Imports Interop.qbposfc4



Module QBPOSMultiStore

    ''' <summary>
    ''' Must be True for MSExcludeQtySub to compute anything; when False that function only records
    ''' the item-change figures and returns False.
    ''' </summary>
    Public IsQBPOSMultiStore As Boolean

    Public IsDoingMSSites As Boolean
    Public ThisStoreNumber As Integer
    Public ThisStoreCode As String

    ''' <summary>
    ''' Each MSGetStoresQuantities call rebuilds these per-store arrays with ReDim, so they hold the
    ''' most recently read item. Index 0 is store 1, and MSGetSitesAndQtyForItem reads them at store
    ''' number minus one.
    ''' </summary>
    Public QtyOnHandByStoreDblAR() As Double
    Public QtyOnOrderDBLAR() As Double
    Public QtyOnCustomerOrderDBLAR() As Double
    Public QtyOnPendingDBLAR() As Double
    ''' <summary>
    ''' Number of on-hand slots MSGetStoresQuantities filled for the last item: 10, or 20 when
    ''' thisPV is 9 or more.
    ''' </summary>
    Public StorePtr As Integer

    ''' <summary>
    ''' Visual Basic bounds are upper indexes, so arrays sized with this value have StoresMaxEn + 1
    ''' elements (0 to 20). The last slot is never filled from an OnHandStore field.
    ''' </summary>
    Public Const StoresMaxEn = 20 ' Max stores in POS release 8 =10 15=15 9&10 = 20

    ''' <summary>
    ''' Both collections are keyed by the StoreNumber text from the company XML, so lookups use the
    ''' store number as a string key. A repeated store number makes Add raise an error.
    ''' </summary>
    Public POSMSNameCol As Collection ' POS Store Name by Store ID Number
    Public POSMSCodeCol As Collection ' POS Store Code

    ''' <summary>
    ''' MSPopulate reads this response, so it must be set before MSPopulate is called.
    ''' </summary>
    Public ResponseMsgSetCompanyXML As String = ""
    ''' <summary>
    ''' Rebuilds the store name and code collections from ResponseMsgSetCompanyXML and returns True
    ''' on success. Any failure, such as unparsable XML or a duplicate store number, goes to L1. L1
    ''' fills pOutReason, shows the critical dialog and returns False, keeping whatever entries were
    ''' added before the failure.
    ''' </summary>
    Public Function MSPopulate(Optional ByRef pOutReason As String = "") As Boolean

        Dim i As Integer
        Dim j As Integer
        Dim StoreNo As String = ""
        On Error GoTo L1

        ' Existing collections are cleared rather than replaced, so every holder of the same
        ' Collection objects sees the new contents.
        If POSMSNameCol IsNot Nothing Then
            POSMSNameCol.Clear()
        Else
            POSMSNameCol = New Collection
        End If
        If POSMSCodeCol IsNot Nothing Then
            POSMSCodeCol.Clear()
        Else
            POSMSCodeCol = New Collection

        End If

        Dim xmldoc As New XmlDocument
        xmldoc.LoadXml(ResponseMsgSetCompanyXML)
        Dim xmlnode As XmlNode
        ' Only the first Store element is selected; the rest are reached through NextSibling. If
        ' there is none, the loop is skipped and the function returns True with empty collections.
        xmlnode = xmldoc.SelectSingleNode("QBPOSXML/QBPOSXMLMsgsRs/CompanyQueryRs/CompanyRet/Store")
        i = -1
        While xmlnode IsNot Nothing
            i = i + 1
            StoreNo = XMLGetObjText(xmlnode("StoreNumber"), True, True)

            ' Name and code go in under the same key, so the two collections stay aligned by store
            ' number.
            POSMSNameCol.Add(XMLGetObjText(xmlnode("StoreName"), True, True), StoreNo)
            POSMSCodeCol.Add(XMLGetObjText(xmlnode("StoreCode"), True, True), StoreNo)
            xmlnode = xmlnode.NextSibling
            ' Walking stops at the first sibling that is not a Store element, so Store elements
            ' must be contiguous; any that follow another element are not read.
            If xmlnode IsNot Nothing Then
                If xmlnode.Name <> "Store" Then Exit While
            End If
        End While
        MSPopulate = True
L0:
        Exit Function

L1:
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "MS Populate Err=" & Ern & " " & Erd
        ' In testing mode execution halts and Resume retries the failing statement.
        If MyTesting = True Then Stop : Resume
        DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & vbTab & vbTab & pOutReason, _
                         "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, _
                         False, False, True, MsgBoxResult.Ok, True, Nothing)
        ' Resuming at L0 exits with the function value still False.
        Resume L0
    End Function
    ''' <summary>
    ''' For one item, computes four totals. pOutQtyExcl is the quantity in stores whose exclude box
    ''' is set, and pOutQtyAvailNotExcludedDbl is the available quantity in the other stores.
    ''' pOutQtyOnHandDbl is the all-store on-hand total, and pOutQtyLessDbl is on hand less customer
    ''' and pending orders over the availability list. Every path, errors included, ends at L1,
    ''' which writes the item-change arrays at ThisStoreNdx and pItemChangedPtr. Returns True only
    ''' when the complement loop completes.
    ''' </summary>
    Public Function MSExcludeQtySub(ByVal pItemRet As IItemInventoryRet, _
                                    ByRef pOutQtyExcl As Double, _
                                    ByVal pItemChangedPtr As Integer, _
                                    Optional ByRef pOutQtyOnHandDbl As Double = 0.0, _
                                    Optional ByRef pOutQtyLessDbl As Double = 0.0, _
                                    Optional ByRef pOutQtyOnHNotExcludedDbl As Double = 0.0, _
                                    Optional ByRef pOutQtyAvailNotExcludedDbl As Double = 0.0, _
                                    Optional ByRef pOutReason As String = "") As Boolean

        Dim NdxRel0 As Integer = 0
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim CtlName As String = ""
        Dim t As String = ""
        Dim ItemNo As String = ""
        Dim ItemIDstr As String = ""
        Dim QtyOH As String = ""
        Dim Store1St As String = ""
        Dim Store1st01 As String = ""
        Dim This01st As String = ""
        Dim This01stName As String = ""
        Dim StoreNo As Integer = 0
        Dim StoreNoStr As String = ""
        Dim RetStoreNo As Integer = 0
        Dim myRet As IAvailableQtyList
        Dim AvailStore As IAvailableQty
        Dim POSQtyAvail As Integer = 0
        Dim MyStoreNumber As Integer = -9

        On Error GoTo L2
        ' retB is cleared so the Cancel test in the error handler does not react to a value left
        ' from an earlier call.
        retB = 0
        pOutReason = ""
        ' Outputs are zeroed first because they are built up by running sums and are also read at
        ' L1 on early exits.
        pOutQtyExcl = 0
        pOutQtyLessDbl = 0
        pOutQtyOnHandDbl = 0
        pOutQtyOnHNotExcludedDbl = 0
        pOutQtyAvailNotExcludedDbl = 0

        Dim MyQtyOnHForThisStore As Double = 0
        Dim MyStorePtr As Integer = 0
        Dim TheFoundOne As String = ""
        Dim FoundIt As Boolean
        Dim MyCOQty As Double
        Dim MyPendingQty As Double
        Dim MyONOQty As Double

        If IsQBPOSMultiStore = False Then
            pOutReason = "Not MS "
            ' Leaving through L1 still records this item's not-excluded figure, which is 0 here.
            GoTo L1
        End If

        ' look for exclude quantity by store
        Dim MCL As New List(Of CheckBox)
        Dim MCA() As Control
        Dim MyCheckBoxes() As CheckBox
        ' Collects the exclude check boxes for the current store group in index order. Boxes that
        ' are not found are skipped, so a box's position in MCL, not the digit in its name,
        ' becomes the store number tested below. For example, if boxes 0, 2 and 3 are found, they
        ' are treated as stores 1, 2 and 3.
        For i = 0 To StoresMaxEn - 1
            CtlName = "_chkUploadMultiStoreExclude" & i & "_" & ThisStoreNdx
            MCA = FormStoresAdvanced.grpUploadMultiStore(ThisStoreNdx).Controls.Find(CtlName, True)
            If MCA IsNot Nothing Then
                If MCA.Length > 0 Then
                    MCL.Add(MCA(0))
                End If
            End If
        Next

        fnDebug("MS Excluded Qty Sub Entered AllowNeg=" & _
                FormSettingsBase.chkUploadDontAllowNeg.Checked & _
                " POs=" & FormWebUpload.chkAvaiPlusPOs.Checked & _
                "  AvaiPlusPOs=" & FormWebUpload.chkAvaiPlusPOs.Checked, _
                5, False, True, True, False, False, 100000, 10000000)
        i = StoresMaxEn
        ' Five parallel 21-slot arrays. oh holds on hand per store field, with index 0 for store
        ' 1, while ohx, ohxi, ohxo and ohxp are indexed by availability-list position.
        Dim oh(i) As Double
        Dim ohx(i) As Double
        Dim ohxi(i) As Double
        Dim ohxo(i) As Double
        Dim ohxp(i) As Double

        ' When StoreList is Nothing the whole calculation is skipped and control falls through to
        ' L1, returning False with an empty pOutReason.
        If StoreList IsNot Nothing Then ' if not release 8
        ' Stores 1 to 5 are always read; stores 6 to 20 are read only when thisPV is 9 or more,
        ' otherwise their slots stay 0.
        i = 0
        QBPOSGetVal(pItemRet.OnHandStore01, oh(i), False, False)
        i = i + 1
        QBPOSGetVal(pItemRet.OnHandStore02, oh(i), False, False)
        i = i + 1
        QBPOSGetVal(pItemRet.OnHandStore03, oh(i), False, False)
        i = i + 1
        QBPOSGetVal(pItemRet.OnHandStore04, oh(i), False, False)
        i = i + 1
        QBPOSGetVal(pItemRet.OnHandStore05, oh(i), False, False)
        i = i + 1
        If (thisPV >= 9) Then
            QBPOSGetVal(pItemRet.OnHandStore06, oh(i), False, False)
            i = i + 1
            QBPOSGetVal(pItemRet.OnHandStore07, oh(i), False, False)
            i = i + 1
            QBPOSGetVal(pItemRet.OnHandStore08, oh(i), False, False)
            i = i + 1
            QBPOSGetVal(pItemRet.OnHandStore09, oh(i), False, False)
            i = i + 1
            QBPOSGetVal(pItemRet.OnHandStore10, oh(i), False, False)
            i = i + 1
            QBPOSGetVal(pItemRet.OnHandStore11, oh(i), False, False)
            i = i + 1
            QBPOSGetVal(pItemRet.OnHandStore12, oh(i), False, False)
            i = i + 1
            QBPOSGetVal(pItemRet.OnHandStore13, oh(i), False, False)
            i = i + 1
            QBPOSGetVal(pItemRet.OnHandStore14, oh(i), False, False)
            i = i + 1
            QBPOSGetVal(pItemRet.OnHandStore15, oh(i), False, False)
            i = i + 1
            QBPOSGetVal(pItemRet.OnHandStore16, oh(i), False, False)
            i = i + 1
            QBPOSGetVal(pItemRet.OnHandStore17, oh(i), False, False)
            i = i + 1
            QBPOSGetVal(pItemRet.OnHandStore18, oh(i), False, False)
            i = i + 1
            QBPOSGetVal(pItemRet.OnHandStore19, oh(i), False, False)
            i = i + 1
            QBPOSGetVal(pItemRet.OnHandStore20, oh(i), False, False)
            i = i + 1

        End If
        Store1st01 = vbCrLf
        For i = 0 To oh.Length - 1
            Store1st01 = Store1st01 & "i=" & i & " " & oh(i) & vbCrLf
        Next

        fnDebug("MS Exclude Qty Sub My Interfaces Qty on hand " & CtlName, _
                5, False, True, True, False, False, 100000, 10000000)

        ' The on-hand total sums all 21 slots, so it covers every store read above, whether
        ' excluded or not.
        For i = 0 To oh.Length - 1
            pOutQtyOnHandDbl = pOutQtyOnHandDbl + oh(i)
        Next
        StoreNo = 0
        myRet = pItemRet.AvailableQtyList


        ' Without an availability list there are no per-store order figures, so the function
        ' leaves through L1 with only the on-hand total filled.
        If myRet Is Nothing Then
            pOutReason = "Availableqtylist is nothing "
            GoTo L1
        End If
        Dim ThisStoreNo As Integer = 0

        ' search excl store ptr down the currently active store availability list
        For Each CHK In MCL
            ' ThisStoreNo is the 1-based position of the box in MCL and is matched against
            ' StoreNumber values from the availability list.
            ThisStoreNo += 1
            MyStoreNumber = -11
            ' A box excludes its store only when it is both checked and enabled; otherwise the
            ' store goes to the not-excluded branch.
            If CHK.Checked = True AndAlso CHK.Enabled = True Then ' must be enabled
                ' looking for store using rel 1 idol numbering
                ' if they have active it is excluded
                If FormStoresAdvanced.chkUploadMultiStoreExclQOH(ThisStoreNdx).Checked = True Then
                    If oh(ThisStoreNo - 1) > 0 Then
                        pOutQtyExcl = pOutQtyExcl + oh(ThisStoreNo - 1)
                    End If
                Else
                    FoundIt = False
                    For NdxRel0 = 0 To myRet.Count - 1
                        AvailStore = myRet.GetAt(NdxRel0)
                        'check this avail store vs all-store-cb-ptr
                        'if they match then do we exclude it qty on hand qty on pending or qty on order
                        RetStoreNo = AvailStore.StoreNumber.GetValue
                        If NdxRel0 + 1 <> RetStoreNo Then
                            i = i
                        End If
                        ItemNo = pItemRet.ItemNumber.GetValue
                        ' StoreList is read at the same position as the availability entry, and
                        ' only for the log line.
                        QBPOSGetVal(StoreList.GetAt(NdxRel0).StoreName, StoreNoStr, False, False)
                        fnDebug("MS Exclude Qty sub checking for item=" & ItemNo & _
                                " QBPOS Avail store ptr (rel0)=" & NdxRel0 & " avail store #=" & RetStoreNo & _
                                " looking for=" & ThisStoreNo & _
                                " StoreName=" & StoreNoStr & _
                                " StoreNo=" & StoreList.GetAt(NdxRel0).StoreNumber.GetValue, _
                                8, False, True, True, False, False, 100000, 10000000)

                        ohxi(NdxRel0) = _
                            ohxi(NdxRel0) + AvailStore.QuantityOnCustomerOrder.GetValue
                        ohxo(NdxRel0) = _
                            ohxo(NdxRel0) + AvailStore.QuantityOnPendingOrder.GetValue
                        ohx(NdxRel0) = _
                            ohx(NdxRel0) + AvailStore.QuantityOnOrder.GetValue

                        ' Excluded availability is on hand minus customer orders minus pending
                        ' orders, plus on order when chkAvaiPlusPOs is checked; for example 10 - 3
                        ' - 2 + 4 = 9. When purchase orders are not added, MyONOQty keeps -1919.19
                        ' for the log.
                        If RetStoreNo = ThisStoreNo Then
                            D2 = 0
                            FoundIt = True
                            MyStoreNumber = NdxRel0
                            MyCOQty = AvailStore.QuantityOnCustomerOrder.GetValue
                            MyPendingQty = AvailStore.QuantityOnPendingOrder.GetValue
                            D2 = oh(ThisStoreNo - 1)
                            D2 = D2 - MyCOQty
                            D2 = D2 - MyPendingQty
                            MyONOQty = -1919.19
                            If FormWebUpload.chkAvaiPlusPOs.Checked = True Then
                                MyONOQty = AvailStore.QuantityOnOrder.GetValue
                                D2 = D2 + MyONOQty

                            End If
                            ' A negative result is added only when chkUploadDontAllowNeg is
                            ' unchecked. With it checked, oh = 1 and 3 on customer order give -2,
                            ' which is dropped instead of reducing pOutQtyExcl.
                            If D2 >= 0 OrElse FormSettingsBase.chkUploadDontAllowNeg.Checked = False Then
                                pOutQtyExcl = pOutQtyExcl + D2
                            ElseIf D2 < 0 AndAlso FormSettingsBase.chkUploadDontAllowNeg.Checked = False Then
                                pOutQtyExcl = pOutQtyExcl + D2
                            End If
                            fnDebug("MS Exclude Qty sub item store found store (rel0)=" & NdxRel0 & _
                                    " running excluded qty=" & pOutQtyExcl & _
                                    " COQty=" & MyCOQty & _
                                    " PendingQty=" & MyPendingQty & _
                                    " POQty=" & MyONOQty & _
                                    " QtyOhHand=" & oh(ThisStoreNo - 1) & _
                                    " Avail=" & D2, _
                                    5, False, True, True, False, False, 100000, 10000000)
                        Else
                            fnDebug("MS Exclude  my store not the store (rel0)=" & NdxRel0 & " This No=" & RetStoreNo, _
                                    5, False, True, True, False, False, 100000, 10000000)
                        End If
                    Next

                    ' Every checked, enabled box must match a store in the availability list.
                    ' Otherwise the remaining boxes are not processed and the function ends
                    ' through L1 returning False, with pOutQtyExcl holding only what was added so
                    ' far.
                    If Not FoundIt Then
                        pOutReason = "QBPOS Store number not found in avail list " & _
                            "store no=" & ThisStoreNo
                        GoTo L1
                    End If
                End If
            Else  ' cb not checked
                ' Not-excluded stores get the same walk, but the result goes to
                ' pOutQtyAvailNotExcludedDbl and a missing match is not an error.
                For NdxRel0 = 0 To myRet.Count - 1
                    AvailStore = myRet.GetAt(NdxRel0)
                    'check this avail store vs all-store-cb-ptr
                    'if they match then remember by store number
                    'of items on hand value for the complement option
                    RetStoreNo = AvailStore.StoreNumber.GetValue
                    If NdxRel0 + 1 <> RetStoreNo Then
                        i = i
                    End If
                    ItemNo = pItemRet.ItemNumber.GetValue
                    QBPOSGetVal(StoreList.GetAt(NdxRel0).StoreName, StoreNoStr, False, False)
                    fnDebug("MS Exclude Qty sub checking NOT EXCLUDED for item=" & ItemNo & _
                            " QBPOS Avail store ptr (rel0)=" & NdxRel0 & " avail store #=" & RetStoreNo & _
                            " looking for=" & ThisStoreNo & _
                            " StoreName=" & StoreNoStr & _
                            " StoreNo=" & StoreList.GetAt(NdxRel0).StoreNumber.GetValue, _
                            8, False, True, True, False, False, 100000, 10000000)

                    ohxi(NdxRel0) = _
                        ohxi(NdxRel0) + AvailStore.QuantityOnCustomerOrder.GetValue
                    ohxo(NdxRel0) = _
                        ohxo(NdxRel0) + AvailStore.QuantityOnPendingOrder.GetValue
                    ohx(NdxRel0) = _
                        ohx(NdxRel0) + AvailStore.QuantityOnOrder.GetValue

                    If RetStoreNo = ThisStoreNo Then
                        ohxp(NdxRel0) = oh(NdxRel0)
                        MyStoreNumber = NdxRel0
                        MyCOQty = AvailStore.QuantityOnCustomerOrder.GetValue
                        MyPendingQty = AvailStore.QuantityOnPendingOrder.GetValue
                        ' Here D2 never includes the on-order quantity, even when chkAvaiPlusPOs
                        ' is checked; L1 adds the all-store on-order total separately.
                        D2 = oh(ThisStoreNo - 1)
                        D2 = D2 - MyCOQty
                        D2 = D2 - MyPendingQty
                        MyONOQty = -1919.19
                        If FormWebUpload.chkAvaiPlusPOs.Checked = True Then
                            MyONOQty = AvailStore.QuantityOnOrder.GetValue
                        End If
                        ' The negative rule matches the excluded branch: with
                        ' chkUploadDontAllowNeg checked, a negative availability is left out of
                        ' the sum.
                        If D2 >= 0 OrElse FormSettingsBase.chkUploadDontAllowNeg.Checked = False Then
                            pOutQtyAvailNotExcludedDbl = pOutQtyAvailNotExcludedDbl + D2
                        ElseIf D2 < 0 AndAlso FormSettingsBase.chkUploadDontAllowNeg.Checked = False Then
                            pOutQtyAvailNotExcludedDbl = pOutQtyAvailNotExcludedDbl + D2
                        End If
                        fnDebug("MS Exclude Qty sub item store NOT excluded found store (rel0)=" & NdxRel0 & _
                                " running not excluded qty=" & oh(NdxRel0) & _
                                " COQty=" & MyCOQty & _
                                " PendingQty=" & MyPendingQty & _
                                " POQty=" & MyONOQty & _
                                " QtyOhHand=" & oh(ThisStoreNo - 1) & _
                                " Avail=" & D2, _
                                5, False, True, True, False, False, 100000, 10000000)
                    Else
                        fnDebug("MS Exclude  my store not the store (rel0)=" & NdxRel0 & " This No=" & RetStoreNo, _
                                8, False, True, True, False, False, 100000, 10000000)
                    End If
                Next
            End If ' if the cb is checked 
        Next

        ' complement option for # items on hand not excluded
        MyCOQty = 0
        MyPendingQty = 0
        MyONOQty = 0

        ' After the order totals are reset, this pass sums customer, pending and on-order
        ' quantities over every availability entry, regardless of the check boxes.
        For NdxRel0 = 0 To myRet.Count - 1
            AvailStore = myRet.GetAt(NdxRel0)
            StoreNo = AvailStore.StoreNumber.GetValue

            CtlName = "OnHandStore" & Format(StoreNo, "0#")
            MyStoreNumber = NdxRel0

            D1 = AvailStore.QuantityOnCustomerOrder.GetValue
            MyCOQty = MyCOQty + D1
            D2 = AvailStore.QuantityOnPendingOrder.GetValue
            MyPendingQty = MyPendingQty + D2
            D3 = AvailStore.QuantityOnOrder.GetValue
            MyONOQty = MyONOQty + D3

            ' Here oh is indexed by the entry's StoreNumber rather than its list position, so a
            ' store number outside 1 to 21 raises an index error and goes to L2. pOutQtyLessDbl
            ' sums on hand less customer and pending orders with no clamp; stores with (5, 1, 0)
            ' and (2, 0, 4) give 4 + -2 = 2.
            D5 = oh(StoreNo - 1)
            D5 = D5 - D1
            D5 = D5 - D2

            pOutQtyLessDbl = pOutQtyLessDbl + _
                D5

        Next

        MSExcludeQtySub = True
        End If

L1:
        ' is the excl qty really neg
        t = ""
        ' t only annotates the exit log; a negative pOutQtyExcl is returned unchanged.
        If pOutQtyExcl < 0 Then
            t = " Changing neg excl qty of " & pOutQtyExcl
        End If
        ' This slot gets the item's overall QuantityOnHand, not any of the per-store sums computed
        ' above.
        ItemChangeQtyOhAllStoresAR(ThisStoreNdx) = pItemRet.QuantityOnHand.GetValue
        ' ReDim Preserve can resize only the last dimension, so the item pointer is the second
        ' index. The array grows to 50 columns past pItemChangedPtr, so with 100 columns and
        ' pointer 100 the new upper bound is 150.
        If pItemChangedPtr >= ItemChangeQtyAvailAllStoresAR.GetLength(1) Then
            ReDim Preserve ItemChangeQtyAvailAllStoresAR(ItemChangeQtyAvailAllStoresAR.GetLength(0) - 1, pItemChangedPtr + 50)
        End If
        ItemChangeQtyAvailAllStoresAR(ThisStoreNdx, pItemChangedPtr) = pOutQtyAvailNotExcludedDbl
        ' On the normal path MyONOQty is the all-store on-order total from the complement loop.
        ' With chkAvaiPlusPOs checked, the stored figure is therefore not-excluded availability
        ' plus every store's purchase orders.
        If FormWebUpload.chkAvaiPlusPOs.Checked Then
            ItemChangeQtyAvailAllStoresAR(ThisStoreNdx, pItemChangedPtr) += MyONOQty

        End If
        If MyTesting = True Then
            ' The Static flag keeps its value across calls, so testing mode stops only on the
            ' first call.
            Static zz As Boolean
            If zz = False Then
                Stop
                zz = True
            End If
        End If

        ItemNo = pItemRet.ItemNumber.GetValue
        fnDebug("MS Exclude Qty Sub Exit " & MSExcludeQtySub & " " & pOutReason & _
                " qty=" & pOutQtyExcl & _
                " ItemNo=" & ItemNo & t, _
                5, False, True, True, False, False, 100000, 10000000)
        Exit Function

L2:
        Ern = Err.Number
        Erd = Err.Description

        Msg = ("MS Exclude Qty Sub Err=" & Ern & " " & _
                     Erd & " " & WhereAT & vbCrLf & "doing " & TheItemName)
        If MyTesting = True Then Stop : Resume
        ' Error 438 (object does not support the property or method) and the other listed number
        ' skip the failing statement and continue, leaving its target at its earlier value.
        If Ern = 438 Or Ern = -2147220725 Then Resume Next
        pOutReason = Msg
        DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", _
                                   MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, _
                                   MsgBoxResult.Ok, True, Nothing)
        If retB = MsgBoxResult.Cancel Then
            FormWebUpload.lblMsg.Text = "Canceled (UpCUF00313Z)"
        End If
        ' Errors resume at L1, so the item-change arrays are still written and the function
        ' returns False.
        Resume L1
    End Function

    ''' <summary>
    ''' Copies one store's four quantities from the module arrays filled by the last
    ''' MSGetStoresQuantities call. pPOSStoreNo is a 1-based store number passed as text.
    ''' </summary>
    Public Function MSGetSitesAndQtyForItem(ByVal pPOSStoreNo As String, _
                                            ByVal pPOSStoreName As String, _
                                            ByVal pPOSStoreCode As String, _
                                            ByVal ItemInventoryRet As IItemInventoryRet, _
                                            ByRef pOutQtyOnHandDbl As Double, _
                                            ByRef pOutQtyOnOrderDbl As Double, _
                                            ByRef pOutQtyOCustomerOrderDbl As Double, _
                                            ByRef pOutOnPendingOrderDbl As Double, _
                                               Optional ByVal pItemChangedPtr As Integer = -4, _
                                               Optional ByVal pListId As String = "", _
                                               Optional ByRef pOutReason As String = "") As Boolean

        Dim ThisCloneID As String = ""
        Dim ThisTimeCreate As String = ""
        Dim MyTestName As String = ""
        On Error GoTo L1

        pOutReason = ""
        retB = 0
        pOutQtyOnHandDbl = 0
        pOutQtyOnOrderDbl = 0
        pOutQtyOCustomerOrderDbl = 0
        pOutOnPendingOrderDbl = 0

        fnDebug("MS Get Sites And Qty For Item Entered POSStoreName=" & pPOSStoreName & _
                " POSStoreCode=" & pPOSStoreCode & _
                " POSStoreNo=" & pPOSStoreNo, _
                5, False, True, True, False, False, 100000, 10000000)
        ' The string is compared numerically, and a negative number returns False with all outputs
        ' 0. Zero passes this check but gives index -1 and an error.
        If pPOSStoreNo < 0 Then
            pOutReason = "POSStoreNo < 0 " & pPOSStoreNo
            GoTo L0

        End If
        pOutQtyOnHandDbl = QtyOnHandByStoreDblAR(CInt(pPOSStoreNo) - 1)
        pOutQtyOnOrderDbl = QtyOnOrderDBLAR(CInt(pPOSStoreNo) - 1)
        pOutQtyOCustomerOrderDbl = QtyOnCustomerOrderDBLAR(CInt(pPOSStoreNo) - 1)
        pOutOnPendingOrderDbl = QtyOnPendingDBLAR(CInt(pPOSStoreNo) - 1)
        MSGetSitesAndQtyForItem = True
L0:
        fnDebug("MS Get Sites And Qty For Item Exit " & MSGetSitesAndQtyForItem & _
                " " & pOutReason, _
                5, False, True, True, False, False, 100000, 10000000)
        Exit Function

L1:
        Ern = Err.Number
        Erd = Err.Description

        Msg = ("MS Get Sites And Qty For Item Err=" & Ern & " " & _
                     Erd & " " & WhereAT & vbCrLf & "doing " & TheItemName)
        ' In testing mode the function stops and returns False directly, skipping the exit log.
        If MyTesting = True Then Stop : Return False
        ' These two error numbers resume at the next statement. A failed copy then leaves that
        ' output at 0, and the function can still return True.
        If Ern = 438 Or Ern = -2147220725 Then Resume Next
        pOutReason = Msg
        DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", _
                                   MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, _
                                   MsgBoxResult.Ok, True, Nothing)
        If retB = MsgBoxResult.Cancel Then
            FormWebUpload.lblMsg.Text = "Canceled (UpCUF00313Z)"
        End If
        Resume L0
    End Function
    ''' <summary>
    ''' Loads one item's per-store on-hand and order quantities into the module arrays read by
    ''' MSGetSitesAndQtyForItem. Returns False only when the item is Nothing or an error is handled.
    ''' </summary>
    Public Function MSGetStoresQuantities(ByRef pItemInventoryRet As IItemInventoryRet, _
                                          Optional ByRef pOutReason As String = "") As Boolean

        Dim ItemNumber As Integer ' for debug formatting
        Dim Desc1 As String, ALU As String
        Dim i As Integer
        Dim ItemNo As String = ""
        On Error GoTo L1
        pOutReason = ""
        Dim myRet As IAvailableQtyList
        Dim AvailStore As IAvailableQty
        Dim NoStores As Integer
        fnDebug("MS Get Stores Quantities Entered ", _
                5, False, True, True, False, False, 100000, 10000000)
        If pItemInventoryRet Is Nothing Then
            pOutReason = "Item Ret is nothing "
            GoTo L0
        End If

        Desc1 = ""
        QBPOSGetVal(pItemInventoryRet.Desc1, Desc1, False, False)
        ALU = ""
        QBPOSGetVal(pItemInventoryRet.ALU, ALU, False, False)

        ItemNumber = pItemInventoryRet.ItemNumber.GetValue

        ' ReDim without Preserve gives fresh zeroed 21-slot arrays on each call, so values from
        ' the previous item never remain in unread slots.
        ReDim QtyOnHandByStoreDblAR(StoresMaxEn)
        ReDim QtyOnCustomerOrderDBLAR(StoresMaxEn)
        ReDim QtyOnOrderDBLAR(StoresMaxEn)
        ReDim QtyOnPendingDBLAR(StoresMaxEn)
        ' Stores 1 to 10 are always read; stores 11 to 20 only when thisPV is 9 or more. StorePtr
        ' ends as the count of slots read.
        StorePtr = 0
        QBPOSGetVal(pItemInventoryRet.OnHandStore01, QtyOnHandByStoreDblAR(StorePtr), False, False)
        StorePtr = StorePtr + 1
        QBPOSGetVal(pItemInventoryRet.OnHandStore02, QtyOnHandByStoreDblAR(StorePtr), False, False)
        StorePtr = StorePtr + 1
        QBPOSGetVal(pItemInventoryRet.OnHandStore03, QtyOnHandByStoreDblAR(StorePtr), False, False)
        StorePtr = StorePtr + 1
        QBPOSGetVal(pItemInventoryRet.OnHandStore04, QtyOnHandByStoreDblAR(StorePtr), False, False)
        StorePtr = StorePtr + 1
        QBPOSGetVal(pItemInventoryRet.OnHandStore05, QtyOnHandByStoreDblAR(StorePtr), False, False)
        StorePtr = StorePtr + 1
        QBPOSGetVal(pItemInventoryRet.OnHandStore06, QtyOnHandByStoreDblAR(StorePtr), False, False)
        StorePtr = StorePtr + 1
        QBPOSGetVal(pItemInventoryRet.OnHandStore07, QtyOnHandByStoreDblAR(StorePtr), False, False)
        StorePtr = StorePtr + 1
        QBPOSGetVal(pItemInventoryRet.OnHandStore08, QtyOnHandByStoreDblAR(StorePtr), False, False)
        StorePtr = StorePtr + 1
        QBPOSGetVal(pItemInventoryRet.OnHandStore09, QtyOnHandByStoreDblAR(StorePtr), False, False)
        StorePtr = StorePtr + 1
        QBPOSGetVal(pItemInventoryRet.OnHandStore10, QtyOnHandByStoreDblAR(StorePtr), False, False)
        StorePtr = StorePtr + 1
        If thisPV >= 9 Then
            QBPOSGetVal(pItemInventoryRet.OnHandStore11, QtyOnHandByStoreDblAR(StorePtr), False, False)
            StorePtr = StorePtr + 1
            QBPOSGetVal(pItemInventoryRet.OnHandStore12, QtyOnHandByStoreDblAR(StorePtr), False, False)
            StorePtr = StorePtr + 1
            QBPOSGetVal(pItemInventoryRet.OnHandStore13, QtyOnHandByStoreDblAR(StorePtr), False, False)
            StorePtr = StorePtr + 1
            QBPOSGetVal(pItemInventoryRet.OnHandStore14, QtyOnHandByStoreDblAR(StorePtr), False, False)
            StorePtr = StorePtr + 1
            QBPOSGetVal(pItemInventoryRet.OnHandStore15, QtyOnHandByStoreDblAR(StorePtr), False, False)
            StorePtr = StorePtr + 1
            QBPOSGetVal(pItemInventoryRet.OnHandStore16, QtyOnHandByStoreDblAR(StorePtr), False, False)
            StorePtr = StorePtr + 1
            QBPOSGetVal(pItemInventoryRet.OnHandStore17, QtyOnHandByStoreDblAR(StorePtr), False, False)
            StorePtr = StorePtr + 1
            QBPOSGetVal(pItemInventoryRet.OnHandStore18, QtyOnHandByStoreDblAR(StorePtr), False, False)
            StorePtr = StorePtr + 1
            QBPOSGetVal(pItemInventoryRet.OnHandStore19, QtyOnHandByStoreDblAR(StorePtr), False, False)
            StorePtr = StorePtr + 1
            QBPOSGetVal(pItemInventoryRet.OnHandStore20, QtyOnHandByStoreDblAR(StorePtr), False, False)
            StorePtr = StorePtr + 1
        End If
        StorePtr = StorePtr


        myRet = pItemInventoryRet.AvailableQtyList
        ' NoStores is the last list index to read. It starts at 9 (ten entries) and becomes Count
        ' - 1 when thisPV is 9 or more or the list is shorter. With thisPV 8, 15 entries read 0 to
        ' 9 and 4 entries read 0 to 3; with thisPV 10, 15 entries read 0 to 14. An empty list
        ' gives -1 and no iterations.
        NoStores = 9
        If myRet IsNot Nothing AndAlso (thisPV >= 9 OrElse myRet.Count - 1 < NoStores) Then
            NoStores = myRet.Count - 1
        End If
        ' A missing availability list is not an error: the order arrays stay 0 and the function
        ' still returns True.
        If myRet IsNot Nothing = True Then
            For i = 0 To NoStores
                AvailStore = myRet.GetAt(i)
                ' Order arrays are filled by list position and on hand by store field. Both line
                ' up at store number minus one only when entry i belongs to store i + 1. Adding
                ' into the zeroed slots makes each value that entry's own quantity.
                QtyOnCustomerOrderDBLAR(i) = _
                    QtyOnCustomerOrderDBLAR(i) + AvailStore.QuantityOnCustomerOrder.GetValue
                QtyOnOrderDBLAR(i) = _
                    QtyOnOrderDBLAR(i) + AvailStore.QuantityOnOrder.GetValue
                QtyOnPendingDBLAR(i) = _
                    QtyOnPendingDBLAR(i) + AvailStore.QuantityOnPendingOrder.GetValue

            Next
        End If


        MSGetStoresQuantities = True

L0:
        ItemNo = "None"
        ' The log joins all 21 on-hand slots, including those not read for this thisPV.
        If QtyOnHandByStoreDblAR IsNot Nothing = True Then
            ItemNo = " StorePtr=" & StorePtr & " Qty=" & String.Join("/", QtyOnHandByStoreDblAR)
        End If
        fnDebug("MS Get Stores Quantities Exit " & MSGetStoresQuantities & _
                " " & pOutReason & _
                " Item=" & Desc1 & "/" & ALU & "/" & ItemNumber & _
                " QtyOhAR=" & ItemNo, _
                5, False, True, True, False, False, 100000, 10000000)
        Exit Function

L1:
        Ern = Err.Number
        Erd = Err.Description

        Msg = ("MS Get Stores Quantities Err=" & Ern & " " & _
                     Erd & " " & WhereAT & vbCrLf & "doing " & TheItemName)
        ' In testing mode Resume Next continues after the failing statement instead of showing the
        ' dialog.
        If MyTesting = True Then Stop : Resume Next
        If Ern = 438 Or Ern = -2147220725 Then Resume Next
        pOutReason = Msg
        DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", _
                                   MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, _
                                   MsgBoxResult.Ok, True, Nothing)
        If retB = MsgBoxResult.Cancel Then
            FormWebUpload.lblMsg.Text = "Canceled (UpCUF00313Z)"
        End If
        ' Resuming at L0 writes the exit log and returns False; the arrays keep whatever was
        ' filled before the error.
        Resume L0
    End Function
End Module
