Imports Interop.qbposfc4
Imports VelmeLor.CommonM

Partial Module QBPOSCommon

#Region "DoSalesReceiptQuerySub"
    ''' <summary>
    ''' Filters are tried in the order TxnID, receipt number, comments, then date ranges, and the
    ''' first non-empty one is used. Receipts go into pColTrns and their item lines into pColItems;
    ''' both must be non-Nothing whenever a receipt is kept, because Add is called on them directly.
    ''' The result is True on normal completion, including an SDK error response or status code 1.
    ''' It is False on cancellation (retB = 2) and after the error handler, which ends without a
    ''' Return.
    ''' </summary>
    Public Function SalesReceiptQuerySub(Optional ByVal pName As String = "", Optional ByVal pRefNo As String = "",
                            Optional ByVal pListID As String = "", Optional ByVal pFromTrnsDate As String = "",
                            Optional ByVal pToTrnsDate As String = "", Optional ByVal pFromModDate As String = "",
                            Optional ByVal pToModDate As String = "", Optional ByVal pFromModTime As String = "", Optional ByVal pToModTime As String = "", Optional ByRef pColTrns As Collection = Nothing,
                            Optional ByRef pColItems As Collection = Nothing, Optional ByVal pUseIteration As Boolean = True, Optional ByVal pIterationMax As Short = 500, Optional ByVal pGetLines As Boolean = True, Optional ByVal pTxnID As String = "", Optional ByVal pComments As String = "", Optional ByVal pTypeAR() As ENSalesReceiptType = Nothing, Optional ByRef pOutSalesReceiptRet As ISalesReceiptRet = Nothing, Optional ByRef pOutTxnID As String = "", Optional ByRef pOutReason As String = "") As Boolean
        Dim ItemX As Integer, BillAddrCnt As Integer, ShipAddrCnt As Integer, LineBackOrdInt As Integer
        Dim sFullName As String = "", DueDateStr As String = "", BillDateStr As String = "", FQ As String = ""
        Dim iteratorIDStr As String = "", iteratorRemainingCountInt As Integer = 0, ModTimeStr As String = "", TrnsDateStr As String = "", iteratorIDBol As Boolean = False,
            iteratorRemainingCountBol As Boolean = False, x As Integer = 0,
            nowModTimeStr As String = "", ModDateADO As String = "", LoopCnt As Long = 0

        ' Any runtime error goes to Err_, including COM errors from the SDK and a CInt failure on
        ' a non-numeric pRefNo.
        On Error GoTo Err_

        WhereAT = "Query Sub"
        ' retB is the module-level result code; 2 marks a user cancellation throughout this
        ' function.
        retB = 0
        pOutReason = ""
        pOutTxnID = ""
        pOutSalesReceiptRet = Nothing

        fnDebug("Sales receipt Query Sub Entered " & pName & " ToModDate=" & pFromModDate & "/" & pFromModTime & "/" & pToModDate & "/" & pToModTime & "/" & pToTrnsDate & "/" & pToTrnsDate, 5, False, True, True, False, False, 100000, 10000000L)

        'Reset collection.
        CollectionClear(pColTrns)
        ' Both output collections are emptied first, so receipts from an earlier call never mix
        ' with this one.
        CollectionClear(pColItems)

        ' DoEvents lets a pending Stop click set bStop before any request is sent. The flag is
        ' cleared so the next call is not cancelled as well.
        Application.DoEvents()
        If bStop Then
            bStop = False
            retB = 2
            Return False
        End If

        ' The request set is reused, so old requests are dropped and exactly one query goes out
        ' per DoRequests.
        RequestMsgSetTQ.ClearRequests() 'Clear out any old requests

        'Build the query sales receipt request.
        SalesReceiptQuery = RequestMsgSetTQ.AppendSalesReceiptQueryRq
        iteratorIDStr = ""
        ' A lookup by receipt number or TxnID never iterates. With pTxnID set, iteratorIDBol ends
        ' False, the loop body runs once and then leaves by Exit Do.
        iteratorIDBol = IterationSupportedBol And pUseIteration
        ' Starting at 1 makes the Do While body run at least once.
        iteratorRemainingCountInt = 1
        If iteratorIDBol = True AndAlso pRefNo = "" AndAlso pTxnID = "" Then

            'Use iterator.
            Ern = 0
            ' itStart opens a new iterator and MaxReturned caps each page. With the default of
            ' 500, 1,200 matching receipts arrive as pages of 500, 500 and 200.
            SalesReceiptQuery.iterator.SetValue(ENiterator.itStart)
            If Ern = 0 Then
                If Ern = 0 Then SalesReceiptQuery.MaxReturned.SetValue(pIterationMax)
            Else
                iteratorIDBol = False
            End If
            iteratorIDBol = True
        Else
            iteratorIDBol = False
        End If

        If pTxnID <> "" Then
            SalesReceiptQuery.TxnID.SetValue(pTxnID)
        ElseIf pRefNo <> "" Then
            ' CInt throws on text such as "12A", which sends control to Err_.
            SalesReceiptQuery.ORSalesReceiptNumberFilters.SalesReceiptNumberFilter.SalesReceiptNumber.SetValue(CInt(pRefNo))
            SalesReceiptQuery.ORSalesReceiptNumberFilters.SalesReceiptNumberFilter.MatchNumericCriterion.SetValue(ENMatchNumericCriterion.mnEqualTo)
        ElseIf pComments <> "" Then
            SalesReceiptQuery.ORCommentsFilters.CommentsFilter.MatchStringCriterion.SetValue(ENMatchStringCriterion.msEqualTo)
            SalesReceiptQuery.ORCommentsFilters.CommentsFilter.Comments.SetValue(pComments)
        Else
            QBPOSSetVal(SalesReceiptQuery.ORTxnDateFilters.TxnDateRangeFilter.FromTxnDate, pFromTrnsDate, False, "", Nothing, 0, True)
            QBPOSSetVal(SalesReceiptQuery.ORTxnDateFilters.TxnDateRangeFilter.ToTxnDate, pToTrnsDate, False, "", Nothing, 0, True)

            If pFromModDate <> "" Then

                ' B is passed as the second argument of TimeModified.SetValue. It stays True only
                ' when a bare date with no time is given.
                B = True

                ModDateADO = pFromModDate

                If pFromModTime = "" Then
                    'pFromModDate contains both the date and time
                    x = InStr(pFromModDate, " ")
                    If x > 0 Then
                        nowModTimeStr = Trim(Mid(ModDateADO, x + 1))
                        ModDateADO = Trim(Left(ModDateADO, x - 1))
                        B = False
                        ModDateADO = GetDateTimeDBFormat(ModDateADO, nowModTimeStr, " ")
                    Else
                        'Just a date was passed in.
                    End If
                Else
                    'pFromModDate contains only the date
                    'pFromModTime contains the time
                    ModDateADO = pFromModDate
                    ModDateADO = GetDateTimeDBFormat(ModDateADO, pFromModTime, " ")

                    B = False
                End If

                'set the TimeModified filter
                If pToModDate = "" Then
                    ' With no upper bound, the filter matches receipts whose TimeModified is
                    ' greater than or equal to the from value.
                    SalesReceiptQuery.ORTimeModifiedFilters.TimeModifiedFilter.TimeModified.SetValue(ModDateADO, B)

                    SalesReceiptQuery.ORTimeModifiedFilters.TimeModifiedFilter.MatchNumericCriterion.SetValue(ENMatchNumericCriterion.mnGreaterThanEqual)
                Else
                    ' With pToModDate set, the from value goes into FromTimeModified and ModDateADO is
                    ' rebuilt from pToModDate. When that value holds no space, pToModTime supplies the
                    ' time instead.
                    SalesReceiptQuery.ORTimeModifiedFilters.TimeModifiedRangeFilter.FromTimeModified.SetValue(ModDateADO, B)
                    B = True
                    ModDateADO = pToModDate
                    x = InStr(ModDateADO, " ")
                    If x > 0 Then
                        'the date and time are both in the date variable
                        B = False
                        nowModTimeStr = Trim(Mid(ModDateADO, x + 1))
                        ModDateADO = Trim(Left(ModDateADO, x - 1))
                        ModDateADO = GetDateTimeDBFormat(ModDateADO, nowModTimeStr, " ")

                        B = False
                    Else
                        'The date is plain and the time is in pToModTime
                        If pToModTime <> "" Then
                            nowModTimeStr = pToModTime

                            B = False

                            ModDateADO = GetDateTimeDBFormat(ModDateADO, nowModTimeStr, " ")
                        End If
                    End If
                    SalesReceiptQuery.ORTimeModifiedFilters.TimeModifiedRangeFilter.ToTimeModified.SetValue(ModDateADO, B)
                End If

            End If 'if pFromModDate
        End If
        ' LoopCnt counts every receipt seen across all pages, including those the type check later
        ' skips, and feeds the progress label.
        LoopCnt = 0
        ' The loop ends when the iterator reports zero remaining, or through Exit Do after a
        ' single non-iterated request.
        Do While iteratorRemainingCountInt <> 0
            'This loop re-runs the request while the iterator has records remaining.
            ResponseMsgSetTQ = Nothing 'Response is set to Nothing now, so that it can be reset later.
            fnDebug("QBPOSTrace Request " & vbTab & RequestMsgSetTQ.ToXMLString, 39, False, True, True, False, False, 100000, 10000000L)
            ' A COM failure here jumps to Err_, which logs the request XML and, if it was set, the
            ' response XML.
            ResponseMsgSetTQ = QBPOSSessionManager.DoRequests(RequestMsgSetTQ)
            ResponseList = ResponseMsgSetTQ.ResponseList
            For x = 0 To ResponseList.Count - 1

                Response = ResponseList.GetAt(x)
                fnDebug("QBPOSTrace Response " & vbTab & Response.StatusCode & " " & Response.StatusMessage, 39, False, True, True, False, False, 100000, 10000000L)

                StatusCode = Response.StatusCode
                StatusMessage = Response.StatusMessage
                StatusSeverity = Response.StatusSeverity

                ' Only a nonzero code with Error severity stops processing; other severities fall
                ' through. After the error dialog, GoTo bye returns True, with StatusCode and
                ' StatusMessage holding the error.
                If StatusCode <> 0 And StatusSeverity = "Error" Then
                    Msg = "Error Processing Sales Receipt Query, " & vbCrLf & StatusCode & " " & StatusMessage
                    DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    GoTo bye
                End If

                If MyTesting = True Then Call XMLDeb(ResponseMsgSetTQ.ToXMLString, False, "", "Z:\Temp\RespRealx.xml", "")

                SalesReceiptRetList = Response.Detail  'All of the data is in the response.

                ' Status code 1 ends the query at bye and returns True, so no later pages are
                ' requested.
                If StatusCode = 1 Then
                    fnDebug("Sales receipt Query Sub statuscode=" & StatusCode, 5, False, True, True, False, False, 100000, 10000000L)
                    GoTo bye
                End If

                iRefCnt = 0

                ' An empty Detail is only logged; control still reaches the iterator step below.
                If SalesReceiptRetList Is Nothing Then
                    fnDebug("Sales Receipt Ret List is noting statusmsg=" & StatusMessage, 5, False, True, True, False, False, 100000, 10000000L)
                Else

                    Application.DoEvents()

                    ItemX = SalesReceiptRetList.Count 'Do Once

                    'A SalesReceiptRetList object contains a collection of SalesReceiptRet objects, the "leaves" of the SalesReceiptRetList object.
                    'Process ALL the SalesReceiptRet elements in the list.
                    For ItemX = 0 To SalesReceiptRetList.Count - 1

                        LoopCnt = LoopCnt + 1

                        'Process out the SalesReceiptRet structure.
                        SalesReceiptRet = SalesReceiptRetList.GetAt(ItemX)

                        'Set return item.
                        pOutSalesReceiptRet = SalesReceiptRet

                        If iteratorIDBol = False Then
                            iRefCnt = iRefCnt + 1
                            If iRefCnt >= iRefMax Then
                                iRefCnt = 0
                            End If
                        End If

                        Application.DoEvents()

                        ' Checked once per receipt. On cancel it returns False while the
                        ' collections keep the receipts already gathered.
                        If bStop Then
                            bStop = False
                            frmMain.lblMsg.Text = "Stopping in Sales Receipt Query Sub "
                            retB = 2
                            Return False
                        End If

                        'Check for sales receipt type.
                        'Receipts whose type is not in the array are skipped.
                        If pTypeAR Is Nothing Then
                            'No type check.
                        Else
                            For Each pType As ENSalesReceiptType In pTypeAR
                                If pType >= 0 Then
                                    If SalesReceiptRet.SalesReceiptType.GetValue = pType Then
                                        ' The GoTo leaves the For Each on the first match. If no
                                        ' entry matched, the Continue For below moves on to the
                                        ' next receipt without collecting it.
                                        GoTo ReadyForBusiness
                                    End If
                                Else
                                    Continue For
                                End If
                            Next
                            Continue For
                        End If

