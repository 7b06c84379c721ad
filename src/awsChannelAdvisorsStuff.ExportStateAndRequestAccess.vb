Imports System.Net
Imports Newtonsoft.Json
Imports System.Text

Partial Module awsChannelAdvisorsStuff

    Private Const CRLF As String = vbCrLf

    'Channel Advisor Section----------------------------------
    ''' <summary>
    ''' Just before the access request is sent, the version keyword inside this address is replaced
    ''' with ChannelAdvVersion.
    ''' </summary>
    Private Const CAAdminServiceURL As String = "https://api.channeladvisor.com/ChannelAdvisorAPI/%caver%/AdminService.asmx"

    ''' <summary>
    ''' SOAP action sent with the access request.
    ''' </summary>
    Private Const CAReqAccessAction As String = "http://api.channeladvisor.com/webservices/RequestAccess"


    ''' <summary>
    ''' Builds a SetOrdersExportStatus envelope for the tab-separated IDs in OrderIDStr. It then
    ''' either sends the envelope alone and reads the reply, or, in batch mode, stores it with its
    ''' own XMLHTTP slot and checks all replies through DoMultiSendSyncCheckResults once the batch
    ''' is full. It returns True when the flag was accepted or the request was queued. It returns
    ''' False on blank input, a failed request or an error.
    ''' </summary>
    Public Function CASetExportState(Optional ByVal pState As String = "false", Optional ByRef pOutInXMLHTTPObjAR() As MSXML2.XMLHTTP = Nothing, Optional ByVal pFirstTime As Boolean = True _
                                     , Optional ByRef pOutScheduledStr As String = "", Optional ByVal pFromWhere As String = "", Optional ByVal pCAVOverride As String = "" _
                                     , Optional ByRef pOutReason As String = "") As Boolean
        Dim CASetExportStateRet As Boolean
        Dim DoingOneByOne As Boolean
        Dim i As Long
        Dim KWStr As String = ""
        Dim MyReply As String = ""
        Dim NOSE As Boolean
        Dim S As Boolean

        On Error GoTo DoError

        ' retB = 2 is the abort signal checked after each request. It is cleared here so that a
        ' stop from an earlier call does not carry over.
        retB = 0
        pOutReason = ""
        fnDebug("" & "CA Set Export State " & pState, debug__Level2)
        WhereAT = "CASES, Enter "
        If MyTesting Then
            If Not FormWebDownload.chkSQLTransOK(ThisStoreNdx).Checked Then
            End If
        End If
        ' OrderIDStr is the module-level input. When it is blank, the function reports a reason
        ' and returns False without sending anything.
        If (OrderIDStr = "") Then
            pOutReason = "Order ID is blank "
            fnDebug("CA Set Export State " & pOutReason, debug__Level2)
            GoTo SetExportDone
        End If

        Dim CASetExportStateStart As Boolean
        Dim CAExportArr() As String
        Const ChannelAdvisorsSuported = 9
        Dim pOrderSyncMulNdx As Int64
        Dim DoEndSingle As Boolean = True
        ' Blocks of several syncs per request need thisPV of 8 or more, the checkbox ticked and a
        ' block size above zero. For example, a block size of "0" or "abc" gives Val 0, which
        ' turns this mode off.
        Dim DoMulti As Boolean = (thisPV >= 8) AndAlso FormCartDefaults.chkCAMultiSendSyncsPerRequest.Checked AndAlso Val(FormCartDefaults.txtCAPerSyncBlock.Text) > 0
        ' Sending several requests before checking any reply needs its checkbox ticked and a
        ' request count above zero.
        Dim DoMultiSendSyncs As Boolean = FormCartDefaults.chkCAMultiSendSyncs.Checked AndAlso Val(FormCartDefaults.txtCASyncRequests.Text) > 0
        Dim DoSend As Boolean = DoMulti AndAlso (XMLSyncUpdateNdx + 1) >= Val(FormCartDefaults.txtCAPerSyncBlock.Text)
        Dim MP As String = (thisPV >= ChannelAdvisorsSuported) AndAlso DoMultiSendSyncs AndAlso DoMulti
        If CApswd = "" Then Call ChannelAdvisorHouseKeeper(ErrReason.NoPswUId)
        ' Two leading asterisks count as a placeholder account, so the real code is fetched again.
        If CAAccnt = "" OrElse Microsoft.VisualBasic.Left(CAAccnt, 2) = "**" Then
            CAAccnt = GetAuthCode(frmMain.txtAuthCode(ThisStoreNdx).Text, -2, ErrReason.NoAuthCode)
        End If
        ' A tab means several IDs. For example, "1001" Tab "1002" splits into two entries with an
        ' end index of 1, while a single ID becomes a one-element array.
        i = InStr(OrderIDStr, vbTab)
        Dim pStrAR() As String
        Dim pStrAREndNdx As Integer
        If i > 0 Then
            pStrAR = Split(OrderIDStr, vbTab)
            pStrAREndNdx = UBound(pStrAR)
        Else
            ReDim pStrAR(0)
            pStrAREndNdx = 0
            pStrAR(0) = OrderIDStr
        End If
        Dim EndPtr As Long
        KWStr = CAV7TOKCon
        ' The override is compared as text. For example, "v6" or "v5" selects the older envelope
        ' even when the version number is 7 or more.
        If ChennelAvdVersionNo < 7 OrElse (pCAVOverride <> "" AndAlso pCAVOverride <= "v6") Then
            KWStr = CATOKCon
        End If
        WhereAT = "CASES, For i = 0 "
        For i = 0 To pStrAREndNdx
            ' Stops the loop if the end index is ever past the array's real upper bound.
            If i > UBound(pStrAR) Then Exit For
            If pStrAR(i) <> "" Then
                KWStr = Replace(KWStr, "<web:string>%OrderID%</web:string>", "<web:string>%OrderID%</web:string><web:string>%OrderID%</web:string>")
                KWStr = Replace(KWStr, "%OrderID%", pStrAR(i), 1, 1)
            End If
        Next
        ' Removes the spare slot left by the doubling step, so no empty placeholder element is
        ' sent.
        KWStr = Replace(KWStr, "<web:string>%OrderID%</web:string>", "")
        ' Remaining placeholders are filled here, before the fragment removal below. That removal
        ' only matches fragments whose placeholders this step left unchanged.
        KWStr = CAReplaceKWs(KWStr)

        KWStr = Replace(Replace(KWStr, CAV7TOKOrderListXMLCon, ""), CAV7TOKClientIdentiferXMLCon, "")
        ' The state is recorded before sending, so a later failure does not reset it.
        If CAExportState = "" Then CAExportState = pState
        fnDebug("CA Set Export State Continue " & pState, debug__Level2)

        '----------------------------------------------------------------------------------------------
        NOSE = False
        ' The developer key, password and account are masked, in that order, before the envelope
        ' is written to the debug log.
        fnDebug(Replace(Replace(Replace(KWStr, CAKey, "xxxxxxxxxxxxxxxx"), CApswd, "xxxxx"), CAAccnt, "xxxxxxxxxxxxxx"), debug__Level2, True)
        If DoMulti Then
        End If
        ' Static, so in testing mode without updates the debugger stops only once per session.
        ' Every call still returns True without sending.
        Static LoopRemind As Boolean
        If MyTesting AndAlso TestingDontUpdate Then
            If Not LoopRemind Then
                Stop
            End If
            LoopRemind = True
            CASetExportState = True
            Exit Function
        End If

        ' Batch path. Each order gets an index in the sync arrays and its own XMLHTTP object, so
        ' several requests can be pending at once.
        If DoMultiSendSyncs Then
            ' Grows all four sync arrays together by 100 slots, keeping their contents, so the
            ' same index stays valid in each.
            If OrderIDSyncNdx > UBound(OrderIDSyncAR) OrElse OrderIDSyncNdx > UBound(OrderSyncXMLHTTPobjAR) Then
                i = i
                ReDim Preserve OrderIDSyncAR(OrderIDSyncNdx + 100)
                ReDim Preserve OrderIDSyncTxnIDAR(OrderIDSyncNdx + 100)
                ReDim Preserve OrderIDSyncEditSequenceAR(OrderIDSyncNdx + 100)
                ReDim Preserve OrderSyncXMLHTTPobjAR(OrderIDSyncNdx + 100)
                For i = pOrderSyncMulNdx To OrderSyncXMLHTTPobjAR.Length - 1
                    OrderSyncXMLHTTPobjAR(i) = New MSXML2.XMLHTTP
                Next
            End If

            WhereAT = "CASES, s order "
            OrderIDSyncAR(OrderIDSyncNdx) = OrderIDStr
            WhereAT = "CASES, s XML HTTP "
            ' A new object replaces whatever was in the slot, so a reply still pending from an
            ' earlier batch is not read as this order's reply.
            OrderSyncXMLHTTPobjAR(OrderIDSyncNdx) = New MSXML2.XMLHTTP
            WhereAT = "CASES, s XML HTTP After  "

            ' Start of a batch in send-several mode. The arrays are sized to the request count, at
            ' least 1, and DoEndSingle stays False so that results are checked only when the batch
            ' is full.
            If Not DoMulti AndAlso (pFirstTime OrElse OrderIDSyncNdx <= 0) Then
                i = 0
                If DoMultiSendSyncs Then
                    DoEndSingle = False
                    i = CLng(FormCartDefaults.txtCASyncRequests.Text)
                    If i < 1 Then i = 1
                Else
                    DoEndSingle = True
                End If
                If pFirstTime Then
                    ' ReDim without Preserve empties these arrays, which is why each slot gets a
                    ' new XMLHTTP object straight after.
                    ReDim OrderSyncXMLHTTPobjAR(i)
                    ReDim OrderSyncClientIDs111AR(i)
                    ReDim OrderSyncRequestsAR(i)
                    For i = 0 To OrderSyncXMLHTTPobjAR.Length - 1
                        OrderSyncXMLHTTPobjAR(i) = New MSXML2.XMLHTTP
                    Next
                End If
                OrderSyncMulNdx = 0
                ' The batch position follows the current sync index.
                OrderSyncNdx = OrderIDSyncNdx
                'Do connect here after last order in sync
            ElseIf DoMulti AndAlso (pFirstTime OrElse ItemSyncNdx <= 0) Then
                Rem Do connect here after every X ProductsEntry
                ReDim OrderSyncXMLHTTPobjAR(0)
                ' Start of a multi block. The request arrays shrink to one slot and grow to the
                ' request count only when both batch modes are on.
                ReDim OrderSyncClientIDs111AR(0)
                ReDim OrderSyncRequestsAR(0)
                OrderSyncMulNdx = 0
                If MP AndAlso DoMultiSendSyncs Then
                    i = CLng(FormSettings.txtCASyncRequests.Text)
                    If i < 1 Then i = 1
                    ReDim OrderSyncXMLHTTPobjAR(i)
                    ReDim OrderSyncClientIDs111AR(i)
                    ReDim OrderSyncRequestsAR(i)
                End If
                For i = 0 To OrderSyncXMLHTTPobjAR.Length - 1
                    OrderSyncXMLHTTPobjAR(i) = New MSXML2.XMLHTTP
                Next

                OrderSyncNdx = 0
                ' The block size read here also sizes the per-block quantity, client ID and
                ' request arrays.
                i = Val(FormCartDefaults.txtCAPerSyncBlock.Text)
                If DoMulti Then
                    ReDim OrderSyncQtyNewMulBlockAR(i)
                    ReDim OrderSyncClientIDsMulAR(i)
                    ReDim OrderSyncRequestsAR(i)
                End If
                OrderSyncMulNdx = 0
                ' An empty buffer and a zero index mark the start of a new block.
                XMLSyncUpdate = ""
                XMLSyncUpdateNdx = 0
            ElseIf DoMulti Then
                i = i
            ElseIf DoMultiSendSyncs Then
                ' The batch is full once the count of queued orders reaches the request count. For
                ' example, with 5 requests, index 4 gives 4+1 >= 5, so results are checked now.
                If (OrderIDSyncNdx + 1) >= Val(FormCartDefaults.txtCASyncRequests.Text) Then
                    DoEndSingle = True
                Else
                    DoEndSingle = False
                End If
                OrderSyncNdx = OrderIDSyncNdx
            ElseIf Not DoMultiSendSyncs Then
                ' Without batching, every order is sent and then checked straight away.
                DoEndSingle = True
                OrderSyncNdx = 1
            End If
            ' B is always True at this point, so the request is always built.
            B = True
            If MyTesting AndAlso TestingDontUpdate Then
                If Not LoopRemind Then
                    Stop
                End If
                LoopRemind = True
                B = True
            Else
            End If

            If B Then
                Dim DoQuick As Boolean = True
                ' Makes sure the request text array has a slot at the current index before the
                ' text is stored.
                If OrderSyncRequestsAR Is Nothing Then
                    ReDim OrderSyncRequestsAR(OrderIDSyncNdx + 100)
                End If
                If OrderIDSyncNdx >= OrderSyncRequestsAR.Length Then
                    ReDim Preserve OrderSyncRequestsAR(OrderIDSyncNdx + 100)
                End If
                ' The request is stored at the same index as its XMLHTTP object, so replies can be
                ' matched to requests when the batch is checked.
                OrderSyncRequestsAR(OrderIDSyncNdx) = KWStr
                If Not XMLSoapDoRequest(KWStr, MyReply, "", DoQuick, "SetOrdersExportStatus", "OrderService.asmx", , True, DoingOneByOne, OrderSyncXMLHTTPobjAR(OrderIDSyncNdx), ErrReason.CADoError, , , , Val(FormSettings.txtWebDelay.Text), pCAVOverride, True, False, pOutReason) Then
                    ' Only an abort (retB = 2) skips the batch handling. Other failures still fall
                    ' through to the full-batch check.
                    If retB = 2 Then GoTo SetExportDone
                End If
            End If
            ' Results are checked for single sends, or when the queued count reaches a positive
            ' request count.
            If DoEndSingle _
                OrElse (((OrderIDSyncNdx + 1) >= Val(FormCartDefaults.txtCASyncRequests.Text)) AndAlso (Val(FormCartDefaults.txtCASyncRequests.Text) > 0)) Then
                fnDebug("CA Set Export State max reached - checking responses ", debug__Level2)
                ' Success is reported only if the batched replies pass the check.
                If Not DoMultiSendSyncCheckResults(pOutReason) Then
                    i = i
                Else
                    CASetExportStateRet = True
                End If
                ' Reallocating without Preserve empties the batch and resets the index to 0, ready
                ' for the next batch.
                ReDim OrderIDSyncAR(OrderIDSyncNdx + 100)
                ReDim OrderIDSyncTxnIDAR(OrderIDSyncNdx + 100)
                ReDim OrderIDSyncEditSequenceAR(OrderIDSyncNdx + 100)
                ReDim OrderSyncXMLHTTPobjAR(OrderIDSyncNdx + 100)
                OrderIDSyncNdx = 0
            Else
                ' The batch is not full yet, so the index moves on and True is returned so the
                ' caller sends the next order.
                OrderIDSyncNdx += 1
                fnDebug("CA Set Export State Quick exit order=" & OrderIDStr, debug__Level2)
                CASetExportStateRet = True
            End If

        Else
            ' Non-batch path: one request per call, with the reply read straight from MyReply.
            S = XMLSoapDoRequest(KWStr, MyReply, "", True, "SetOrdersExportStatus", "OrderService.asmx", , True, True, , ErrReason.CADoError, , , , Val(FormSettings.txtWebDelay.Text) _
                                         , "", True, False, pOutReason)

            WhereAT = "CASES, After Do " & CStr(S)
            If Not S Then
                frmWebDownLoad.lblMsg.Text = "Failed"
                ' An abort skips reply parsing. Other failures fall through and return False.
                If retB = 2 Then
                    GoTo SetExportDone
                End If
            Else
                WhereAT = "CASES, XMLSoapDoRequest ok "
                Dim TstStr As String
                ' Removes CRLF pairs first, then turns any lone CR or LF into CRLF. Line breaks
                ' are removed or reduced to one form before the markers are searched.
                TstStr = Replace(Replace(Replace(MyReply, vbCrLf, ""), vbCr, vbCrLf), vbLf, vbCrLf)
                i = InStr(TstStr, "<ResultData><boolean>")
                If i > 0 Then
                    ' Only the first character after the marker is kept, for example "t" from
                    ' "true".
                    MyReply = Mid(TstStr, i + Len("<ResultData><boolean>"), 1)
                End If
                ' A result starting with "t" marks the call as successful.
                If InStr(TstStr, "<ResultData><boolean>t") > 0 Then
                    frmWebDownLoad.lblMsg.Text = "OK"
                    CASetExportStateRet = True
                Else
                End If

                Dim TmpStr As String
                ' Uppercases the text and removes line breaks and tabs so the boolean tags match
                ' whatever the spacing. Either TRUE or FALSE counts as a completed call.
                TmpStr = UCase(Replace(Replace(Replace(Replace(MyReply, vbCrLf, ""), vbCr, ""), vbLf, ""), vbTab, ""))
                If InStr(TmpStr, "<BOOLEAN>TRUE") > 0 Then
                    CASetExportStateRet = True
                ElseIf InStr(TmpStr, "<BOOLEAN>FALSE") > 0 Then
                    CASetExportStateRet = True
                Else
                    i = i
                End If
                If CASetExportStateRet = False Then
                    fnDebug("CASES, Set Export flag failed " & vbCrLf & MyReply, debug__Level2)
                End If
                ' Lets the form handle clicks, so a stop request sets retB to 2 before the next
                ' order.
                DoEvents()
                If bStop Then
                    bStop = False
                    retB = 2
                End If
            End If
        End If
