Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Module QBPOSCommon

    ''' <summary>
    ''' Appends one item line to pPurchaseOrderAdd and returns True only when every step ran, or
    ''' when a description-only line was added; on failure pOutReason carries the reason. The
    ''' header, when built, goes into the module-level PurchaseOrderAdd, while the line goes into
    ''' the passed pPurchaseOrderAdd.
    ''' </summary>
    Public Function PurchaseOrderItemAddSubComHdr(ByRef pPurchaseOrderAdd As Interop.qbposfc4.IPurchaseOrderAdd, Optional ByRef pQty As String = "", Optional ByRef pCost As String = "", Optional ByRef pCFAR() As String = Nothing, Optional pCust As String = "", Optional pDescOnly As Boolean = False, Optional pListID As String = "", Optional pStatus As String = "Open", Optional pShipToStoreNo As String = "", Optional ByRef pOutReason As String = "") As Boolean
        ' i and n are untyped; i is reused for the description text, then the cost amount, then
        ' the exit log message.
        Dim i, n, o
        Dim t As Integer

        ' Cleared first so a reason left from an earlier call is never reported for this one.
        pOutReason = ""
        On Error GoTo ErrorHandler

        If Doing <> "L" Then
            ' On header failure it jumps to the exit with the result still False and the reason
            ' filled in by the header call.
            If Not PurchaseOrderAddSubComHdr(PurchaseOrderAdd, CommonHeadingsM.TheNdxAR, CommonM.Flds, Nothing, Nothing, Nothing, Nothing, "", "", "", Nothing, "", "", "", pStatus, pShipToStoreNo, pOutReason) Then GoTo 9110
        End If

        ' Append creates an empty line on the order; the SetValue calls below fill it.
        PurchaseOrderItemAdd = pPurchaseOrderAdd.PurchaseOrderItemAddList.Append

        ' A description-only line carries just the module-level Desc in Desc2, with no list ID,
        ' quantity or cost.
        If pDescOnly Then
            PurchaseOrderItemAdd.Desc2.SetValue(Desc)
            PurchaseOrderItemAddSubComHdr = True
            GoTo 9110
        End If

        t = CheckRegItem(Item)

        GetFldIfThere(Item, CommonHeadingsM.pgmFInvItem, False, 0, False, Nothing, True)

        ' A negative index means the item was not found, and the line is left with no list ID.
        ThisItemNdx = GetThisItemNdx(Item, "", "", False, False, Nothing, "", True, -4, pOutReason)
        If ThisItemNdx < 0 Then
            pOutReason = "Purchase Order item not found " & Item
            GoTo 9110
        End If
        ' A list ID passed by the caller wins over the one found for the item.
        If pListID = "" Then pListID = ItemXListIDAR(ThisItemNdx)
        PurchaseOrderItemAdd.ListID.SetValue(pListID)

        ' The description joins up to three fields with single spaces, and Trim drops the space
        ' when the first field is empty: "Widget", "Blue" and "" give "Widget Blue", while "",
        ' "Blue" and "" give "Blue".
        GetFldIfThere(i, CommonHeadingsM.pgmFDesc, False, 0, False, Nothing, True)

        GetFldIfThere(o, CommonHeadingsM.pgmFDesc12, False, 0, False, Nothing, True)    'item desc2
        If o <> "" Then
            i = Trim(i & " " & o)
        End If

        GetFldIfThere(o, CommonHeadingsM.pgmFDesc13, False, 0, False, Nothing, True)
        If o <> "" Then
            i = Trim(i & " " & o)
        End If

        ' Tags are stripped after joining, so tags that span the joined fields are handled too.
        i = RemoveTags(i, True, True, Nothing, True, True, True)

        QBPOSSetVal(PurchaseOrderItemAdd.Desc2, i, False, "", Nothing, 0, True)

        ' Quantity is written only when the item's type is listed. A pQty of "3" is used as given,
        ' and an empty pQty falls back to the record's line quantity field.
        For n = 0 To UBound(SupQtyTypesAR)
            If Len(SupQtyTypesAR(n)) = 0 Then Exit For
            If ItemXTypeAR(ThisItemNdx) = SupQtyTypesAR(n) Then
                If pQty = "" Then
                    QBPOSSetValNdx(PurchaseOrderItemAdd.Qty, CommonHeadingsM.pgmFLineQty, False, 0, True)
                Else
                    QBPOSSetVal(PurchaseOrderItemAdd.Qty, pQty, False, "", Nothing, 0, True)
                End If

                Exit For
            End If
        Next n

        GetFldIfThere(i, CommonHeadingsM.pgmFLineCostAmt, False, 0, False, Nothing, True)

        ' Cost order: pCost, formatted "0.00" and set as unit cost (for example "12.5" becomes
        ' 12.5); otherwise the record's extended cost; otherwise the record's unit cost. When all
        ' of them are empty, no cost is set.
        If pCost <> "" Then

            PurchaseOrderItemAdd.Cost.SetValue(CDbl(VB6.Format(pCost, "0.00")))
        Else
            GetFldIfThere(CostAmtStr, CommonHeadingsM.pgmFLineCostAmt, False, 0, False, Nothing, True)
            GetFldIfThere(CostStr, CommonHeadingsM.pgmFLineCost, False, 0, False, Nothing, True)
            If CostAmtStr <> "" Then
                QBPOSSetValNdx(PurchaseOrderItemAdd.ExtendedCost, CommonHeadingsM.pgmFLineCostAmt, False, 0, True)
            Else
                If CostStr <> "" Then
                    QBPOSSetVal(PurchaseOrderItemAdd.Cost, CDbl(VB6.Format(CostStr, "0.00")), False, "", Nothing, 0, True)
                End If
            End If
        End If

        PurchaseOrderItemAddSubComHdr = True

