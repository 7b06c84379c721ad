Option Strict Off
Option Explicit On
Imports Interop.qbposfc4
Partial Module QBPOSCommon

    ''' <summary>
    ''' Sets one custom field on a list record (an inventory item by default) and returns True once
    ''' the change request is accepted. If pDoAddIfFails is True, a rejected change falls back to
    ''' DataExtAddListSub, and that call's result becomes the result.
    ''' </summary>
    Public Function DataExtModListSub(ByRef pField As String, ByRef pData As String, ByRef pListID As String, Optional ByRef pType As ENListDataExtType = ENListDataExtType.ldeInvItem, Optional ByRef pOwner As String = "0", Optional ByRef pDoAddIfFails As Boolean = False, Optional ByRef pOutReason As String = "") As Boolean

        Dim DebOnly As Boolean = False
        Dim OldListID As String
        Dim Response As String
        Dim DataExtMod As IDataExtMod
        Dim Reason As String
        On Error GoTo ERH
        pOutReason = ""
        ' An empty value sends no request and returns the default False.
        If Len(pData) = 0 Then GoTo jExit

        OldListID = pListID

        ' Opens the connection and clears RequestMsgSetI so that only this change is sent.
        QBPOSOpen("", True, False, "", Response)
        RequestMsgSetI.ClearRequests()
        ' The list ID is checked only after the connection is opened; this exit skips the debug
        ' log at jExit.
        If Len(pListID) = 0 Then
            Msg = "Pgm Err Data Extent Mod requires listid"
            DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & Msg)
            Exit Function
        End If

        DataExtMod = RequestMsgSetI.AppendDataExtModRq()
        DataExtMod.OwnerID.SetValue(pOwner)
        DataExtMod.DataExtName.SetValue(pField)
        DataExtMod.ORDataExtOwner.ListDataExt.ListObjRef.ListID.SetValue(pListID)
        DataExtMod.ORDataExtOwner.ListDataExt.ListDataExtType.SetValue(pType)
        ' The stored value keeps at most 30 characters, so a 35-character text keeps its first 30.
        DataExtMod.DataExtValue.SetValue(Left(pData, 30))
        Response = "Data Ext Mod"
        If qbPOSDoRequest(Response, False, RequestMsgSetI, ResponseMsgSetI) = False Then

            If pDoAddIfFails = True Then
                DataExtModListSub = DataExtAddListSub(pField, pData, pListID, pType, pOwner, False)
            End If
        Else
            iXi = frmSpecial.chkListQueryDO(2).CheckState
            ' With this option checked, the item is queried again after the change and its current
            ' edit sequence replaces the cached one, so a later change to the same item sends a
            ' current value.
            If frmSpecial.chkListQueryDO(2).Checked Then
                ' Keeps the previously cached value for the trace line below.
                Reason = ItemXEditSequenceAR(ItemXndx)
                If pListID = "" Then
                    Msg = "Data Ext Add list Sub sub - mListID is blank err(2)"
                    DoErrorsNoReturnStd(Msg, "ERROR")
                    Exit Function
                End If
                If QBPOSItemQuerySub(, , , , , , , , , , , , , pListID, False, True, , oJunk) = True Then
                    If MyTesting = True And DebOnly = True Then
                        If iDebNdx >= UBound(DebESAr) Then ReDim Preserve DebESAr(iDebNdx + 10)

                        ReDim Preserve DebListIDAr(iDebNdx + 10)
                        DebESAr(iDebNdx) = Reason & "," & EditSequence & "," & ItemXEditSequenceAR(ThisItemNdx) & " DEA-10"
                        iDebNdx += 1
                    End If
                    ' ThisItemNdx must already point at the changed item's slot before this
                    ' function is called.
                    ItemXEditSequenceAR(ThisItemNdx) = EditSequence
                End If
            End If
            ' Success is reported even if the refresh query returns False.
            DataExtModListSub = True
        End If

        If Len(pListID) = 0 Then pListID = OldListID

jExit:

        fnDebug("Data Ext Mod List Sub Exit " & DataExtModListSub & " " & pOutReason, 5, False, True, True)

        Exit Function
' Any runtime error is reported to the operator and the function leaves through jExit, returning
' whatever result was already set.
ERH:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Data Ext Mod List Sub Err=" & Ern & " " & Erd
        If MyTesting = True Then Stop : Exit Function : Resume
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg)
        Resume jExit

    End Function

	''' <summary>
	''' Always returns True and has no other effect.
	''' </summary>
	Public Function QBClearAll() As Boolean
        QBClearAll = True
	End Function

    ''' <summary>
    ''' Appends a sales receipt to RequestMsgSet and lets DoCommonSalesAddSub fill its header and
    ''' lines. If pDoTender is True, it adds a tender and sends the request, and the send outcome
    ''' decides the result. If pDoTender is False, nothing is sent here and the result is
    ''' DoCommonSalesAddSub's result. ThisCustomerListID must already be set.
    ''' </summary>
    Public Function SalesReceiptAddSub(Optional ByRef pName As String = "", Optional ByRef pDate As String = "", Optional ByRef pMemo As String = "",
                                Optional ByRef pPending As String = "", Optional ByRef pListID As String = "", Optional ByRef pTemplate As String = "", Optional ByRef pTemplateListid As String = "",
                                Optional ByRef pPayMeth As String = "", Optional ByRef pShipMethod As String = "", Optional ByRef pRep As String = "", Optional ByRef pClass As String = "", Optional ByRef pClassListID As String = "",
                                Optional ByRef pCCName As String = "", Optional ByRef pCC As String = "", Optional ByRef pCCaddr As Object = "", Optional ByRef pCCPostalCode As Object = "",
               Optional ByRef pCCMM As Object = "", Optional ByRef pCCyyyy As String = "", Optional ByRef pRefNo As String = "", Optional ByRef pCFAR() As String = Nothing, Optional ByRef pPONum As String = "",
                                Optional ByVal pAmt As String = "", Optional ByVal pType As ENSalesReceiptType = CType(2, ENSalesReceiptType), Optional ByVal pAutoApply As String = "",
                                Optional pDoTender As Boolean = True,
            Optional ByVal pTendType As ENTenderType = ENTenderType.ttCash, Optional ByVal pClear As Boolean = False, Optional ByRef pTxnID As String = "", Optional pStoreNo As String = "", Optional ByRef pOutReason As String = "") As Boolean

        Dim Resp As String
        Dim mPending As Boolean
        Dim xType As ENSalesReceiptType 'MOD(named changed to xtyep
        Dim xAmt As String
        Dim xTender As ENTenderType


        fnDebug("Sales Receipt Add Sub Entered" & pName, 5, False, True, True)
        On Error GoTo ERH
        Doing = "L"


        If pEnding <> "" Then mPending = CBool(pPending)

        ' Local copies let the -994 case change type, amount and tender without changing the
        ' caller's values.
        xType = pType 'MOD(type bounce)
        xAmt = pAmt 'MOD(type bounce)
        xTender = pTendType 'MOD(type bounce)
        ' For -994 the tender becomes cash, and after the lines are built the first line and the
        ' payment are negated. Example: pAmt "25.50" becomes "-25.50", and a first-line extended
        ' price of 25.50 becomes -25.50.
        If pType = -994 Then 'NOTE In QBPOS 1 sim and 2 is not possible ... QBPOS 2 USES pAMt as a Total Payment
            xType = CType(0, ENSalesReceiptType)
            xTender = ENTenderType.ttCash
        End If

        With frmMain
            ' pClear starts a new batch by opening the connection and dropping any requests still
            ' queued.
            If pClear = True Then   ' opening
                QBPOSOpen("", True, False, "", Resp)
                RequestMsgSet.ClearRequests()
                RequestMsgSet.Attributes.OnError = CType(0, ENRqOnError)
            End If
            On Error GoTo ERH

            WhereAT = "SRASCH Entered "
            ' With no customer, it returns False with a reason and appends nothing.
            If ThisCustomerListID = "" Then
                Msg = "Customer ListID is missing"
                pOutReason = Msg
                GoTo jExit
            End If
            fnDebug("Sales Receipt Add Sub ComHd entered ", 5, False, True, True)
            WhereAT = "SRASCH Doing it "

            Doing = "L"
            If pPending <> "" Then mPending = CBool(pPending)
            If Len(mPending) = 0 Then mPending = frmMain.chkMarkPending.Checked
            SalesReceiptAdd = RequestMsgSet.AppendSalesReceiptAddRq()

            SalesReceiptAdd.SalesReceiptType.SetValue(xType)
            QBPOSSetVal(SalesReceiptAdd.SalesOrderTxnID, pTxnID, , , , , True)
            QBPOSSetVal(SalesReceiptAdd.StoreNumber, pStoreNo, , , , , True) 'IFNUM not all props
            ' Only a True result here allows the credit negation below.
            SalesReceiptAddSub = DoCommonSalesAddSub(SalesReceiptAdd, pShipMethod, pRep, pMemo, pCFAR, "", "", pDate, "")
            If SalesReceiptAddSub = True Then
                If pType = -994 Then  'MOD(type Bounce)
                    xType = CType(0, ENSalesReceiptType) 'NOTE In QBPOS 1 sim and 2 is not possible ... QBPOS 2 USES pAMt as a Total Payment
                    ' Only line index 0 is negated; any other lines keep their sign.
                    D2 = -SalesReceiptAdd.SalesReceiptItemAddList.GetAt(0).ExtendedPrice.GetValue
                    SalesReceiptAdd.SalesReceiptItemAddList.GetAt(0).ExtendedPrice.SetValue(D2)
                    D3 = -Math.Round(FixVal(xAmt), 2)
                    xAmt = Format(D3, "0.00")
                End If
            End If
            If pDoTender = True Then

                ' The amount is rounded to two decimals after FixVal converts it, so 10.456 is
                ' tendered as 10.46.
                D = Math.Round(FixVal(xAmt), 2)
                ' A tender failure is only recorded in pOutReason; the request is still sent.
                If frmMain.AddToTender(SalesReceiptAdd, D, xTender,) = False Then
                    pOutReason = "Add to Tender failed "
                End If
                Resp = "Payment "
                If qbPOSDoRequest(Resp, False,,,,) = False Then
                    ' When retB is 2, the function leaves with its current result; any other
                    ' failure returns False.
                    If retB = 2 Then GoTo jExit Else SalesReceiptAddSub = False
                Else
                    SalesReceiptAddSub = True
                End If
            End If
        End With
        WhereAT = "SRASCH Exit "

