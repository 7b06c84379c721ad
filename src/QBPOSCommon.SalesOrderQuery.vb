Imports VelmeLor.CommonM
Imports Microsoft.VisualBasic.ApplicationServices
Imports Newtonsoft

Partial Module QBPOSCommon


    ''' <summary>
    ''' Returns True only when the fetch loop ends normally. Every early exit leaves it False, with
    ''' the cause in pOutReason, or retB set to 2 for a user stop. Filters apply in precedence:
    ''' pTxnId first, then pRefNo, otherwise the date range. Matching orders and their item lines
    ''' are put into pColTrns and pColItems, which are passed by reference.
    ''' </summary>
    Function SalesOrderQuerySub(
            Optional ByVal pName As String = "",
            Optional ByVal pRefNo As String = "",
            Optional ByVal pTxnId As String = "",
            Optional ByVal pFromTrnsDate As String = "",
            Optional ByVal pToTrnsDate As String = "",
            Optional ByVal pFromModDate As String = "",
            Optional ByVal pToModDate As String = "",
            Optional ByVal pFromModTime As String = "",
            Optional ByVal pToModTime As String = "",
            Optional ByRef pColTrns As Collection = Nothing,
            Optional ByRef pColItems As Collection = Nothing,
            Optional ByVal pUseIteration As Boolean = True,
            Optional ByVal pIterationMax As Short = 500,
            Optional ByVal pGetLines As Boolean = True,
            Optional ByRef pOutReason As String = ""
                            ) As Boolean
        Dim iPos As Integer
        Dim sTime As String = ""
        Dim sDate As String = ""
        Dim TotRecs As Long = 0
        Dim TotLines As Long = 0
        ' Any runtime error, including COM failures from the SDK, jumps to Err_Renamed. That
        ' handler logs the request and response and shows a dialog.
        On Error GoTo Err_Renamed

        ' retB is shared; 2 marks a user-requested stop.
        retB = 0
        pOutReason = ""
        Dim Msg3 As String = "Sales Order Query Sub Entered " & pName & " from trans date=" & pFromTrnsDate & " to trans date=" & pToTrnsDate &
            " pFromModDate=" & pFromModDate & " pFromModTime=" & pFromModTime _
            & " pToModDate=" & pToModDate & " pToModTime=" & pToModTime
        fnDebug(Msg3, 5, False, True, True, False, False, 100000, 10000000L)

        ' Both output collections are emptied first, so results from an earlier call never mix
        ' with this one.
        CollectionClear(pColTrns)
        CollectionClear(pColItems)

        RequestMsgSetTQ.ClearRequests()

        SalesOrderQuery = RequestMsgSetTQ.AppendSalesOrderQueryRq()
        ' DoEvents lets a pending Stop click run. bStop is reset to False when consumed, so the
        ' next operation is not stopped as well.
        System.Windows.Forms.Application.DoEvents()
        If bStop Then
            bStop = False
            retB = 2
            GoTo exit_me
        End If

        Dim iteratorID As String = ""
        ' Paging is only used for broad date queries. A lookup by transaction id or order number
        ' is sent as a single unpaged request.
        Dim bIterationIsOn As Boolean = IterationSupportedBol And pUseIteration
        ' Starts at 1 so the request loop always runs at least once.
        Dim iteratorRemainingCount As Int32 = 1
        If bIterationIsOn And (pRefNo = "") And (pTxnId = "") Then
            Ern = 0
            ' itStart opens a server-side iterator. MaxReturned caps each page, for example 500
            ' orders per round trip with the default.
            SalesOrderQuery.iterator.SetValue(Interop.qbposfc4.ENiterator.itStart)
            If Ern = 0 Then
                If Ern = 0 Then SalesOrderQuery.MaxReturned.SetValue(pIterationMax)
            Else
                bIterationIsOn = False
            End If
            bIterationIsOn = True
        Else
            bIterationIsOn = False
        End If
        ' A transaction id wins outright: no order-number or date filter is added when it is set.
        If pTxnId <> "" Then
            SalesOrderQuery.TxnID.SetValue(pTxnId)
        Else

            If pRefNo <> "" Then
                ' Order number must match exactly (mscEqual), not as a prefix or substring.
                SalesOrderQuery.ORSalesOrderNumberFilters.SalesOrderNumberFilter.SalesOrderNumber.SetValue(pRefNo)
                SalesOrderQuery.ORSalesOrderNumberFilters.SalesOrderNumberFilter.MatchStringCriterion.SetValue(Interop.qbposfc4.ENMatchStringCriterion.mscEqual)
            Else
                ' Both transaction-date bounds go through QBPOSSetVal even when the strings are
                ' empty.
                QBPOSSetVal(SalesOrderQuery.ORTxnDateFilters.TxnDateRangeFilter.FromTxnDate, pFromTrnsDate, False, "", Nothing, 0, True)
                QBPOSSetVal(SalesOrderQuery.ORTxnDateFilters.TxnDateRangeFilter.ToTxnDate, pToTrnsDate, False, "", Nothing, 0, True)

                ' B starts True and is cleared whenever a time part is found. It is passed as the
                ' second SetValue argument, together with the date.
                If pFromModDate <> "" Then
                    B = True
                    sDate = pFromModDate
                    If pFromModTime = "" Then
                        ' Text after the first space is treated as the time. For example, a value
                        ' ending in " 13:45" is split into its date part and "13:45", which are
                        ' then rejoined by GetDateTimeDBFormat.
                        iPos = InStr(pFromModDate, " ")
                        If iPos > 0 Then
                            sTime = Trim(Mid(sDate, iPos + 1))
                            sDate = Trim(Left(sDate, iPos - 1))
                            B = False
                            sDate = GetDateTimeDBFormat(CDate(sDate), sTime, " ")
                        End If
                    Else 'pFromModTime <> ""
                        ' The date part of pFromModDate is joined with pFromModTime through
                        ' GetDateTimeDBFormat; if pFromModDate is not a date, sDate stays raw and
                        ' B stays True.
                        If IsDate(pFromModDate) Then
                            sDate = GetDateTimeDBFormat(CDate(pFromModDate).Date, pFromModTime, " ")
                            B = False
                        End If
                    End If
                    ' With only a start bound, the filter becomes "modified at or after" the
                    ' value, after TimeGMTAdjust and CDate.
                    If pToModDate = "" Then
                        sDate = TimeGMTAdjust(sDate)
                        SalesOrderQuery.ORTimeModifiedFilters.TimeModifiedFilter.TimeModified.SetValue(CDate(sDate), B)
                        SalesOrderQuery.ORTimeModifiedFilters.TimeModifiedFilter.MatchNumericCriterion.SetValue(Interop.qbposfc4.ENMatchNumericCriterion.mncGreaterThanEqual)
                    Else
                        ' When an end date is given, the start value goes into FromTimeModified and
                        ' sDate is rebuilt from pToModDate. Its time is taken from text after a
                        ' space, or else from pToModTime.
                        sDate = TimeGMTAdjust(sDate)
                        SalesOrderQuery.ORTimeModifiedFilters.TimeModifiedRangeFilter.FromTimeModified.SetValue(CDate(sDate), B)
                        B = True
                        sDate = pToModDate
                        iPos = InStr(sDate, " ")
                        If iPos > 0 Then
                            B = False
                            sTime = Trim(Mid(sDate, iPos + 1))
                            sDate = Trim(Left(sDate, iPos - 1))
                            sDate = GetDateTimeDBFormat(CDate(sDate), sTime, " ")
                            B = False
                        Else
                            If pToModTime <> "" Then
                                sTime = pToModTime
                                B = False
                                sDate = GetDateTimeDBFormat(CDate(sDate), sTime, " ")
                            End If
                        End If
                        sDate = TimeGMTAdjust(sDate)
                        SalesOrderQuery.ORTimeModifiedFilters.TimeModifiedRangeFilter.ToTimeModified.SetValue(CDate(sDate), B)
                    End If
                End If
            End If
        End If


        ResponseMsgSetTQ = Nothing

        While iteratorRemainingCount <> 0
            ResponseMsgSetTQ = Nothing

            ' Each page's request XML is traced before sending, so the log shows the iterator id
            ' used for every page.
            fnDebug("QBPOSTrace Request " & vbTab & RequestMsgSetTQ.ToXMLString(), 39, False, True, True, False, False, 100000, 10000000L)

            ResponseMsgSetTQ = QBPOSSessionManager.DoRequests(RequestMsgSetTQ)

            ResponseList = ResponseMsgSetTQ.ResponseList

            ' The set holds one query, so TotRecs grows once per page, not once per order.
            For i As Integer = 0 To ResponseList.Count - 1
                TotRecs = TotRecs + 1

                Response = ResponseList.GetAt(i)
                StatusCode = Response.StatusCode
                StatusMessage = Response.StatusMessage
                StatusSeverity = Response.StatusSeverity

                fnDebug("QBPOSTrace Response " & vbTab & Response.StatusCode & " " & Response.StatusMessage, 39, False, True, True, False, False, 100000, 10000000L)

                ' Only an error-severity status aborts. The user sees a YES/NO dialog and the
                ' function returns False.
                If StatusCode <> 0 And StatusSeverity = "Error" Then

                    Msg = "Error Processing Sales Order Query, " & vbCrLf & StatusCode & " " & StatusMessage
                    pOutReason = Msg
                    DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    GoTo exit_me
                End If

                SalesOrderRetList = Response.Detail

                ' Status 1 is the SDK's "no matching records" result. It also returns False, so a
                ' caller tells an empty result from a failure only through pOutReason.
                If StatusCode = 1 Then
                    pOutReason = "Sales Order Query Sub exit false status code " & StatusCode
                    GoTo exit_me
                End If
                iRefCnt = 0
                If SalesOrderRetList Is Nothing Then
                    pOutReason = "Sales Order Query Sub exit false Sales Order Ret List is nothing StatusMsg=" & StatusMessage
                    GoTo exit_me
                End If

                System.Windows.Forms.Application.DoEvents()

                ' Return False skips the exit log. Orders collected from earlier pages stay in the
                ' output collections.
                If bStop Then
                    bStop = False
                    retB = 2
                    Return False
                End If
                'Sales Order Query Detail
                For iCtr As Integer = 0 To SalesOrderRetList.Count - 1 'WalkSalesOrderQueryRet
                    SalesOrderRet = SalesOrderRetList.GetAt(iCtr)
                    iRefCnt = iRefCnt + 1
                    If iRefCnt >= iRefMax Then
                        iRefCnt = 0
                        frmMain.lblMsg.Text = "Doing Sales Orders " & iCtr & " out of " & SalesOrderRetList.Count
                        frmMain.Refresh()
                    End If
                    System.Windows.Forms.Application.DoEvents()
                    If bStop Then
                        bStop = False
                        frmMain.lblMsg.Text = "Stopping in Sales Order Query Sub "
                        retB = 2
                        GoTo exit_me
                    End If

                    ' Without iteration the counter is bumped a second time, so the label
                    ' refreshes twice as often.
                    If Not bIterationIsOn Then
                        iRefCnt = iRefCnt + 1
                        If iRefCnt >= iRefMax Then
                            iRefCnt = 0
                            frmMain.lblMsg.Text = "Doing Sales Order " & iCtr & " out of " & SalesOrderRetList.Count
                            frmMain.Refresh()
                        End If
                    End If

                    ' The SDK order objects themselves are collected, in the order they arrive.
                    pColTrns.Add(SalesOrderRet)


                    'Sales Order Query ItemLine
                    If SalesOrderRet.SalesOrderItemRetList IsNot Nothing Then

                        ' Item lines of every order are added to one flat collection, order after
                        ' order, line after line.
                        Dim SalesOrderItemRetList As Interop.qbposfc4.ISalesOrderItemRetList = SalesOrderRet.SalesOrderItemRetList

                        Dim SalesOrderItemRent As Interop.qbposfc4.ISalesOrderItemRet
                        For iItemCtr As Short = 0 To SalesOrderItemRetList.Count - 1
                            TotLines = TotLines + 1
                            SalesOrderItemRent = SalesOrderItemRetList.GetAt(iItemCtr)
                            iPos = SalesOrderRet.SalesOrderItemRetList.Count

                            pColItems.Add(SalesOrderItemRent)

                            ' sDate is reused as a scratch target here; the modified-date value it
                            ' held is no longer needed.
                            QBPOSGetVal(SalesOrderItemRent.ItemNumber, sDate, False, False)
                            QBPOSGetVal(SalesOrderItemRent.ListID, sDate, False, False)
                            QBPOSGetVal(SalesOrderItemRent.ItemNumber.GetMaxValue(), sDate, False, False)
                        Next
                    End If
                Next


            Next

            ' Paging state comes from the last response read. For example, 1,200 matches with a
            ' page size of 500 take three trips: remaining counts 700, 200, then 0, which ends the
            ' loop.
            If bIterationIsOn Then
                System.Windows.Forms.Application.DoEvents()
                If bStop Then
                    bStop = False
                    retB = 2
                    Return False
                End If

                iteratorID = Response.iteratorID
                iteratorRemainingCount = Response.iteratorRemainingCount
                WhereAT = "Sales Order Query - bIterationIsOn"
                RequestMsgSetTQ.ClearRequests()
                RequestMsgSetTQ.Attributes.OnError = 0 'rqStopOnError

                ' The continue request carries only the iterator id and page size. The filters
                ' from the first request are not set again.
                SalesOrderQuery = RequestMsgSetTQ.AppendSalesOrderQueryRq()
                SalesOrderQuery.iterator.SetValue(Interop.qbposfc4.ENiterator.itContinue)
                SalesOrderQuery.iteratorID.SetValue(iteratorID)
                SalesOrderQuery.MaxReturned.SetValue(pIterationMax)
                frmMain.lblMsg.Text = "Doing Sales Orders Iteration Done " & Format(TotRecs, "#,###,##0") & " to go " & Format(iteratorRemainingCount, "#,###,##0")
                frmMain.Refresh()
                fnDebug(frmMain.lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000L)
            Else
                ' Without iteration one round trip is all there is.
                Exit While
            End If
        End While

        SalesOrderQuerySub = True