' Every path logs the state, the result, the reason and the reply before returning.
SetExportDone:
        fnDebug("CA Set Export State " & pState & " " & CStr(CASetExportStateRet) & " " & pOutReason & " response=" & MyReply)
        CASetExportState = CASetExportStateRet
        Exit Function
DoError:
        ' Error number and description are saved before anything else, because later calls can
        ' change Err.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "CA Set Export State " & "Err=" & CStr(Ern) & " " & Erd & " " & WhereAT
        ' In testing mode, the debugger breaks and Resume runs the failing line again.
        If MyTesting Then Stop : Resume
        ' For index errors, the sync index is added to the message because it is the usual array
        ' bound.
        If Ern = ErrReason.IndexIsOutOfBound Then Msg = Msg & " Order ID Sync Ndx=" & CStr(OrderIDSyncNdx)
        Msg = "Error occurred attempting to add an item" & vbCrLf & Msg
        ' Shows the critical dialog. The function then returns its default False.
        DoErrorsNoReturnStd(Msg, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        If MyTesting Then Stop : Resume
        Exit Function
    End Function
    ''' <summary>
    ''' Gets a profile ID from the argument or a prompt and remembers it. It then sends a
    ''' RequestAccess envelope to the admin service at the configured version. On success it shows
    ''' the steps for enabling the account and returns True. Otherwise it returns False with a
    ''' reason.
    ''' </summary>
    Public Function ChannelAdvisorRequestAccess(Optional ByRef pOutReason As String = "", Optional ByVal pProfileID As String = "") As Boolean
        Dim ErrNo As Integer = 0
        Dim NOSE As Boolean
        Dim KWStr As String = ""
        Dim MyReply As String = ""
        Dim TmpStr As String

        If CApswd = "" Then Call ChannelAdvisorHouseKeeper(ErrReason.NoPswUId)

        Dim XMLHTTPobj As MSXML2.XMLHTTP
        KWStr = pProfileID
        ' InputBox returns an empty string on Cancel, which is handled like a blank entry.
        If KWStr = "" Then KWStr = InputBox("Enter the appropriate Channel Advisor's Profile/Local ID for this Interface obtained from 'My Account' Developer Network.")
        If KWStr = "" Then
            If ProfileID = "" Then
                pOutReason = "Profile ID is blank"
            End If
            Exit Function
        End If
        ' Stored before the request, so the failure messages below can quote it.
        ProfileID = KWStr
        KWStr = CARequestAccessCon
        frmMain.lblMsg.Text = "Requesting access from Channel Advisor "
        ' The account is masked with a different letter here than in the export log.
        TmpStr = Replace(Replace(Replace(KWStr, CAKey, "xxxxxxxxxxxxxxxx"), CApswd, "xxxxx"), CAAccnt, "ccccccccccc")
        fnDebug(TmpStr, debug__Level2, True)
        KWStr = CAReplaceKWs(KWStr)

        ' Each access request uses its own object, separate from the batch slots.
        XMLHTTPobj = New MSXML2.XMLHTTP
        If Not XMLSoapDoRequest(KWStr, MyReply, "", True, CAReqAccessAction, Replace(CAAdminServiceURL, ChannelAdvVersionKW, ChannelAdvVersion), pOutReason, False, True, XMLHTTPobj, ErrReason.CADoError, , , , 15, "", True, False, pOutReason) Then
            'Ok At the moment how do i detect an invalid Local id, I could check for local ID never
            If InStr(LCase(pOutReason), "object reference not set to an instance") > 0 Then
                pOutReason = "Invalid or unfound profile id " & ProfileID & vbCrLf & pOutReason
            Else
                pOutReason = "Invalid profile id " & ProfileID & vbCrLf & pOutReason
            End If
            ' Both branches return False. An abort just leaves straight away.
            If retB = 2 Then
                Exit Function
            End If
        Else
            frmMain.lblMsg.Text = "Requesting access from Channel Advisor successed "
            ' The success message tells the user to enable the account and paste its Account ID
            ' into the interface's Authorization Code, which is where CAAccnt is read from later.
            Msg = "Access has been requested - Please login to your Channel Advisor account" & vbCrLf & vbCrLf _
                & "My Account, Developer Network, Account Authoirizations" & vbCrLf & vbCrLf _
                & "Expand Account list then ENABLE it, then copy and paste the Account ID" & vbCrLf _
                & "into the program's Authorization Code for the appropriate Interface" & vbCrLf
            MsgBox(Msg)
            ChannelAdvisorRequestAccess = True
        End If
    End Function

End Module