jExit:
        fnDebug("Sales Receipt Add Sub Exit " & SalesReceiptAddSub & " " & pOutReason, 5, False, True, True)

        Exit Function
' Two error numbers are logged and skipped with Resume Next. Other negative errors are reported as
' a failed invoice. All remaining errors offer continue, terminate or cancel, and a cancel shows a
' message in the status label; every path except the skipped one leaves through jExit.
ERH:

        Ern = Err.Number
        Erd = Err.Description

        Msg = "Sales Receipt Add Sub Err=" & Ern & " " & Erd
        If MyTesting = True Then
            If Ern = -2147220725 Or Ern = ErrFunctionNotSupported438 Then Resume Next
            Stop : Resume
        End If
        pOutReason = Msg
        If Ern = -2147220725 Or Ern = ErrFunctionNotSupported438 Then fnDebug(Msg, 5, False, True, True) : Resume Next

        If Ern < 0 Then
            Msg = "Invoice Failed " & vbNewLine & Msg
            DoErrorsNoReturn(Msg, "ERROR" & vbTab & InCntWorkingOn & vbTab & Msg)
            Resume jExit
        End If
        DoErrorsNoReturnStdCancel(Msg, ErrorToString(), "Click YES to continue, NO to terminate, Cancel to STOP ")
        If retB = MsgBoxResult.Cancel Then frmMain.lblMsg.Text = "Operation Cancled (SRASCH10134)"
        Resume jExit

    End Function

End Module
