Imports Interop
Imports VelmeLor.CommonM
Imports VelmeLor.CommonHeadingsM

Partial Module QBPOSCommon
#Disable Warning BC42105, BC42106, BC42107, BC42108, BC42109 ' Function doesn't return a value on all code paths
#Disable Warning BC42105, BC42106, BC42107, BC42108, BC42109 ' Function doesn't return a value on all code paths


#Enable Warning BC42105, BC42106, BC42107, BC42108, BC42109 ' Function doesn't return a value on all code paths
#Enable Warning BC42105, BC42106, BC42107, BC42108, BC42109 ' Function doesn't return a value on all code paths

    ''' <summary>
    ''' Returns True only when the last response handled succeeded; it returns False when nothing
    ''' was sent, on a reported error, and on a stop. The shared retB is set to 2 when the run is
    ''' stopped or cancelled. pOutReason carries the error text, and pCollection receives the
    ''' returned line items when pGetLines is set.
    ''' </summary>
    Public Function qbPOSDoRequest(Optional ByRef pID As String = "", Optional ByRef pGetLines As Boolean = False,
                            Optional ByRef pRequestMsgSet As qbposfc4.IMsgSetRequest = Nothing,
                            Optional ByRef pResponseMsgSet As qbposfc4.IMsgSetResponse = Nothing,
                            Optional ByRef pClearDoing As Object = False, Optional ByRef pReportErr As Object = True,
                            Optional ByRef pCollection As Collection = Nothing, Optional pClear As Boolean = True,
                            Optional pRetry As Boolean = True,
                            Optional pIgnoreNotInList As Boolean = True, Optional pReportStandErr As Boolean = False,
                            Optional ByRef pOutReason As String = "") As Boolean
        Dim L, i As Integer
        Dim OK As Boolean
        Dim Str As String
        Dim Ndx As Integer
        Dim ReqXMLDoc As String
        Dim FAmt As String
        Dim V As String
        ' Despite its name, this flag records that one automatic balance fix has already been
        ' tried, so a receipt that is still unbalanced is resent only once.
        Dim ResponseOK As Boolean = False
        Dim ErrRepeat As Short = 0
        ' Resets the shared stop/cancel code so that a 2 left by an earlier call is not mistaken
        ' for a new cancel.
        retB = 0
        pOutReason = ""
        Try
            V = "qbpos Do Request Entered " & pID
            fnDebug(V, 5, False, True, True, False, False, 100000, 10000000L)

            If MyTesting Then i = i

            Dim Msgs As qbposfc4.IMsgSetRequest
            Msgs = RequestMsgSet

            If pRequestMsgSet IsNot Nothing Then Msgs = pRequestMsgSet

            ' Requests at or below MinReqLen characters are skipped entirely, and the function
            ' falls through to Fini with OK still False.
            If Len(Msgs.ToXMLString()) > MinReqLen Then
                Dim CanRetry As Boolean = False
                ' A pending stop request is used up here: the flag is cleared, retB becomes 2 and
                ' nothing is sent.
                If bStop Then
                    bStop = False
                    retB = 2
                    GoTo Fini
                End If

                ' Returns and exchanges are posted as sales. Only the first tender of the first
                ' tender list present has its sign flipped, rounded to cents; for example, a cash
                ' return tender of 25.00 becomes -25.00. This runs before ReDo, so a retry does
                ' not flip the sign a second time.
                If UseSalesReceiptType = qbposfc4.ENSalesReceiptType.stReturn OrElse UseSalesReceiptType = qbposfc4.ENSalesReceiptType.stExchange Then
                    SalesReceiptAdd.SalesReceiptType.SetValue(qbposfc4.ENSalesReceiptType.stSale)
                    If SalesReceiptAdd.TenderCreditCardAddList IsNot Nothing Then
                        D = -SalesReceiptAdd.TenderCreditCardAddList.GetAt(0).TenderAmount.GetValue()
                        SalesReceiptAdd.TenderCreditCardAddList.GetAt(0).TenderAmount.SetValue(Math.Round(D, 2))
                    ElseIf SalesReceiptAdd.TenderCashAddList IsNot Nothing Then
                        D = -SalesReceiptAdd.TenderCashAddList.GetAt(0).TenderAmount.GetValue()
                        SalesReceiptAdd.TenderCashAddList.GetAt(0).TenderAmount.SetValue(Math.Round(D, 2))
                    ElseIf SalesReceiptAdd.TenderAccountAddList IsNot Nothing Then
                        D = -SalesReceiptAdd.TenderAccountAddList.GetAt(0).TenderAmount.GetValue()
                        SalesReceiptAdd.TenderAccountAddList.GetAt(0).TenderAmount.SetValue(Math.Round(D, 2))
                    ElseIf SalesReceiptAdd.TenderGiftAddList IsNot Nothing Then
                        D = -SalesReceiptAdd.TenderGiftAddList.GetAt(0).TenderAmount.GetValue()
                        SalesReceiptAdd.TenderGiftAddList.GetAt(0).TenderAmount.SetValue(Math.Round(D, 2))
                    ElseIf SalesReceiptAdd.TenderDebitCardAddList IsNot Nothing Then
                        D = -SalesReceiptAdd.TenderDebitCardAddList.GetAt(0).TenderAmount.GetValue()
                        SalesReceiptAdd.TenderDebitCardAddList.GetAt(0).TenderAmount.SetValue(Math.Round(D, 2))
                    ElseIf SalesReceiptAdd.TenderGiftCardAddList IsNot Nothing Then
                        D = -SalesReceiptAdd.TenderGiftCardAddList.GetAt(0).TenderAmount.GetValue()
                        SalesReceiptAdd.TenderGiftCardAddList.GetAt(0).TenderAmount.SetValue(Math.Round(D, 2))
                    Else
                        V = "QB POS Do Request - Unknown tender type "
                        fnDebug(V, 5, False, True, True, False, False, 100000, 10000000L)
                    End If
                End If
