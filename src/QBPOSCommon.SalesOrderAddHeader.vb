Imports Interop.qbposfc4

Partial Module QBPOSCommon


    ''' <summary>
    ''' Returns True when the order was built, or when the user answers Yes or No on the
    ''' missing-customer prompt; pOutReason carries the reason on failure or cancel.
    ''' </summary>
    Public Function SalesOrderAddSubComHdr(ByRef pName As String, Optional ByRef pShipMethod As String = "",
                                           Optional ByRef pMemo As String = "",
                                           Optional ByRef pListID As String = "",
                                           Optional ByRef pRefNo As String = "",
                                           Optional ByRef pCFAR() As String = Nothing,
                                           Optional ByRef pRep As String = "",
                                           Optional pType As ENSalesOrderType = CType(-1, ENSalesOrderType),
                                           Optional ByRef pOutReason As String = "") As Boolean
        '  had to write this as there is no add on the back order type
        On Error GoTo L1
        Dim J As Integer
        Dim jj As Integer
        Dim L As Integer
        Dim M As Integer
        Dim Stat As String = ""
        Dim theErr As String = ""
        Dim OnBack As String = ""
        Dim OnBackDesc As String = ""
        Dim pType2 As String = ""
        Dim theMemo As String = ""
        Dim cnt As Integer
        ' retB is read after the cancel-capable dialogs below, so it is cleared first and a Cancel
        ' left over from an earlier call cannot stop this one.
        retB = 0 '      show they now have an quatity
        pOutReason = ""
        Dim pTp As ENSalesOrderType = Nothing
        ' The default of -1 marks pType as not passed, so the layaway and work order options on
        ' the main form choose the type; with neither checked, pTp keeps its default value.
        If pType < 0 Then
            If FormMain.optSalesOrderSubLayaway.Checked Then
                pTp = ENSalesOrderType.stSalesOrderTypeLayAway
            ElseIf FormMain.optSalesOrderSubWorkOrder.Checked Then
                pTp = ENSalesOrderType.stSalesOrderTypeWorkOrder
            End If
        Else
            pTp = pType
        End If
        fnDebug("Sales Order Add Sub ComHd entered " + pName, 5, False, True, True, False, False, 100000, 10000000)
        WhereAT = "SOASCH, Enterered "
        ' This check comes before the customer and name tests, so a repeat call also skips
        ' validation.
        If Doing = "L" Then
            Return True
        End If
        Doing = "L"
        If ThisCustomerListID = "" Then
            Msg = "Customer List ID is missing - not defined in QBPOS"
            DoErrorsNoReturnStdCancel(Msg, "ERROR",
                                  "Click YES to continue, NO to terminate, Cancel to STOP ",
                                          vbYesNoCancel, vbNo, False, False, True, vbOK, True, Nothing)
            ' Only Cancel leaves the result False; Yes or No return True with nothing added.
            If retB = vbCancel Then
                FormMain.lblMsg.Text = "Operation Canceled (SOASCH05905)"
                pOutReason = FormMain.lblMsg.Text
            Else
                SalesOrderAddSubComHdr = True
            End If
        Else
            WhereAT = "SOASCH, Name "
            ' An empty name ends the call with False and the message in pOutReason.
            If Len(pName) = 0 Then
                Msg = "Customer name required rec#=" & InCnt
                DoErrorsNoReturn(Msg, "ERROR" & vbTab & InCntWorkingOn & vbTab & Msg,
                                 "Click YES to continue, NO to terminate",
                                 vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
                pOutReason = Msg
            Else
                '      changed because of all the Under bar, hyphen issues.
                Call QBPOSOpen("", True, False, "", "")
                WhereAT = "SOASCH, After Open "
                RequestMsgSet.ClearRequests()
                ' roeStop makes the request set halt at the first failing request rather than run
                ' the rest.
                RequestMsgSet.Attributes.OnError = ENRqOnError.roeStop
                SalesOrderAdd = RequestMsgSet.AppendSalesOrderAddRq
                QBPOSSetVal(SalesOrderAdd.SalesOrderType, pTp, False, "", Nothing, 0, True)
                '      ############################################ status section
                GetFldIfThere(Stat, pgmFSOStatus, False, 0, False, Nothing, True)
                ' The mapped pgmFSOStatus field wins, then the status combo, and closed-if-paid
                ' overrides both; for example, no mapped value, combo "OPEN", closed-if-paid
                ' checked, IsPaid True and an empty closed-status box gives "CLOSED".
                If Stat = "" Then
                    Stat = FormMain.cboTempSOStatus.Text
                End If
                If FormMain.chkSOClosedIfPaid.Checked = True Then
                    If IsPaid = True Then
                        Stat = FormMain.txtSOClosedStatus.Text
                        If Stat = "" Then
                            Stat = "CLOSED"
                        End If
                    End If
                End If
                ' The request then goes to DoCommonSalesAddSub with the ship method, rep, custom
                ' fields and reference number, and its Boolean becomes this function's result.
                QBPOSSetVal(SalesOrderAdd.SalesOrderStatusDesc, Stat, False, "", Nothing, 0, True)
                '      ############################################ Reference is now design for PNo storage
                If Not pRefNo = "" Then
                    cnt = cnt
                End If
                '      ############################################# Add common fields and items
                SalesOrderAddSubComHdr = DoCommonSalesAddSub(SalesOrderAdd, pShipMethod, pRep, "",
                pCFAR, "", pRefNo, "",
                pOutReason)
            End If
        End If
L0:
        fnDebug("Sales Order Add Sub com hdr exit " & SalesOrderAddSubComHdr & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function
L1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Sales Order Add Sub Com Hdr Err=" & Ern & " " & Erd
        If MyTesting Then
            ' While testing, these two codes are skipped too; any other error stops in the
            ' debugger, and Resume retries the failing statement.
            If Ern = -2147220725 Or Ern = ErrFunctionNotSupported438 Then
                Resume Next
            End If
            Stop
            Resume
        End If
        If Ern = -2147220725 Or Ern = ErrFunctionNotSupported438 Then
            Resume Next
        End If
        ' Negative codes show a Yes/No dialog and leave from inside the handler, which skips the
        ' exit log and returns the result already set.
        If Ern < 0 Then
            Msg = "Invoice Failed " + vbCrLf + Msg
            pOutReason = Msg
            DoErrorsNoReturn(Msg, "ERROR" & vbTab & InCntWorkingOn & vbTab & Msg,
                             "Click YES to continue, NO to terminate",
                             vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
        Else
            pOutReason = Msg
            DoErrorsNoReturnStdCancel(Msg, ErrorToString(),
                                        "Click YES to continue, NO to terminate, Cancel to STOP ",
                                        vbYesNoCancel, vbNo, False, False, True, vbOK, True, Nothing)
            If retB = vbCancel Then
                FormMain.lblMsg.Text = "Operation Canceled (SOASCH9742)"
            End If
            ' Other errors put the message in pOutReason, allow Cancel, and jump to L0 so that the
            ' exit is still logged.
            Resume L0
        End If
    End Function


End Module