ReadyForBusiness:

                        pColTrns.Add(SalesReceiptRet)
                        ' Ends as the TxnID of the last receipt that passed the type check.
                        pOutTxnID = SalesReceiptRet.TxnID.GetValue()                     ' Add Query by TxnID.
                        If Not SalesReceiptRet.SalesReceiptItemRetList Is Nothing Then   ' Add Query by Items.
                            Dim myColRet As ISalesReceiptItemRetList = SalesReceiptRet.SalesReceiptItemRetList
                            For i As Short = 0 To myColRet.Count - 1
                                Dim myItemRet As ISalesReceiptItemRet = myColRet.GetAt(i)

                                BillAddrCnt = SalesReceiptRet.SalesReceiptItemRetList.Count
                                ' Item lines from all kept receipts go into one flat collection,
                                ' in receipt order.
                                pColItems.Add(myItemRet)

                                QBPOSGetVal(myItemRet.ItemNumber, ModDateADO, False, False)
                                QBPOSGetVal(myItemRet.ListID, ModDateADO, False, False)
                                QBPOSGetVal(myItemRet.ItemNumber.GetMaxValue, ModDateADO, False, False)

                                BillAddrCnt = BillAddrCnt
                            Next
                        End If
                    Next
                End If
            Next
            ' The iterator state comes from the last response handled. With one query per request
            ' set, that is the only response.
            If iteratorIDBol Then
                'Starts the re-running of the request until there are no more items.
                Application.DoEvents()
                If bStop Then
                    bStop = False
                    retB = 2
                    Return False
                End If
                iteratorIDStr = Response.iteratorID
                iteratorRemainingCountInt = Response.iteratorRemainingCount
                WhereAT = "Sales Receipt Query - bIterationIsOn"

                ' ClearRequests drops the previous query, so a fresh one is built carrying
                ' itContinue and the iteratorID returned by the server, to fetch the next page.
                RequestMsgSetTQ.ClearRequests() 'Clear out any old requests
                ' roeContinue sets the request set's OnError attribute for the continuation pages.
                RequestMsgSetTQ.Attributes.OnError = ENRqOnError.roeContinue
                'Build the query sales receipt request.
                SalesReceiptQuery = RequestMsgSetTQ.AppendSalesReceiptQueryRq
                SalesReceiptQuery.iterator.SetValue(ENiterator.itContinue)
                SalesReceiptQuery.iteratorID.SetValue(iteratorIDStr)
                SalesReceiptQuery.MaxReturned.SetValue(pIterationMax)

                ' With LoopCnt 1000 and 234 remaining, the label reads "Done 1,000 to go 234".
                frmMain.lblMsg.Text = "Doing Sales Receipts Iteration Done " & Format(LoopCnt, "#,###,##0") & " to go " & Format(iteratorRemainingCountInt, "#,###,##0")
                frmMain.Refresh()
            Else
                Exit Do
            End If
        Loop