' Retry target after an automatic balance fix has changed the request.
ReDo:
                ' Empties the caller's collection on each attempt, so lines from a failed attempt
                ' are not kept next to those from the retry.
                If pGetLines Then CollectionClear(pCollection)

                ' In XML mode the request is sent as text so that the placeholders can be swapped
                ' for the stored descriptions. Each placeholder is replaced only at its first
                ' occurrence. The request set is then rebuilt from the edited text, so later
                ' logging works on that version; clearing empties both it and the original set.
                If FormSpecial.chkPOSXMLDescLenFix.Checked Then
                    ReqXMLDoc = Msgs.ToXMLString
                    If MyTesting Then

                    End If
                    Dim srchstr, repstr As String
                    srchstr = ""
                    repstr = ""
                    For i = 0 To QBPOSXMLDesc1Ndx - 1
                        srchstr = "<Desc1>" & "%desc1" & Format(i, "00") & "%"
                        repstr = "<Desc1>" & QBPOSXMLDesc1AR(i)
                        ReqXMLDoc = Replace(ReqXMLDoc, srchstr, repstr, 1, 1)
                    Next
                    For i = 0 To QBPOSXMLDesc2Ndx - 1
                        srchstr = "<Desc2>" & "%desc2" & Format(i, "00") & "%"
                        repstr = "<Desc2>" & QBPOSXMLDesc2AR(i)
                        ReqXMLDoc = Replace(ReqXMLDoc, srchstr, repstr, 1, 1)
                    Next

                    ' Only an ampersand with a space on each side is escaped; "A & B" becomes "A
                    ' &amp; B", while "A&B" is left as it is.
                    ReqXMLDoc = Replace(ReqXMLDoc, " & ", " &amp; ")

                    V = "QBPOSTrace Request " & vbTab & ReqXMLDoc
                    fnDebug(V, 39, False, True, True, False, False, 100000, 10000000L)

                    pResponseMsgSet = QBPOSSessionManager.DoRequestsFromXMLString(ReqXMLDoc)
                    Msgs = QBPOSSessionManager.ToMsgSetRequest(ReqXMLDoc)
                Else
                    V = "QBPOSTrace Request " & vbCrLf & Msgs.ToXMLString()
                    fnDebug(V, 39, False, True, True, False, False, 100000, 10000000L)
                    pResponseMsgSet = QBPOSSessionManager.DoRequests(Msgs)
                End If

                ' The description buffers are emptied after every send and resized to 41 slots (0
                ' to 40), so the next request numbers its placeholders from 00 again.
                QBPOSXMLDesc1Ndx = 0
                ReDim QBPOSXMLDesc1AR(QBPOSXMLDesc1Ndx + 40)
                QBPOSXMLDesc2Ndx = 0
                ReDim QBPOSXMLDesc2AR(QBPOSXMLDesc2Ndx + 40)

                ' Each response in the set is checked in order. The first error leaves the loop
                ' through Fini, so later responses are not examined.
                For i = 0 To pResponseMsgSet.ResponseList.Count - 1
                    Response = pResponseMsgSet.ResponseList.GetAt(i)
                    StatusCode = Response.StatusCode
                    StatusMessage = Response.StatusMessage
                    StatusSeverity = Response.StatusSeverity
                    OK = False
                    ' A zero code or the severity "Warning" marks this response as successful for
                    ' now.
                    If StatusCode = 0 OrElse StatusSeverity = "Warning" Then OK = True

                    V = "QBPOSTrace Response " & vbTab & Response.StatusCode & " " _
                       & Response.StatusMessage
                    fnDebug(V, 39, False, True, True, False, False, 100000, 10000000L)

                    Msg = pID & " Status: Code = " & StatusCode & ", Message = " &
                                StatusMessage & ", Severity = " & StatusSeverity & vbCrLf &
                                "Name=" & TheName & " Order=" & OrderIDStr & " Record#=" & CStr(InCntWorkingOn)

                    ' A nonzero code counts as a failure unless the severity is exactly "Info".
                    ' This overrides the OK set just above, even when the severity is "Warning".
                    If StatusCode <> 0 AndAlso StatusSeverity <> "Info" Then

                        ErrRepeat += 1
                        OK = False

                        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
                        V = "ResponseXML " & pResponseMsgSet.ToXMLString
                        fnDebug(V, 5, False, True, True, False, False, 100000, 10000000L)

                        V = "RequestXML " & vbCrLf & Msgs.ToXMLString()
                        fnDebug(V, 5, False, True, True, False, False, 100000, 10000000L)

                        ' The full status text is handed back to the caller as the reason for
                        ' failure.
                        pOutReason = Msg

                        ' An automatic balance fix is tried only when both company options are
                        ' ticked and no fix has yet been tried for this call.
                        If FormQBCompany.chkNotInBalActive.Checked AndAlso
                        FormQBCompany.optTempSalesReceipt.Checked AndAlso
                        Not ResponseOK Then
                            ' Code 20004 is the not-balanced status shown in the examples below;
                            ' no other code is adjusted.
                            If StatusCode = 20004 Then

                                ' Example: The receipt is not balanced.  Undefined amount is 0.0200.  
                                ' Two decimal places are allowed; you may need to check for rounding.
                                ' Example: The receipt is not balanced.  Undefined amount is -0.0300.
                                ' Two decimal places are allowed; you may need to check for rounding.

                                Ndx = InStr(StatusMessage, NotBalancedCon)
                                If Ndx > 0 Then
                                    Ndx += Len(NotBalancedCon)

                                    ' Takes everything after the prefix up to the end of the
                                    ' message, trims it and removes one trailing period; for
                                    ' example, "...Undefined amount is -0.0300." gives "-0.0300",
                                    ' which FixVal turns into D2.
                                    Str = Trim(Mid(StatusMessage, Ndx))
                                    If Str.ToString.EndsWith(".") Then Str = Left(Str, Len(Str) - 1)
                                    D2 = FixVal(Str, False, True)

                                    ' The limit is the absolute value of the number in the text
                                    ' box once any "%" is removed; "-5" and "5%" both give 5.
                                    Dim MaxAdj = Math.Abs(Val(Replace(FormQBCompany.txtNotInBalanceAutoAdjustMax.Text, "%", "")))

                                    ' A percent limit is turned into an amount of the record's Amt
                                    ' field (FAmt); for example, "2%" with FAmt = 150 gives
                                    ' 2 / 100 * 150 = 3. If FAmt is not numeric, the plain number 2
                                    ' is kept.
                                    If FormQBCompany.txtNotInBalanceAutoAdjustMax.Text <> "" AndAlso FormQBCompany.txtNotInBalanceAutoAdjustMax.Text.Contains("%") Then
                                        GetFldIfThere(FAmt, pgmFAmt)
                                        If IsNumeric(FAmt) Then
                                            MaxAdj /= 100
                                            MaxAdj *= FixVal(FAmt, False, True)
                                        Else

                                        End If

                                    End If

                                    ' The limit is rounded to cents with .NET's default
                                    ' banker's rounding, so 0.125 gives 0.12.
                                    MaxAdj = Math.Round(MaxAdj, 2)
                                    ' The fix is applied only when the size of the difference is
                                    ' within the limit; for example, D2 = 0.02 with a limit of 1
                                    ' passes.
                                    If Math.Abs(D2) <= MaxAdj Then
                                        V = "qb POS Do Request AutoAdj MaxAdj=" & CStr(MaxAdj) & " diff=" & D2
                                        fnDebug(V, 5, False, True, True, False, False, 100000, 10000000L)

                                        ' When an overage item is chosen, the difference is posted
                                        ' as an extra receipt line carrying -D2, so 0.02 becomes a
                                        ' line value of -0.02. When no item is chosen, a tender is
                                        ' added instead.
                                        If FormQBCompany.cboItemOverage.Text <> "" AndAlso FormQBCompany.txtNotInBalanceAutoAdjustMax.Text <> "" Then
                                            V = "qb POS Do Request AutoAdj add item MaxAdj=" & CStr(MaxAdj)
                                            fnDebug(V, 5, False, True, True, False, False, 100000, 10000000L)
                                            V = ""
                                            Dim V1 = ""
                                            Dim V2 = ""
                                            Dim V4 = ""
                                            Dim V5a = ""
                                            Dim V5 = CStr(-D2)
                                            Dim V98 = ""
                                            Dim V44 = ""
                                            Dim V6 As String = Nothing
                                            Dim V7 = ""
                                            Dim V8 = ""
                                            Dim V9 = ""
                                            Dim V10 = ""
                                            Dim V11 As Boolean = False
                                            Dim V12 = ""
                                            Dim V13 = ""
                                            Dim V14 = ""
                                            Dim V120 As String() = Nothing
                                            ' The request set is picked again and an INFO retry
                                            ' entry is logged only when SalesReceiptLineAddSub
                                            ' returns False; the resend below happens either way.
                                            If Not SalesReceiptLineAddSub(V, V1, V2, V4, V5a, V5, ItemOverageDesc, ItemOverageDesc2, True, V98, V44,
                                                                          V6, V7, V8, V9,
                                                                          V10, V11, V12,
                                                                          V13, V14,
                                                                          V120, "", "", 0, ItemOverageListID, False, pOutReason) Then
                                                Msgs = RequestMsgSet
                                                If pRequestMsgSet IsNot Nothing Then Msgs = pRequestMsgSet
                                                Msg = "QB POS Do Request attempting retry for auto Adjust out of balance amt=" &
                                                D2
                                                V14 = "INFO" & vbTab & Msg
                                                WriteLog(V14, False, CStr(D2), TheName, TheRefNo, "SalesReceipt", TheDate, "")
                                            End If
                                        Else
                                            ' Without an overage item, the difference is added as
                                            ' a new tender of D2: an on-account tender when that
                                            ' option is ticked, otherwise a cash tender.
                                            If FormQBCompany.chkSalesReceiptShortIsOnAccount.Checked Then
                                                V = "qb POS Do Request AutoAdj add tender OnAccount MaxAdj=" & CStr(MaxAdj) & " diff=" & D2
                                                fnDebug(V, 5, False, True, True, False, False, 100000, 10000000L)
                                                TenderAccountAdd = SalesReceiptAdd.TenderAccountAddList.Append()
                                                TenderAccountAdd.TenderAmount.SetValue(D2)
                                                Msgs = RequestMsgSet
                                                If pRequestMsgSet IsNot Nothing Then Msgs = pRequestMsgSet
                                                Msg = "QB POS Do Request attempting retry for auto Adjust " & D2
                                                V = "INFO" & vbTab & Msg
                                                WriteLog(V, False, CStr(D2), TheName, TheRefNo, "SalesReceipt", TheDate, "")
                                            Else
                                                V = "qb POS Do Request AutoAdj add tender cash MaxAdj=" & CStr(MaxAdj) & " diff=" & D2
                                                fnDebug(V, 5, False, True, True, False, False, 100000, 10000000L)
                                                TenderCashAdd = SalesReceiptAdd.TenderCashAddList.Append()
                                                TenderCashAdd.TenderAmount.SetValue(D2)
                                                Msgs = RequestMsgSet
                                                If pRequestMsgSet IsNot Nothing Then Msgs = pRequestMsgSet
                                                Msg = "QB POS Do Request attempting retry for auto Adjust " & D2
                                                V = "INFO" & vbTab & Msg
                                                WriteLog(V, False, CStr(D2), TheName, TheRefNo, "SalesReceipt", TheDate, "")
                                            End If

                                        End If
                                        ' Marks the single fix as used and resends. The resend
                                        ' uses pRequestMsgSet when the caller supplied it,
                                        ' otherwise RequestMsgSet.
                                        ResponseOK = True
                                        Msgs = RequestMsgSet
                                        If pRequestMsgSet IsNot Nothing Then Msgs = pRequestMsgSet
                                        GoTo ReDo
                                    End If
                                End If
                            End If

                        End If

                        ' With error reporting off, the call returns False at once, with the
                        ' reason already in pOutReason.
                        If Not pReportErr Then GoTo Fini
                        ' The prompt lets the user continue or stop; when retB comes back as 2,
                        ' the run is marked as cancelled on the main form.
                        DoErrorsNoReturnStdCancel(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ",
                                                  MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                        If retB = MsgBoxResult.Cancel Then
                            frmMain.lblMsg.Text = "Operation canceled (QDOREQ002263)"
                            GoTo Fini
                        End If
                        If MyTesting Then

                        End If
                        ' Every reported error ends the call here, which also skips the clearing
                        ' of requests at the end, so the failed request set stays filled.
                        GoTo Fini

                    Else
                        ' A sales order query stores the order's transaction and customer IDs and,
                        ' on request, adds each order line to pCollection.
                        If Response.Type.GetValue() = qbposfc4.ENResponseType.rtSalesOrderQueryRs Then
                            SalesOrderRet = Response.Detail
                            TxnId = SalesOrderRet.TxnID.GetValue()
                            ListID = SalesOrderRet.CustomerListID.GetValue()
                            If pGetLines Then
                                For Ndx = 0 To SalesOrderRet.SalesOrderItemRetList.Count - 1
                                    SalesOrderItemRet = SalesOrderRet.SalesOrderItemRetList.GetAt(Ndx)
                                    If pCollection IsNot Nothing Then pCollection.Add(SalesOrderItemRet)
                                Next
                            End If
                        ElseIf Response.Type.GetValue() = qbposfc4.ENResponseType.rtSalesReceiptQueryRs Then
                            SalesReceiptRet = Response.Detail
                            TxnId = SalesReceiptRet.TxnID.GetValue()
                            ' A receipt can have no customer, and ListID is then set to an empty
                            ' string rather than read.
                            If SalesReceiptRet.CustomerListID Is Nothing Then
                                ListID = ""
                            Else
                                ListID = SalesReceiptRet.CustomerListID.GetValue()
                            End If
                            ' The line items are collected only when pGetLines is set and the
                            ' receipt's SalesReceiptItemRetList is not Nothing.
                            If pGetLines AndAlso SalesReceiptRet.SalesReceiptItemRetList IsNot Nothing Then
                                For Ndx = 0 To SalesReceiptRet.SalesReceiptItemRetList.Count - 1
                                    SalesReceiptItemRet = SalesReceiptRet.SalesReceiptItemRetList.GetAt(Ndx)
                                    If pCollection IsNot Nothing Then pCollection.Add(SalesReceiptItemRet)
                                Next
                            End If
                        End If
                    End If
                Next  'i

                ' Requests are cleared only after every response was handled without error, so the
                ' next call starts from an empty set.
                If pClear Then Msgs.ClearRequests()
                If pClear AndAlso pRequestMsgSet IsNot Nothing Then pRequestMsgSet.ClearRequests()
                If pClear AndAlso pRequestMsgSet Is Nothing Then RequestMsgSet.ClearRequests()
            End If

        Catch ex As Exception
            ' The reason combines the error number, the exception message and any inner exception
            ' message. OK is set to False, so an exception always returns False.
            OK = False
            pOutReason = "QB POS Do Request Err=" & CStr(Err.Number) & " " & ex.Message
            If ex.InnerException IsNot Nothing Then pOutReason &= " " & ex.InnerException.Message
            If MyTesting Then Debugger.Break()
            DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason,
                             "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try

' Common exit for success, skipped requests, stops and errors: it clears Doing when asked and logs
' the result.
Fini:
        If CBool(pClearDoing) Then Doing = ""
        V = "QB POS Do Request Exit " & OK & " " & pOutReason & " " & StatusCode & " " & StatusMessage
        fnDebug(V, 5, False, True, True, False, False, 100000, 10000000L)

        ' The result reflects only the last response evaluated, not every response in the set.
        Return OK
    End Function


End Module
