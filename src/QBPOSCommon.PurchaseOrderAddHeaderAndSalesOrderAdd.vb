Option Strict Off
Option Explicit On
Imports Interop.qbposfc4

Partial Module QBPOSCommon


    ''' <summary>
    ''' Appends a purchase order add request and fills its header fields, returning the request
    ''' through pPurchaseOrderAdd. It returns True only when every step completes; each early exit
    ''' leaves the result False with pOutReason filled where a reason is known.
    ''' </summary>
    Public Function PurchaseOrderAddSubComHdr(ByRef pPurchaseOrderAdd As Interop.qbposfc4.IPurchaseOrderAdd,
                            ByRef pNdxAR() As Short, ByRef pFlds() As String,
                             Optional ByVal pRequestMsgSet As IMsgSetRequest = Nothing,
                             Optional ByVal pVendor As String = Nothing, Optional pVendorId As String = Nothing,
                             Optional ByVal pRefNo As String = Nothing, Optional ByVal pSetToPrint As String = "",
                             Optional ByVal pCust As String = "", Optional ByVal pDate As String = "",
                            Optional pCFAR() As String = Nothing,
                             Optional ByVal pInstructions As String = "", Optional ByVal pTemplate As String = "",
                          Optional ByVal pClass As String = "", Optional pStatus As String = "Open",
                          Optional ByVal pShipToStoreNo As String = "",
                          Optional ByRef pOutReason As String = "") As Boolean

        Dim cFld$
        Dim ndx As Short
        Dim ndx2 As Short
        Dim Ndx3 As Short
        Dim ndx4 As Short
        Dim ndx5 As Short
        Dim bFound As Boolean

        On Error GoTo ErrorHandler

        ' The result stays False until the last step, so every GoTo ExitHere below reports
        ' failure.
        PurchaseOrderAddSubComHdr = False

        pOutReason = ""

        Dim strTmp As String
        Dim strQBClass As String = ""
        Dim strQBTemplate As String = ""
        If Not IsNothing(pClass) Then strQBClass = pClass
        If Not IsNothing(pTemplate) Then strQBTemplate = pTemplate

        Doing = "L"

        Dim RequestMessageSet As Interop.qbposfc4.IMsgSetRequest
        RequestMessageSet = RequestMsgSet
        ' A request set passed by the caller takes precedence over the shared module-level one.
        If Not IsNothing(pRequestMsgSet) Then RequestMessageSet = pRequestMsgSet

        ' The connection must be open before a request can be appended; QBPOSOpen supplies the
        ' reason through pOutReason when it fails.
        If Not QBPOSOpen("", True, False, "", pOutReason) Then
            GoTo ExitHere
        End If

        ' Clearing removes requests appended earlier, so they are not sent again with this one.
        RequestMessageSet.ClearRequests()

        ' With roeStop, processing halts at the first request that fails.
        RequestMessageSet.Attributes.OnError = ENRqOnError.roeStop


        pPurchaseOrderAdd = RequestMessageSet.AppendPurchaseOrderAddRq ' "<PurchaseOrderAddRq requestid=""1""><PurchaseOrderAdd>")
        pPurchaseOrderAdd.PurchaseOrderStatusDesc.SetValue(pStatus)

        'see if vendorid passed in, if not see if we passed the vendor and it is in the list, if not error out

        If pVendorId = "" Then
            ' Without an ID, the vendor name is looked up. pVendorId is passed ByVal, so the ID
            ' found here changes only this call's copy.
            If pVendor <> "" Then
                ThisVendorNdx = GetVendorNdx(pVendor, "", "", True, False, True, pOutReason)
                If ThisVendorNdx > -1 Then
                    pVendorId = VendorListIDAR(ThisVendorNdx)
                Else
                    pOutReason = "Vendor not found for PO " & pVendor & " Name=" & pVendor & " Record#=" & InCntWorkingOn
                    ErrorLogHandling.DoErrorsNoReturnCancelStop(pOutReason, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ",
                                                                MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True,
                                                                MsgBoxResult.Ok, True, Nothing)
                    GoTo ExitHere
                End If
            Else
                pOutReason = "Vendor not specified for PO Record#=" & InCntWorkingOn
                ErrorLogHandling.DoErrorsNoReturnCancelStop(pOutReason, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ",
                                                            MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True,
                                                            MsgBoxResult.Ok, True, Nothing)
                GoTo ExitHere
            End If
        End If

        If pVendorId <> "" Then
            QBPOSSetVal(pPurchaseOrderAdd.VendorListID, pVendorId, False, "", Nothing, 0, True)
        Else
            ndx = ndx 'just a place to put a break point
        End If


        ' The store number is resolved only once and cached in ThisQBPOSStoreNo. The order is: the
        ' import field, then the replacement table, then the store combo on the company form at
        ' ThisStoreNdx.
        If ThisQBPOSStoreNo = "" Then
            GetFldIfThere(ThisQBPOSStoreNo, pgmFStoreNo, False, 0, False, Nothing, True)
            If ThisQBPOSStoreNo <> "" Then
                ThisQBPOSStoreNo = MakeReplace(ThisQBPOSStoreNo, RepStoreNoFndAR, RepStoreNoAR, RepStoreNoNdx, Nothing, Nothing,
                                               False, False, False, False, False, Nothing, "", "")
            End If
            If ThisQBPOSStoreNo = "" Then ThisQBPOSStoreNo = FormQBCompany.cboQBPOSStoreNo(ThisStoreNdx).Text
        Else
            ndx = ndx 'just a place to put a break point
        End If

        QBPOSSetVal(pPurchaseOrderAdd.StoreNumber, ThisQBPOSStoreNo, False, "", Nothing, 0, True)

        QBPOSSetVal(pPurchaseOrderAdd.ShipToStoreNumber, pShipToStoreNo, False, "", Nothing, 0, True)

        ' An explicit date wins; otherwise the date comes from the import field pgmFTrnsDate.
        If pDate = "" Then
            QBPOSSetValNdx(pPurchaseOrderAdd.TxnDate, pgmFTrnsDate, False, 0, True)
        Else
            QBPOSSetVal(pPurchaseOrderAdd.TxnDate, pDate, False, "", Nothing, 0, True)
        End If
        cFld = ""
        ' A Nothing reference number is sent as an empty string.
        If Not IsNothing(pRefNo) Then cFld = pRefNo

        QBPOSSetVal(pPurchaseOrderAdd.PurchaseOrderNumber, cFld, False, "", Nothing, 0, True)

        If pCust <> "" Then
            ' CObj makes this call late-bound. A missing member raises error 438, which the
            ' handler resumes past, so the ship-to is skipped rather than failing the order.
            QBPOSSetValFN(CObj(pPurchaseOrderAdd).ShipToEntityRef, pCust, False)
        End If

        QBPOSSetValNdx(pPurchaseOrderAdd.Associate, pgmFAssociate, False, 0, True)

        ' Instruction fields are read from pgmFInstructions through pgmFInstructions9. Each
        ' non-empty value is prepended, so the text comes out in reverse order: fields "A" then
        ' "B" give "B A".
        If pInstructions = "" Then
            strTmp = ""
            For ndx = pgmFInstructions To pgmFInstructions9
                GetFldIfThere(cFld, ndx, False, 0, bFound, Nothing, True)
                If bFound AndAlso cFld <> "" Then strTmp = Trim(cFld & " " & strTmp)
            Next
        Else
            strTmp = pInstructions
        End If

        QBPOSSetVal(pPurchaseOrderAdd.Associate, strTmp, False, "", Nothing, 0, True)

        PurchaseOrderAddSubComHdr = True

ExitHere:
        ' Logged on both success and failure, with the result and any reason.
        fnDebug("Purchase Order Add Sub ComHdr Exit " & PurchaseOrderAddSubComHdr & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Function

'local error handler
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Purchase Order Add Sub ComHdr err=" & Ern & " " & Erd
        ' While testing, Stop breaks into the debugger and Resume retries the statement that
        ' failed.
        If MyTesting Then
            If Ern = -2147220725 Or Ern = ErrFunctionNotSupported438 Then
                Resume Next
            Else
                Stop

                Resume
            End If
        Else
            If Ern = -2147220725 Or Ern = ErrFunctionNotSupported438 Then
                Resume Next
            End If
        End If
        ' Any other error shows the prompt and leaves the function with its result still False.
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate",
                         MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Exit Function

    End Function

    ''' <summary>
    ''' Builds one sales order add request in the shared RequestMsgSet and sets its type. It then
    ''' hands the request to DoCommonSalesAddSub, whose result becomes this function's result.
    ''' </summary>
    Function SalesOrderAddSub(Optional ByRef pName As String = "",
                             Optional ByRef pDate As String = "", Optional ByRef pMemo As String = "",
                              Optional ByRef pPending As String = "",
                              Optional ByRef pListID As String = "",
                              Optional ByRef pTemplate As String = "",
                              Optional ByRef pTemplateListid As String = "",
                              Optional ByRef pShipMethod As String = "",
                              Optional ByRef pRep As String = "",
                              Optional ByRef pClass As String = "", Optional ByRef pClassListID As String = "",
                              Optional ByRef pPONum As String = "", Optional ByRef pRefNo As String = "",
                              Optional ByRef pCFAR() As String = Nothing,
                              Optional ByVal pType As ENSalesOrderType = -1,
                              Optional ByRef pOutReason As String = "") As Boolean
        Dim bPending As Boolean
        Dim BadOp As ENSalesOrderType

        Doing = "L"

        ' Reset so that a value left by an earlier call cannot trigger the abort message in the
        ' handler.
        retB = 0
        pOutReason = ""

        fnDebug("Sales Order Add Sub entered," & pName & "," & pDate, 5, False, True, True, False, False, 100000, 10000000L)

        ' An explicit pType of 0 or more wins. Otherwise the main form's option buttons decide,
        ' and with neither checked the type stays 0. Example: pType left at -1 with the layaway
        ' option checked gives sotLayaway.
        BadOp = 0
        If pType < 0 Then
            If frmMain.optSalesOrderSubLayaway.Checked Then
                BadOp = ENSalesOrderType.sotLayaway
            ElseIf frmMain.optSalesOrderSubWorkOrder.Checked Then
                BadOp = ENSalesOrderType.sotWorkOrder
            End If
        Else
            BadOp = pType
        End If

        ' An empty pPending falls back to the "mark pending" checkbox on the main form; any other
        ' string is converted to a Boolean.
        If Len(pPending) = 0 Then
            bPending = frmMain.chkMarkPending.Checked
        Else
            bPending = pPending 'accepts pending as a boolean or a string
        End If

        On Error GoTo ErrorHandler

        ' When the connection cannot be opened, the function returns False without setting
        ' pOutReason.
        If Not QBPOSOpen("", True, False, "", "") Then
            Exit Function
        End If

        ' Clearing the shared set removes any request still pending from another procedure.
        RequestMsgSet.ClearRequests()

        RequestMsgSet.Attributes.OnError = ENRqOnError.roeStop

        ' Kept in the module-level SalesOrderAdd, so the request is reachable outside this
        ' function.
        SalesOrderAdd = RequestMsgSet.AppendSalesOrderAddRq ' "<SalesOrderAddRq requestid=""1""><SalesOrderAdd>")

        ' The enum is sent as its integer value.
        QBPOSSetVal(SalesOrderAdd.SalesOrderType, CInt(BadOp), False, "", Nothing, 0, True)

        SalesOrderAddSub = DoCommonSalesAddSub(SalesOrderAdd,
                                             pShipMethod, pRep,
                                             "", pCFAR, "", "",
                                             "", pOutReason)

ExitHere:
        fnDebug("Sales Order Add Sub exit " & SalesOrderAddSub & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Function

ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description

        pOutReason = "Sales Order Add Sub Err=" & Ern & " " & Erd

        ' These codes are treated as non-fatal and skipped, here as well as outside testing.
        If Ern = -2147220725 OrElse Ern = qbErrNotsupported OrElse Ern = ErrFunctionNotSupported438 Then
            Resume Next
        End If

        If MyTesting Then
            Stop
            Resume

        End If
        ' The error text is prefixed before it is shown, and the caller receives the same text
        ' through pOutReason.
        pOutReason = "Unable to complete Sales Order Add " & vbCrLf & pOutReason
        DoErrorsNoReturnStd(pOutReason, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ",
                            MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        ' When retB is 2 after the prompt, the main form's status label reports the abort.
        If retB = MsgBoxResult.Cancel Then frmMain.lblMsg.Text = "Operation aborted (SOA38)"
        ' Clears the error and leaves through ExitHere, so the exit is still logged.
        Resume ExitHere

    End Function

End Module
