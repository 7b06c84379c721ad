Option Strict Off
Option Explicit On

Imports Interop.qbposfc4

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs as a chain of late-bound calls. Any property that the given transaction kind lacks
    ''' raises error 438, which the handler skips with Resume Next, so the remaining steps still
    ''' run. The AR account globals are cleared on every call.
    ''' </summary>
    Function GetQBRets(ByRef pRet As Object, Optional ByRef pOutReason As String = "") As Boolean
        Dim tSrc As String = ""

        On Error GoTo DoErr1
        pOutReason = ""
        ThisARAccntListID = ""
        ThisARAccnt = ""

        Dim tRetType As String = pRet.Type.GetAsString()
        ' Drops the last three characters of the type string, so "SalesOrderRet" becomes
        ' "SalesOrder" for the Select below.
        Dim tOutT As String = Strings.Left(tRetType, Len(tRetType) - 3)
        Select Case tOutT
            Case "Invoice"
            ' The typed global for the matching kind is set here, so later code can read
            ' kind-specific members such as the document number.
            Case "SalesReceipt"
                SalesReceiptRet = pRet
                QBPOSGetVal(SalesReceiptRet.StoreNumber, tSrc, False, False)

                QBPOSGetVal(SalesReceiptRet.SalesReceiptNumber, tDocNum, False, False)
            Case "SalesOrder"
                SalesOrderRet = pRet

                QBPOSGetVal(SalesOrderRet.SalesOrderNumber, tDocNum, False, False)
            Case "PurchaseOrder"
                PurchaseOrderRet = pRet
                QBPOSGetVal(PurchaseOrderRet.PurchaseOrderNumber, tDocNum, False, False)
            ' For an unlisted kind, the reason is reported but execution still falls through
            ' to the totals below.
            Case Else
                pOutReason = "Get QB Rets - not supported " & tOutT
                DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
        End Select

        QBPOSGetVal(pRet.Subtotal, sQBRetTxnSubSubTot, False, False)
        QBPOSGetVal(pRet.TaxAmount, sQBRetTxnTaxTotal, False, False)
        dQBRetTxnSubSubTot = Val(sQBRetTxnSubSubTot)
        dQBRetTxnTax1Total = Val(sQBRetTxnTax1Total)
        dQBRetTxnTax2Total = Val(sQBRetTxnTax2Total)

        ' Formatting to "0.00" and reading the result back rounds the tax to cents, so 8.254
        ' becomes "8.25" and then 8.25.
        dQBRetTxnTaxTotal = dQBRetTxnTax1Total + dQBRetTxnTax2Total
        sQBRetTxnTaxTotal = Format(dQBRetTxnTaxTotal, "0.00")
        dQBRetTxnTaxTotal = Val(sQBRetTxnTaxTotal)
        D2 = 0 : D = 0
        QBPOSGetVal(pRet.shippinginformation.shipping, D2, False, False)
        QBPOSGetVal(pRet.Discount, D, False, False)
        ' Grand total is subtotal plus tax plus shipping minus discount. For example, 100.00 +
        ' 8.25 + 5.00 - 10.00 gives 103.25, stored both as a number and as the text "103.25".
        dQBRetTxnAmt = Val(sQBRetTxnSubSubTot) + Val(sQBRetTxnTaxTotal) + D2 - D
        dQBRetTxnAmt = Math.Round(dQBRetTxnAmt, 2)
        sQBRetTxnAmt = Format(dQBRetTxnAmt, "0.00")

        GetQBRets = True
' Every path reaches this debug line, which logs the result, reason, document number and store.
DoneNow1:
        fnDebug("Get QB Rets Exit " & CBool(GetQBRets) & " " & pOutReason & " RefNo=" & tDocNum & " POSStore=" & tSrc, 5, False, True, True, False, False, 100000, 10000000)

        Exit Function
DoErr1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Qb Rets Err=" & Ern & " " & Erd
        ' Error 438 means a property or method is not supported. Resuming at the next
        ' statement leaves that value unchanged instead of aborting the total.
        If Ern = 438 Then
            Resume Next
        ElseIf MyTesting Then
            ' In testing mode execution halts and then retries the failing statement.
            Stop : Resume
        ElseIf Ern = 438 Then
            fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
            Resume Next
        End If
        ' Other errors are reported as the reason and prompted, then exit through DoneNow1, so
        ' the function returns False.
        pOutReason = Msg
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

        Resume DoneNow1
    End Function

    ''' <summary>
    ''' pOutT receives the transaction's custom-field type, and pOutN receives a companion type
    ''' that defaults to Bill and becomes Check for purchase orders. A Nothing object returns
    ''' False without touching either output.
    ''' </summary>
    Function GetTypesFromObj(ByRef pObjRet As Object, ByRef pOutT As ENListDataExtType, ByRef pOutN As ENListDataExtType) As Boolean
        Dim tOutT As String

        On Error GoTo DoErr1
        If pObjRet Is Nothing Then
            fnDebug("Get Types from Obj - obj is nothing", 5, False, True, True, False, False, 100000, 10000000)
            Return GetTypesFromObj
        End If
        WhereAt = "Get Types from obj "
        tOutT = pObjRet.Type.GetAsString()
        ' The type name is upper-cased before matching, so the Case labels are all capitals.
        tOutT = UCase(Strings.Left(tOutT, Len(tOutT) - 3))
        ' -99 stays in pOutT when the kind is not recognised.
        pOutT = -99
        pOutN = ENListDataExtType.ListDataExtTypeBill
        Select Case tOutT
            Case "SALESORDER"
                pOutT = ENListDataExtType.ListDataExtTypeSalesOrder
            Case "SALESRECEIPT"
                pOutT = ENListDataExtType.ListDataExtTypeSalesReceipt
            Case "PURCHASEORDER"
                pOutT = ENListDataExtType.ListDataExtTypePurchaseOrder
                pOutN = ENListDataExtType.ListDataExtTypeCheck
            Case Else
                Msg = "Get Types From Obj - unknown type " & tOutT
                DoErrorsNoReturnStd(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                ' When retB is 2 after the prompt, the status label shows the abort and the
                ' function returns False. Any other answer returns True even though pOutT is
                ' still -99.
                If retB = MsgBoxResult.Cancel Then
                    lblMsg.Text = "Operation Aborted (GTFO6861)"
                    Exit Function
                Else
                    Return True
                End If
        End Select

        WhereAt = "Get Types From Obj Exit OutT n=" & pOutT & " " & pOutN

        GetTypesFromObj = True
        Exit Function


DoErr1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Types From Obj Err=" & Ern & " " & Erd & " " & WhereAt
        If MyTesting Then
            Stop
        Else
            DoErrorsNoReturnStd(Msg, "WARNING", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End If

    End Function
    ''' <summary>
    ''' Gives the same type mapping as GetTypesFromObj, but takes it from whichever template
    ''' radio button is checked. pOutN stays Bill in every case.
    ''' </summary>
    Function GetTypesFromTempOpt(ByRef pOutT As Object, ByRef pOutN As Object) As Boolean
        Dim tOutT As String

        On Error GoTo DoErr1

        WhereAt = "Get Types From Temp Opt "
        pOutT = -99
        pOutN = ENListDataExtType.ListDataExtTypeBill

        ' Checks run in the order sales order, sales receipt, purchase order, and the first
        ' checked button wins.
        If optTempSalesOrder.Checked Then
            pOutT = ENListDataExtType.ListDataExtTypeSalesOrder
        ElseIf optTempSalesReceipt.Checked Then
            pOutT = ENListDataExtType.ListDataExtTypeSalesReceipt
        ElseIf optTempPurchaseOrder.Checked Then
            pOutT = ENListDataExtType.ListDataExtTypePurchaseOrder
        Else
            Msg = "Get Types From Temp Opt - unknown type " & tOutT
            DoErrorsNoReturnStd(Msg, "ERROR", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

            Exit Function
        End If
        WhereAt = "Get Types From Temp Opt out=" & pOutT

        GetTypesFromTempOpt = True
DoneNow1:
        Exit Function

DoErr1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Types From Temp Obj Err=" & Ern & " " & Erd & " " & WhereAt
        If MyTesting Then
            Stop
        Else
            DoErrorsNoReturnStd(Msg, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            ' Leaves through DoneNow1 so the function returns False after a non-testing error.
            Resume DoneNow1
        End If

        Exit Function

    End Function
    ''' <summary>
    ''' pObjRet supplies the TxnId and the custom-field type. pTrnsCol holds the transaction's
    ''' lines, and it is read by 1-based position to pair with the item field arrays. Every
    ''' write goes through DataExtModTxnSub, and the first failing write ends the function.
    ''' </summary>
    Public Function UpdateAllTrnsCFs(ByRef pObjRet As Object, Optional ByRef pTrnsCol As Collection = Nothing) As Boolean
        Dim cTxnID As String
        Dim cCFValue As String
        Dim cRowID As String
        Dim cBarCode As String
        Dim pOutT As Object
        Dim pOutN As ENListDataExtType

        On Error GoTo DoErr1
        Dim cInx As Short
        On Error GoTo DoErr1
        Dim pTyp As String = pObjRet.Type.GetAsString()
        Dim tUBound As String
        fnDebug("Update All TrnsCFs Entered " & pTyp, 5, False, True, True, False, False, 100000, 10000000)
        cInx = InStr(pTyp, "Line", CompareMethod.Binary)
        ' pOutT must be set before any DataExtModTxnSub call, because it tells each write
        ' which transaction type owns the field.
        If Not GetTypesFromObj(pObjRet, pOutT, pOutN) Then Return UpdateAllTrnsCFs
        cTxnID = pObjRet.TxnId.getValue
        ' The order ID field is written only when thisPV is 7 or more and the store's order-ID
        ' combo names a field. A blank name skips this step.
        If Not thisPV < 7 Then
            tUBound = FormStoreControls.cboCFCustOrderID(ThisStoreNdx).Text
            If tUBound <> "" Then
                If Not DataExtModTxnSub(tUBound, OrderIDStr, cTxnID, "", pOutT, "0", True) Then
                    Msg = "Unable to update " & tUBound & " custom field in transaction with the cust=" & CustomerNm & ",OrderID=" & OrderIDStr
                    DoErrorsNoReturn(Msg, "WARNING" & vbTab & InCntWorkingOn & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                End If
            End If
        End If
        ' Header and line field writes go ahead when customer update option 0 is unchecked or
        ' item update option 1 is checked.
        B = Not frmCustomFlds.optCFCustomerUpdate(0).Checked Or frmCustomFlds.optCFItemUpdate(1).Checked
        If Not B Then
            Return UpdateAllTrnsCFs
        End If
        WhereAt = "UATCFs, DO CFs "
        ' Reading UBound of an array that was never sized raises an error. Catching it here
        ' lets the function log the problem and return, rather than jump to the general
        ' handler.
        On Error Resume Next
        cInx = UBound(CustomFldNames4CustomersCboAR)
        Ern = Err.Number
        Erd = Err.Description
        On Error GoTo DoErr1
        If Ern <> 0 Then
            fnDebug("Update All Trns CFs error " & Ern & " " & Erd, 5, False, True, True, False, False, 100000, 10000000)
            Return UpdateAllTrnsCFs
        End If
        For cInx = 0 To UBound(CustomFldNames4CustomersCboAR) - 1
            ' An entry is skipped when either its field name or its value is empty.
            If Len(CustomFldNames4CustomersCboAR(cInx)) <= 0 Then Continue For
            If Len(CustomFldValues4CustomersCboAR(cInx)) <= 0 Then Continue For
            cCFValue = CustomFldValues4CustomersCboAR(cInx)
            ' When MakeBarCode succeeds, its cBarCode output replaces the plain value. The
            ' barcode combo is chosen by the same index as the field.
            If MakeBarCode(cCFValue, frmCustomFlds.cboBarCodeCode(cInx), cBarCode) Then cCFValue = cBarCode


            ' An empty row ID sends the value to the transaction header, not to a line.
            If Not DataExtModTxnSub(CustomFldNames4CustomersCboAR(cInx), cCFValue, cTxnID, "", pOutT, "0", True) Then
                Return UpdateAllTrnsCFs
            End If
        Next cInx

        For cInx = 0 To UBound(CustomFldNames4ItemsCboAR) - 1

            ' The loop stops once the index passes the number of lines. Index 0 pairs with
            ' collection item 1, because Collection is 1-based.
            If cInx >= pTrnsCol.Count Then Return UpdateAllTrnsCFs
            Dim cTrn As Object = pTrnsCol.Item(cInx + 1)
            ' The line ID is read before the empty checks, so every visited position must hold
            ' a line object that has a TxnLineID.
            cRowID = cTrn.TxnLineID.getValue
            If Len(CustomFldNames4ItemsCboAR(cInx)) <= 0 Then Continue For
            If Len(CustomFldValues4ItemsCboAR(cInx)) <= 0 Then Continue For

            cCFValue = CustomFldValues4ItemsCboAR(cInx)
            If MakeBarCode(cCFValue, frmCustomFlds.cboBarCodeCode(cInx), cBarCode) Then
                cCFValue = cBarCode
            End If

            ' Passing cRowID writes the value onto that specific transaction line.
            If Not DataExtModTxnSub(CustomFldNames4ItemsCboAR(cInx), cCFValue, cTxnID, cRowID, pOutT, "0", True) Then
                Return UpdateAllTrnsCFs
            End If
        Next cInx

        UpdateAllTrnsCFs = True
        Exit Function

DoErr1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Update All Trns CFs Err=" & Ern & " " & Erd & " " & WhereAt
        If MyTesting Then
            ' In testing mode execution halts and then returns straight away.
            Stop : Return UpdateAllTrnsCFs : Resume
        Else
            Msg = "Cannot update Custom Fields" & vbCrLf & Msg
        End If
        ' Outside testing, the message is prefixed with "Cannot update Custom Fields" and
        ' prompted before the function exits.
        DoErrorsNoReturn(Msg, "WARNING" & vbTab & InCntWorkingOn & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)

        Exit Function
    End Function
End Class
