Option Strict Off

Imports Interop.qbposfc4

Partial Module QBPOSCommon


    ''' <summary>
    ''' pAddModObj is late-bound, so one routine serves both add and modify requests; a property the
    ''' object lacks raises 438 and only that field is skipped.
    ''' </summary>
    Function DoCommonPurchaseOrderAddModSub(ByRef pAddModObj As Object, pVendorListID As String, Optional ByRef pDate As String = "", Optional ByRef pMemo As String = "", Optional ByRef pPending As String = "", Optional ByRef pTemplate As String = "", Optional ByRef pTemplateListID As String = "", Optional ByRef pToPrint As String = "", Optional ByRef pDueDate As String = "", Optional ByRef pShipMethod As String = "", Optional ByRef pTerms As String = "", Optional ByRef pClass As String = "", Optional ByRef pShipTo As String = "", Optional ByRef pMsg As String = "", Optional pPOStatus As String = "", Optional pBillStore As String = "", Optional pShipStore As String = "", Optional pStatus As String = "Open", Optional ByRef pOutReason As String = "") As Boolean

        On Error GoTo DoCommonPurchaseOrderAddModSub_Error

        ' Cleared first so a caller never reads a stale reason; nothing below assigns it.
        pOutReason = ""

        QBPOSSetVal(pAddModObj.PurchaseOrderStatusDesc, pPOStatus, , , , , True)
        QBPOSSetVal(pAddModObj.TxnDate, pDate, , , , , True)
        QBPOSSetVal(pAddModObj.Instructions, pMemo, , , , , True)
        QBPOSSetVal(pAddModObj.VendorListID, pVendorListID, , , , , True)
        QBPOSSetVal(pAddModObj.StoreNumber, pBillStore, , , , , True)
        QBPOSSetVal(pAddModObj.ShipToStoreNumber, pShipStore, , , , , True)
        QBPOSSetVal(pAddModObj.VendorListID, pVendorListID, , , , , True)
        QBPOSSetVal(pAddModObj.PurchaseOrderStatusDesc, pStatus, , , , , True)
        QBPOSSetVal(pAddModObj.StartShipDate, pDueDate, , , , , True)
        QBPOSSetVal(pAddModObj.TermsNetDays, pTerms, , , , , True)

        DoCommonPurchaseOrderAddModSub = True

        Exit Function

