Imports System.ComponentModel
Imports System.Net.Mail
Imports ADODB
Imports Microsoft.Win32
Imports Newtonsoft.Json.Linq

Partial Module aaaBase

    ''' <summary>
    ''' Returns True when the multi-send option is off, when no requests are outstanding, or when
    ''' every wait and check finishes and the user continues past any warnings. Every early exit
    ''' (stop flag, prompt cancelled, retB of 2 after a logged failure, retry limit reached, or
    ''' other error) leaves the result False. pOutReason is cleared and then only echoed in the exit
    ''' trace.
    ''' </summary>
    Public Function DoMultiSendSyncCheckResults(Optional ByRef pOutReason As String = "") As Boolean
        'this routine is after interface a channel advisor and is doing the posts from the Start and Close routines with the pointers OrderSyncRequestsAR & OrderSyncXMLHTTPobjAR   

        On Error GoTo ERH
        ' Resets retB so the later checks for 2 (stopped) react only to what happens during this
        ' call.
        retB = 0 'info
        pOutReason = ""

        fnDebug("Do Multi Send Sync Check Results " & FormCartDefaults.chkCAMultiSendSyncs.Checked & " " & OrderIDSyncNdx & ", storendx=" & ThisStoreNdx)
        Dim i As String
        Dim j As String
        Dim ii As Integer
        Dim TimeoutStartTime As Integer
        Dim Dloop As Integer
        Dim WaitLoopCounter As Integer
        Dim sMsg As String
        Dim SyncPtrStart As Integer
        Dim TimeOut As Boolean
        Dim DoTimeOut As Boolean
        Dim TimeOutStr As String
        Dim Failures As String      'its not marked as sync
        Dim ErrorFoundTimeOut As Boolean
        Dim C1 As String
        Dim C2 As String

        Dim errFound As Boolean

        If FormCartDefaults.chkCAMultiSendSyncs.Checked Then
            ' OrderIDSyncNdx is the highest used slot, so slots 0 through OrderIDSyncNdx are
            ' visited, inclusive.
            If OrderIDSyncNdx >= 0 Then
                'go thru the objects waiting for them to come back 
                WhereAT = "DMSSCR, MSS and Ndx=" & OrderIDSyncNdx
                If (CartProfile = ChannelAdvisors) Then
                    Msg = ""
                    ' First pass only waits; it walks the slots from the highest index down to 0
                    ' until each request reaches a final state or times out.
                    For SyncPtrStart = OrderIDSyncNdx To 0 Step -1
                        TimeOut = False  'if not time out then mark it of synced
                        ' ii counts error-handler retries for the current slot, so each slot gets
                        ' its own retry budget.
                        ii = 0
                        WhereAT = "DMSSCR,   SyncPtr=" & SyncPtrStart
                        If (Not (OrderSyncXMLHTTPobjAR(SyncPtrStart)) Is Nothing) Then
                            ' Under MSXML, readyState 0 means the request was never opened, so
                            ' there is nothing to wait for.
                            If OrderSyncXMLHTTPobjAR(SyncPtrStart).readyState <> 0 Then
                                TimeoutStartTime = DateAndTime.Timer
                                WaitLoopCounter = 1
                                WhereAT = "DMSSCR,   SyncPtr timer "
                                While True
                                    ' Keeps the form responsive while polling so a stop request
                                    ' can set bStop.
                                    DoEvents()
                                    If bStop Then        'something wrong bail
                                        bStop = False
                                        retB = 2       'stopped
                                        Exit Function
                                    End If
                                    ' readyState 4 means the reply has fully arrived, so waiting
                                    ' ends for this slot.
                                    If OrderSyncXMLHTTPobjAR(SyncPtrStart).readyState = 4 Then Exit While
                                    ' DateAndTime.Timer is seconds since midnight, stored rounded
                                    ' to whole seconds. With a limit of 60, a start at 100 and a
                                    ' current Timer of 161 give 61, which exceeds 60 and records a
                                    ' timeout.
                                    WaitLoopCounter = DateAndTime.Timer - TimeoutStartTime
                                    If WaitLoopCounter > Val(FormSettings.txtTimeOutUpdate.Text) Then ' /* if we wait 1 min or something god
                                        fnDebug("XML Soap Sync Do Request - Time Out " & SyncPtrStart & "/" & OrderIDSyncAR(SyncPtrStart))
                                        ' Timed-out order IDs collect one per line for the warning
                                        ' shown after both passes.
                                        TimeOutStr = TimeOutStr & OrderIDSyncAR(SyncPtrStart) & vbNewLine
                                        TimeOut = True
                                        Exit While
                                    End If
                                    ' A negative difference means Timer wrapped at midnight. For
                                    ' example, a start of 86390 and a current value of 5 give
                                    ' -86385, so the start is reset and the wait restarts from
                                    ' zero.
                                    If WaitLoopCounter < 0 Then TimeoutStartTime = DateAndTime.Timer
                                    ' txtWebDelayUp is in seconds; Sleep takes milliseconds, so 2
                                    ' gives a 2000 ms pause between polls.
                                    Sleep(Val(FormSettings.txtWebDelayUp.Text) * 1000)
                                End While
                            End If
                        End If
                    Next SyncPtrStart                 'its in a wait loop only when the sync Ptr is back done
                    WhereAT = "DMSSCR,   SyncPtr end " & SyncPtrStart
                    ' TimeOut is reset for every slot in the first pass, so after the loop it
                    ' reflects the last slot waited on, slot 0.
                    If TimeOut Then 'time out happened so we need to sync what has come in to here
                        Dloop = Dloop      'and mark those as not synced 
                        WhereAT = "DMSSCR,   Timed Out "
                    Else
                        ' Second pass checks replies in ascending slot order, but only when the
                        ' first pass ended without a timeout.
                        For SyncPtrStart = 0 To OrderIDSyncNdx
                            j = ""
                            i = ""
                            WhereAT = "DMSSCR,   SyncPtr2 " & SyncPtrStart
                            If Not OrderSyncXMLHTTPobjAR(SyncPtrStart) Is Nothing AndAlso OrderSyncXMLHTTPobjAR(SyncPtrStart).readyState <> 0 Then
                                WhereAT = "DMSSCR,   SyncPtr2 AAA " & SyncPtrStart
                                ' A False result means the transport-level SOAP check failed. The
                                ' request text is still prepared for the trace, and a warning line
                                ' is written with this order ID.
                                If XMLSoapCheckResponse(OrderSyncXMLHTTPobjAR(SyncPtrStart), j, i, True, errFound, "Order Flagging", "") = False Then
                                    j = " none " & SyncPtrStart
                                    If Not (OrderSyncRequestsAR Is Nothing) Then
                                        ' Bounds check, because the saved request array can be
                                        ' shorter than the reply-object array.
                                        If SyncPtrStart < OrderSyncRequestsAR.Length Then
                                            ' Replaces the account, key and password values with
                                            ' fixed letters, so the request text written to the
                                            ' debug trace at the end of the loop does not carry
                                            ' them.
                                            j = Replace(Replace(Replace(OrderSyncRequestsAR(SyncPtrStart), CAAccnt, "cccccccccccc"), CAKey, "kkkkkkkkkkkkk"), CApswd, "pppppppppppp")
                                        End If
                                    End If                                    'xx something has gone wrong cant do this
                                    WriteLog("WARNING" & vbTab & vbTab & OrderIDSyncAR(SyncPtrStart) & vbTab & Failures, True, "", "", "", "", "", "")
                                    ' Jumping to DoneAndOut skips the True assignment, so the
                                    ' routine returns False.
                                    If retB = 2 Then GoTo DoneAndOut
                                Else
                                    WhereAT = "DMSSCR,   SyncPtr2 BBB " & SyncPtrStart
                                    j = " none " & SyncPtrStart
                                    If Not (OrderSyncRequestsAR Is Nothing) Then
                                        If SyncPtrStart < OrderSyncRequestsAR.Length Then
                                            j = vbNewLine & Replace(Replace(Replace(OrderSyncRequestsAR(SyncPtrStart), CAAccnt, "cccccccccccc"), CAKey, "kkkkkkkkkkkkk"), CApswd, "pppppppppppp")
                                        End If
                                    End If
                                    fnDebug("Do Multi Send Sync Check Results request=" & j)
                                    ' Looks in the reply text left in i for the
                                    ' SetOrdersExportStatusResult element; sMsg receives the
                                    ' reason used in the failure list.
                                    If ChannelAdvisorCheckResponse(i, Nothing, "<SetOrdersExportStatusResult>", sMsg) = False Then
                                        ' Failures grows as " id reason" plus a tab per order,
                                        ' e.g. " 1001 msg<tab> 1002 msg<tab>", and the whole list
                                        ' so far is logged each time.
                                        Failures = Failures & " " & OrderIDSyncAR(SyncPtrStart) & " " & sMsg & vbTab    'add to failure list
                                        WriteLog("WARNING" & vbTab & vbTab & OrderIDSyncAR(SyncPtrStart) & vbTab & Failures, True, "", "", "", "", "", "")
                                        If retB = 2 Then GoTo DoneAndOut
                                    Else               'all good till now
                                    End If
                                End If
                            Else
                                ' The slot had no request object or was never opened; this is only
                                ' recorded in the trace.
                                j = "Not Initialized"
                            End If
                            fnDebug("Do MultiSend Sync Order=" & OrderIDSyncAR(SyncPtrStart) & " " & i & "  " & j & " sync Ptr=" & SyncPtrStart)
                        Next SyncPtrStart
                    End If
                End If
                WhereAT = "DMSSCR,   SyncPtr2 dddd " & SyncPtrStart
                ' Timeouts and failures are reported separately. Each prompt lets the user
                ' continue (Yes), terminate (No) or stop (Cancel).
                If TimeOutStr <> "" Then
                    Msg = "These Orders have timed out but have been imported trying to do the Order Flagging Interface=" & FormStores.cboStoreCurrent.Text & TimeOutStr
                    Call DoErrorsNoReturnCancelStop(Msg, "WARNING" & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ",
                                                    vbYesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    ' A retB of 2 after the prompt ends the routine with False and shows a
                    ' shortened message in the main form's label.
                    If retB = MsgBoxResult.Cancel Then
                        My.Forms.frmMain.lblMsg.Text = "Cancelled (PIT TOM) " & Microsoft.VisualBasic.Left(Msg, 30)
                        Exit Function
                    End If
                End If
                If Failures <> "" Then
                    Msg = "The Orders have failed trying to do the Order Flagging  but have been imported Interface=" & FormStores.cboStoreCurrent.Text & Failures

                    Call DoErrorsNoReturnCancelStop(Msg, "WARNING" & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ",
                                                    vbYesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    If retB = MsgBoxResult.Cancel Then
                        My.Forms.frmMain.lblMsg.Text = "Cancelled (PIT FMS) " & Microsoft.VisualBasic.Left(Msg, 30)
                        Exit Function            'cancel stop
                    End If
                End If
                'we are all good and the xml soap reponses are good and the sync is good
            End If
        End If
        ' Only reached when no exit above fired; this is the sole place the result becomes True.
        DoMultiSendSyncCheckResults = True
DoneAndOut:
        fnDebug("Do Multi Send Sync Check Results exit " & DoMultiSendSyncCheckResults & " " & pOutReason)
        Exit Function

ERH:
        Ern = Err.Number    'Error Message
        Erd = Err.Description

        Msg = "Do Multi Send Sync Check Results err=" & Ern & " " & Erd & " " & WhereAT
        ' This error code is the one the handler retries, by waiting and then re-running the
        ' statement that raised it. Any other error falls through to the general error prompt
        ' below.
        If Ern = -2147483638 Then 'this is the buffer is too small when parsing the OrderSyncReq line
            ' so this is the timed out orders waiting for responses which may not every come back form amazon or ebay for those orders that have not flagged this POSeI order number 
            ' we will just call that as not sent so we will not save those as processed but other that went are saved good         
            L = Val(frmSettings.txtRetriesUP.Text)         'this is if we want to Resume traverse and try it 5 more times/ again        
            ' At least 5 retries are allowed even if the setting is lower or not numeric (Val
            ' gives 0).
            If (L < 5) Then L = 5
            If (ii < L) Then            'we want to not get stuck in a loop                 
                ' Only traces the current slot's readyState; the retry goes ahead whether or not
                ' the slot is in range.
                If (SyncPtrStart <= UBound(OrderSyncXMLHTTPobjAR)) Then
                    If Not OrderSyncXMLHTTPobjAR(SyncPtrStart) Is Nothing Then
                        fnDebug("XML Soap Do Request XMLHTTPobj.ReadyState=" & OrderSyncXMLHTTPobjAR(SyncPtrStart).readyState)
                    Else
                        fnDebug("XML Soap Do Request XMLHTTPobj.ReadyState= invalid ")
                    End If
                Else
                    fnDebug("XML Soap Do Request XMLHTTPobj.ReadyState=  SyncPtr < UBound(OrderSyncXMLHTTPobjAR)  ")
                End If
                DoEvents()
                ' Two half-delay sleeps with DoEvents between them keep the form responsive for
                ' the full configured delay.
                Sleep(Val(frmSettings.txtWebDelayUp.Text) * 500)
                DoEvents()
                Sleep(Val(frmSettings.txtWebDelayUp.Text) * 500)
                DoEvents()
                If bStop Then        'something wrong bail
                    bStop = False
                    retB = 2       'stopped
                    Exit Function
                End If
                ii = ii + 1
                ' Plain Resume re-executes the statement that raised the error, so the wait or
                ' check is attempted again.
                Resume
            End If          '>5
            fnDebug("XML Soap Sync Do Request - Time Out " & SyncPtrStart & "/" & OrderIDSyncAR(SyncPtrStart))
            ' Once retries are used up, the order is marked " not avail". Resume DoneAndOut then
            ' returns False without showing the timeout prompt.
            TimeOutStr = TimeOutStr & OrderIDSyncAR(SyncPtrStart) & " not avail" & vbNewLine
            Resume DoneAndOut
        End If
        ' In testing mode the debugger breaks, and Resume then re-runs the failing statement.
        If MyTesting Then Stop : Resume
        Call DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Exit Function
    End Function

End Module