' Shared exit for normal and aborted runs: it logs the result, the reason and the page and line
' totals.
exit_me:
        fnDebug("Sales Order Query Sub exit " & SalesOrderQuerySub & " " & pOutReason & " trans=" & Format(TotRecs, "#,###,##0") & " lines=" & Format(TotLines, "#,###,##0"), 5, False, True, True, False, False, 100000, 10000000L)
        Exit Function
Err_Renamed:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Sales Order Query Sub Err=" & Ern & " " & Erd
        sDate = "ERROR"
        ' This error code with "Catastrophic failure" text closes the POS session through
        ' QBPOSClose. The dialog is then labelled WARNING instead of ERROR.
        If Ern = -2147418113 And InStr(Erd, "Catastrophic failure") > 0 Then
            sDate = "WARNING"
            QBPOSClose(Msg)
        End If
        ' In testing mode execution breaks into the debugger, and Resume retries the failing line,
        ' except for the catastrophic-failure code.
        If MyTesting Then
            Stop
            If Ern <> -2147418113 Then Resume
        End If
        ' Request and response XML are logged, when present, to show what was sent and received at
        ' the time of the error.
        If RequestMsgSetTQ IsNot Nothing Then
            fnDebug("Request " & RequestMsgSetTQ.ToXMLString(), 5, False, True, True, False, False, 100000, 10000000L)

            If ResponseMsgSetTQ IsNot Nothing Then
                fnDebug("Response " & ResponseMsgSetTQ.ToXMLString(), 5, False, True, True, False, False, 100000, 10000000L)
            Else
                fnDebug("Response is nothing", 5, False, True, True, False, False, 100000, 10000000L)
            End If

        Else
            fnDebug("Request is nothing", 5, False, True, True, False, False, 100000, 10000000L)
        End If
        Msg = "An internal problem has prevented this order from being processed " & " (SOQS) " & vbCrLf & vbCrLf & Msg
        DoErrorsNoReturnStdCancel(Msg, sDate, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, sDate = "ERROR", False, True, MsgBoxResult.Ok, True, Nothing)
        ' retB is checked again after the dialog, and a value of 2 shows the canceled message.
        If retB = MsgBoxResult.Cancel Then frmMain.lblMsg.Text = "Operation Canceled (QPDR0ERR0)"
        pOutReason = Msg
        ' Resume clears the error and leaves through exit_me, so the function returns False with
        ' pOutReason set to the message.
        Resume exit_me

    End Function

End Module