DoCommonPurchaseOrderAddModSub_Error:

        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Common Purchase Order Add Mod Sub Err=" & Ern & " " & Erd

        ' In a single-line If every statement after Then is conditional, so outside testing this
        ' line does nothing; under testing it breaks, then resumes past 438 or retries the failing
        ' statement.
        If MyTesting Then Stop : If Ern = ErrFunctionNotSupported438 Then Resume Next : Resume

        '-2147220725 SE_BADATTRIBUTE        Field not valid based on OrderType.
        If Ern = -2147220725 Or Ern = ErrFunctionNotSupported438 Then Resume Next

        ' Reached only for errors not skipped above.
        DoErrorsNoReturnStd(Msg, , "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel)

    End Function

    Function PurchaseOrderItemAddSub(ByRef pPurchaseOrderAdd As IPurchaseOrderAdd, ByRef pPurchaseOrderItemAdd As IPurchaseOrderItemAdd, pItemListID As String, Optional pDate As String = "", Optional pItem As String = "", Optional pQty As String = "", Optional pCost As String = "", Optional pAmt As String = "", Optional pDesc As String = "", Optional pClass As String = "", Optional pCust As String = "", Optional pUseDoing As Boolean = True) As Boolean

        On Error GoTo PurchaseOrderItemAddSub_Error

        With frmMain

            ' The new line is assigned to the ByRef parameter so the caller keeps a reference to
            ' it, and it must exist before its fields are filled.
            pPurchaseOrderItemAdd = pPurchaseOrderAdd.PurchaseOrderItemAddList.Append()

            ' A False from the field-setting routine is passed straight back.
            If Not DoCommonPurchaseOrderItemAddMod(pPurchaseOrderItemAdd, pItemListID, pQty, pCost, pAmt, pDesc, pClass, pCust) Then
                PurchaseOrderItemAddSub = False
                Exit Function
            End If

        End With

        PurchaseOrderItemAddSub = True

        Exit Function

PurchaseOrderItemAddSub_Error:

        Ern = Err.Number
        Erd = Err.Description
        Msg = "Purchase Order Item Add Sub Err=" & Ern & " " & Erd

        ' Under testing the failed statement is retried after the break; otherwise the error is
        ' shown and the function returns False.
        If MyTesting Then Stop : : Resume

        DoErrorsNoReturnStd(Msg, , "Click YES to continue, NO to terminate")

    End Function

    Function DoCommonPurchaseOrderCopyItem(pFromItemObj As IPurchaseOrderItemRet, ByRef pToItemObj As IPurchaseOrderItemMod, pToModObj As IPurchaseOrderMod, pNewQty As Double) As Boolean

        On Error GoTo DoCommonPurchaseOrderCopyItem_Error

        ' WhereAT tells the handler which phase failed: 438 is skipped only while writing the
        ' modify line, so a missing member on the returned line still reaches the dialog.
        WhereAT = "DCPOCI - Start"

        Dim i As Integer = 0

        ' Indices 0 to 14 hold the fifteen fields in the order read below, and the writing pass
        ' depends on that same order.
        Dim pDetails(150) As String
        QBPOSGetVal(pFromItemObj.ALU, pDetails(i)) : i += 1
        QBPOSGetVal(pFromItemObj.Attribute, pDetails(i)) : i += 1
        QBPOSGetVal(pFromItemObj.Cost, pDetails(i)) : i += 1
        QBPOSGetVal(pFromItemObj.Desc1, pDetails(i)) : i += 1
        QBPOSGetVal(pFromItemObj.ExtendedCost, pDetails(i)) : i += 1
        QBPOSGetVal(pFromItemObj.ItemNumber, pDetails(i)) : i += 1
        QBPOSGetVal(pFromItemObj.ListID, pDetails(i)) : i += 1
        QBPOSGetVal(pFromItemObj.NumberOfBaseUnits, pDetails(i)) : i += 1
        QBPOSGetVal(pFromItemObj.Qty, pDetails(i)) : i += 1
        QBPOSGetVal(pFromItemObj.QtyReceived, pDetails(i)) : i += 1
        QBPOSGetVal(pFromItemObj.Size, pDetails(i)) : i += 1
        QBPOSGetVal(pFromItemObj.TxnLineID, pDetails(i)) : i += 1
        QBPOSGetVal(pFromItemObj.Type, pDetails(i)) : i += 1
        QBPOSGetVal(pFromItemObj.UnitOfMeasure, pDetails(i)) : i += 1
        QBPOSGetVal(pFromItemObj.UPC, pDetails(i)) : i += 1

        pToItemObj = pToModObj.PurchaseOrderItemModList.Append


        ' i restarts at 0 so each write lines up with the value read at the same position.
        i = 0

        WhereAT = "DCPOCI - In Mod"

        QBPOSSetVal(pToItemObj.ALU, pDetails(i), , , , , True) : i += 1
        QBPOSSetVal(pToItemObj.Attribute, pDetails(i), , , , , True) : i += 1
        QBPOSSetVal(pToItemObj.Cost, pDetails(i), , , , , True) : i += 1
        QBPOSSetVal(pToItemObj.Desc1, pDetails(i), , , , , True) : i += 1
        ' Index 4 (ExtendedCost) is stepped over and not written.
        i += 1
        ' Late-bound through CObj so the member is resolved at run time; if the modify line lacks
        ' it, 438 is raised and Resume Next moves on.
        QBPOSSetVal(CObj(pToItemObj).ItemNumber, pDetails(i), , , , , True) : i += 1
        QBPOSSetVal(pToItemObj.ListID, pDetails(i), , , , , True) : i += 1
        QBPOSSetVal(CObj(pToItemObj).NumberOfBaseUnits, pDetails(i), , , , , True) : i += 1
        ' The quantity read at index 8 is replaced by pNewQty, but i still advances past it.
        QBPOSSetVal(pToItemObj.Qty, CStr(pNewQty), , , , , True) : i += 1
        ' Index 9 (QtyReceived) is stepped over, leaving i at 10 for Size; dropping any of these
        ' steps would shift every later value onto the wrong property.
        i += 1
        QBPOSSetVal(pToItemObj.Size, pDetails(i), , , , , True) : i += 1
        QBPOSSetVal(pToItemObj.TxnLineID, pDetails(i), , , , , True) : i += 1
        ' Index 12 (Type) is stepped over, so UnitOfMeasure takes index 13 and UPC index 14.
        i += 1
        QBPOSSetVal(pToItemObj.UnitOfMeasure, pDetails(i), , , , , True) : i += 1
        QBPOSSetVal(pToItemObj.UPC, pDetails(i), , , , , True) : i += 1

        DoCommonPurchaseOrderCopyItem = True

        Exit Function

DoCommonPurchaseOrderCopyItem_Error:

        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Common Purchase Orser Copy Item Err=" & Ern & " " & Erd

        ' Resume Next skips only the property that failed, so the rest of the line is still
        ' copied.
        If Ern = ErrFunctionNotSupported438 And WhereAT = "DCPOCI - In Mod" Then Resume Next

        If MyTesting Then Stop : If Ern = ErrFunctionNotSupported438 And WhereAT = "DCPOCI - In Mod" Then Resume Next : Resume

        If Ern = ErrFunctionNotSupported438 And WhereAT = "DCPOCI - In Mod" Then Resume Next

        DoErrorsNoReturnStd(Msg, , "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel)

    End Function

    ''' <summary>
    ''' pobj is late-bound, so any line object exposing these members can be filled.
    ''' </summary>
    Function DoCommonPurchaseOrderItemAddMod(pobj As Object, ByRef pItemListID As String, Optional ByRef pQty As String = "", Optional ByRef pCost As String = "", Optional ByRef pAmt As String = "", Optional ByRef pDesc As String = "", Optional ByRef pClass As String = "", Optional ByRef pCust As String = "") As Boolean

        On Error GoTo DoCommonPurchaseOrderItemAddMod_Error

        ' ListID is set directly rather than through QBPOSSetVal, so an error here goes to the
        ' handler and, outside testing, ends the function with False before the other fields are
        ' set.
        pobj.ListID.SetValue(pItemListID)
        QBPOSSetVal(pobj.Qty, pQty, , , , , True)
        QBPOSSetVal(pobj.Cost, pCost, , , , , True)
        QBPOSSetVal(pobj.ExtendedCost, pAmt, , , , , True)
        QBPOSSetVal(pobj.Desc1, pDesc, , , , , True)

        DoCommonPurchaseOrderItemAddMod = True

        Exit Function

DoCommonPurchaseOrderItemAddMod_Error:

        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Common Purchase Order Line Add Sub Err=" & Ern & " " & Erd

        If MyTesting Then Stop : : Resume

        DoErrorsNoReturnStd(Msg, , "Click YES to continue, NO to terminate")

    End Function

End Module