' Common exit for normal completion, SDK error responses and status code 1; all return True.
bye:
        fnDebug("Sales receipt Query Sub exit ", 5, False, True, True, False, False, 100000, 10000000L)

        Return True
Err_:
        ' Number and description are copied first, before later calls can reset Err.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Sales Receipt Query sub Err=" & Ern & " " & Erd
        ModDateADO = "ERROR"

        ' This error number with "Catastrophic failure" in its description closes the POS session
        ' through QBPOSClose and downgrades the severity text to WARNING.
        If Ern = -2147418113 And InStr(Erd, "Catastrophic failure") > 0 Then
            ModDateADO = "WARNING"

            QBPOSClose(Msg)
        End If

        If MyTesting Then
            Debugger.Break()
            Return False
            If Ern = -2147418113 Then
            Else
                Resume
            End If

            Resume
        End If


        ' The request and response XML are logged to help diagnose the failure.
        If Not RequestMsgSetTQ Is Nothing Then
            fnDebug("Request " & RequestMsgSetTQ.ToXMLString, 5, False, True, True, False, False, 100000, 10000000L)
            If Not ResponseMsgSetTQ Is Nothing Then
                fnDebug("Response " & ResponseMsgSetTQ.ToXMLString, 5, False, True, True, False, False, 100000, 10000000L)
            Else
                fnDebug("Response is nothing", 5, False, True, True, False, False, 100000, 10000000L)
            End If
        Else
            fnDebug("Request is nothing", 5, False, True, True, False, False, 100000, 10000000L)
        End If

        Msg = "An internal problem has prevented this order from being processed (SRQS) " & vbCrLf & vbCrLf & Msg
        Dim myMsg As String = Msg
        Dim myPart2 As String = ModDateADO
        Dim myPart3 As String = "Click YES to continue, NO to terminate, Cancel to STOP "
        Dim myStyle As MsgBoxStyle = MsgBoxStyle.YesNoCancel
        Dim myDefault As MsgBoxResult = MsgBoxResult.No
        ' Stop-doing is requested only in the ERROR case, not after the session was closed for a
        ' catastrophic failure.
        Dim myStopDoing As Boolean = (ModDateADO = "ERROR")
        Dim myReThrow As Boolean = False
        Dim myLogErr As Boolean = True
        Dim myInstance As Integer = 1
        Dim myLogTerm As Boolean = True
        DoErrorsNoReturnStdCancel(myMsg, myPart2, myPart3, myStyle, myDefault, myStopDoing, myReThrow, myLogErr, myInstance, myLogTerm, Nothing)
        ' If retB is 2 after the error dialog, the label reports the cancellation. The function
        ' then ends without a Return and yields False.
        If retB = MsgBoxResult.Cancel Then
            frmMain.lblMsg.Text = "Operation Canceled (QPDR0ERR0)"
        End If
    End Function
#End Region ' DoSalesReceiptQuerySub

End Module