9110:
        ' Shared exit for early returns and failures; the result is False unless it was set above.
        GoTo EventExit

EventExit:
        ' Logs the result and the reason on every normal exit.
        i = "Purchase Order Item Add Sub Com Hdr Exit " & PurchaseOrderItemAddSubComHdr & " " & pOutReason
        CommonM.fnDebug(i, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function

ErrorHandler:
        CommonM.Ern = Err.Number : CommonM.Erd = Err.Description
        CommonM.Msg = "PurchaseOrder Line Add Sub ComHdr err=" & CommonM.Ern & " " & CommonM.Erd & ", Rec#=" & CommonM.InCnt
        ' In testing, execution stops in the debugger and Resume retries the failing statement.
        If MyTesting Then Stop : Resume
        ' This one error code is ignored, and execution continues at the next statement.
        If Err.Number = &H8004030B Then Resume Next
        ' Shows the error with a Yes/No prompt to continue or terminate.
        ErrorLogHandling.DoErrorsNoReturn(CommonM.Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & CommonM.Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

        ' Logs the error again to the debug log and prompts a second time before returning the
        ' result as it stands.
        CommonM.Ern = Err.Number : CommonM.Erd = Err.Description
        CommonM.Msg = "PurchaseOrder Line Add Sub ComHdr err=" & CommonM.Ern & " " & CommonM.Erd & ", Rec#=" & CommonM.InCnt
        CommonM.fnDebug(CommonM.Msg, 5, False, True, True, False, False, 100000, 10000000)
        If MyTesting Then
        End If
        ErrorLogHandling.DoErrorsNoReturn(CommonM.Msg, "ERROR" & vbTab & vbTab & CommonM.Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

        pOutReason = CommonM.Msg
        Exit Function
    End Function

    ''' <summary>
    ''' Builds a line by item full name instead of list ID. It sets the customer, Desc, Rate, Amount
    ''' and custom fields, and it neither creates a header nor looks up the item index.
    ''' </summary>
    Public Function PurchaseOrderItemAddSubComHdrDUP(ByRef pPurchaseOrderAdd As Interop.qbposfc4.IPurchaseOrderAdd, Optional ByRef pQty As String = "", Optional ByRef pCust As String = "", Optional ByRef pCFAR() As String = Nothing, Optional ByRef pCost As String = "") As Boolean
        Dim i As Integer = 0
        Dim n As Integer = 0
        Dim o As Integer = 0
        Dim p As Integer = 0
        Dim stw As String = ""
        Dim v2 As String = ""
        Dim ct4 As String = ""
        Dim ctx As String = ""
        Dim ctr As String = ""
        Dim dt1 As String = ""
        Dim dt2 As String = ""
        Dim bFail As Boolean = False

        On Error GoTo ErrorHandler

        PurchaseOrderItemAdd = pPurchaseOrderAdd.PurchaseOrderItemAddList.Append

        ' The customer is set twice: first from useCustNm, then through QBPOSSetValFN with pCust.
        QBPOSSetVal(PurchaseOrderItemAdd.CustomerRef.FullName, aaaBase.useCustNm, False, "", Nothing, 0, True)

        Dim t As Integer

        t = CheckRegItem(Item)
        QBPOSSetVal(PurchaseOrderItemAdd.ItemRef.FullName, Item, False, "", Nothing, 0, True)
        QBPOSSetValFN(PurchaseOrderItemAdd.CustomerRef, pCust, False)   'could be customer id or name

        GetFldIfThere(dt2, CommonHeadingsM.pgmFDesc, False, 0, False, Nothing, True)

        GetFldIfThere(dt1, CommonHeadingsM.pgmFDesc12, False, 0, False, Nothing, True)
        If dt1 <> "" Then
            dt2 = Trim(dt2 & " " & dt1)
        End If

        GetFldIfThere(dt1, CommonHeadingsM.pgmFDesc13, False, 0, False, Nothing, True)
        If dt1 <> "" Then
            dt2 = Trim(dt2 & " " & dt1)
        End If

        dt2 = RemoveTags(dt2, True, True, Nothing, True, True, True)

        QBPOSSetVal(PurchaseOrderItemAdd.Desc, dt2, False, "", Nothing, 0, True)

        ' Quantity is written only when CheckRegItem returned non-zero, since a non-zero Integer
        ' converts to True.
        If t Then
            If pQty <> "" Then
                QBPOSSetVal(PurchaseOrderItemAdd.Qty, pQty, False, "", Nothing, 0, True)
            Else
                QBPOSSetValNdx(PurchaseOrderItemAdd.Qty, CommonHeadingsM.pgmFLineQty, False, 0, True)
            End If

        End If
        ' Rate always comes from the record's unit cost field. Amount comes from pCost, formatted
        ' "0.00", when given, and otherwise from the record's extended cost field.
        QBPOSSetValNdx(PurchaseOrderItemAdd.Rate, CommonHeadingsM.pgmFLineCost, False, 0, True)

        GetFldIfThere(dt2, CommonHeadingsM.pgmFLineCostAmt, False, 0, False, Nothing, True)
        If pCost <> "" Then
            PurchaseOrderItemAdd.Amount.SetValue(CDbl(VB6.Format(pCost, "0.00")))
        Else
            QBPOSSetValNdx(PurchaseOrderItemAdd.Amount, CommonHeadingsM.pgmFLineCostAmt, False, 0, True)
        End If

        ' Custom fields are added only when they are supported and pCFAR was passed.
        If Not bQBLineDEsNotSupported And Not IsNothing(pCFAR) Then DEAddSub(PurchaseOrderItemAdd, pCFAR)

        Return True

ErrorHandler:
        CommonM.Ern = Err.Number : CommonM.Erd = Err.Description
        CommonM.Msg = "PurchaseOrder Line Add Sub ComHdr err=" & CommonM.Ern & " " & CommonM.Erd & ", Rec#=" & CommonM.InCnt
        ' In testing, it stops in the debugger and then exits returning False.
        If MyTesting Then Stop : Exit Function : Resume
        If Err.Number = &H8004030B Then Resume Next
        ErrorLogHandling.DoErrorsNoReturn(CommonM.Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & CommonM.Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

        CommonM.Ern = Err.Number : CommonM.Erd = Err.Description
        CommonM.Msg = "PurchaseOrder Line Add Sub ComHdr err=" & CommonM.Ern & " " & CommonM.Erd & ", Rec#=" & CommonM.InCnt
        CommonM.fnDebug(CommonM.Msg, 5, False, True, True, False, False, 100000, 10000000)
        If MyTesting Then
        End If
        ErrorLogHandling.DoErrorsNoReturn(CommonM.Msg, "ERROR" & vbTab & vbTab & CommonM.Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function

End Module
