Imports System.Data.SqlClient
Imports System.Math
Imports System.Windows.Forms
Imports System.Xml
Imports LorveTorAmazonSupportClass
Imports VelmeLor.CommonM
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Security.Permissions
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports WooCommerceNET

Partial Module aaaBase

    ''' <summary>
    ''' Waits for every queued sync request to finish, then reads each response's Sku and Result
    ''' pairs to mark entries in ItemSyncSKUSAR, and finally shows the collected timeouts and
    ''' failures. It returns True only when it reaches the end normally; a stop or a cancel sets
    ''' retB to 2 and leaves with False.
    ''' </summary>
    Public Function DoMultiSendItemUpdateNotUsed() As Boolean
        On Error GoTo MsgErr

        fnDebug("Do Multi Send Sync item update " & frmSettings.chkCAMultiSendItemUpdates.Checked & " " & OrderIDSyncNdx & ", storendx=" & CStr(ThisStoreNdx))

        Dim i As Integer
        Dim L As Integer
        Dim j As Integer
        Dim Nm As Integer
        Dim SkuPos As Integer
        Dim ResultPos As Integer
        Dim StoreItemID As String
        Dim bMoreToGo As Boolean
        Dim t As Long
        Dim t2 As Long
        Dim NoResponse As Boolean
        Dim ResponseX As String
        Dim Isv As Boolean
        Dim Isv2 As Boolean
        Dim sX As String
        Dim XMLData As String
        Dim XMLData3 As String
        ' The -3 starting values let the check further down treat a negative ff or gg as a SKU
        ' that was not found in the grid.
        Dim gIndex As Integer = -3
        Dim aIndex As Integer = -3
        Dim ff As Integer = -3
        Dim gg As Integer = -3
        Dim ItemNote As String
        Dim ItemFail As String
        Dim ItemSkuFail As String
        Dim ItemBlank As String

        ' Unless the multi-send option is checked and at least one request was queued, nothing is
        ' sent or checked and the function simply returns True.
        If FormSettings.chkCAMultiSendItemUpdates.Checked AndAlso OrderIDSyncNdx > 0 Then

            If CartProfile = ChannelAdvisors Then
                Msg = ""
                frmMain.lblMsg.Text = "Starting send of Channel Advisor sync requests to do count=" & Format(UBound(ItemSyncXMLHTTPobjAR), "#,###,##0") & " for Interface " & frmMain.cboStoreCurrent.Text
                frmMain.lblMsg.Refresh()

                Dim BailOut As Boolean

                ' The wait loop stops at UBound-1, so the array's last slot is not waited on here.
                For L = 0 To UBound(ItemSyncXMLHTTPobjAR) - 1
                    BailOut = False
                    Nm = 0
                    ' The Static counter keeps its value across calls, so the status label is
                    ' refreshed on every 50th request counted over the whole session.
                    Static TotalMessagesDone As Short
                    TotalMessagesDone += 1
                    If TotalMessagesDone > 49 Then
                        TotalMessagesDone = 0
                        frmMain.lblMsg.Text = "Channel Advisor - sending sync request done=" & Format(L, "#,###,##0") & " to go " & Format(UBound(ItemSyncXMLHTTPobjAR) - L, "#,###,##0") & " for Interface " & frmMain.cboStoreCurrent.Text
                        frmMain.lblMsg.Refresh()
                    End If
                    ' Slots that were never filled with a request object are skipped without
                    ' waiting.
                    If ItemSyncXMLHTTPobjAR(L) Is Nothing Then
                        GoTo NextL1
                    End If
                    t = CLng(Microsoft.VisualBasic.DateAndTime.Timer)
                    ' t2 is seeded with 1 so the wait loop runs at least once.
                    t2 = 1
                    Do While t2 > 0
                        DoEvents()
                        ' bStop is polled on every pass so the user can interrupt a long wait;
                        ' retB = 2 tells callers the run was stopped.
                        If bStop = True Then
                            bStop = False
                            retB = 2
                            Exit Function
                        End If
                        ' https://msdn.microsoft.com/en-us/library/ms535874(v=vs.85).aspx

                        If ItemSyncXMLHTTPobjAR(L).readyState = 4 Then
                            ' A readyState of 4 means the request has completed, whether or not it
                            ' succeeded.
                            Exit Do
                        End If
                        ' Elapsed whole seconds are compared with the timeout setting. With a
                        ' setting of 30, a request still open once t2 passes 30 has its ID added
                        ' to ItemNote and marks BailOut.
                        t2 = CLng(Microsoft.VisualBasic.DateAndTime.Timer - t)
                        If t2 > Val(frmSettings.txtTimeOutUpdate.Text) Then
                            fnDebug("XML Soap Sync Do Request - Time Out " & L & "/" & OrderIDSyncAR(L), , , , True)
                            ItemNote = ItemNote & OrderIDSyncAR(L) & vbNewLine
                            BailOut = True
                            Exit Do
                        End If
                        ' Timer counts seconds since midnight, so a wait that crosses midnight
                        ' gives a negative difference; the start time is reset instead of timing
                        ' out.
                        If t2 < 0 Then t = CLng(Microsoft.VisualBasic.DateAndTime.Timer)
                        ' The delay setting is in seconds. For example, a value of 0.5 sleeps 500
                        ' ms between polls.
                        Sleep(CInt(Val(frmSettings.txtWebDelayUp.Text) * 1000))
                    Loop
NextL1:
                Next
                ' BailOut holds the value set for the request handled last in the wait loop; the
                ' response pass below skips each request that is still pending on its own.
                If BailOut Then
                    i = i
                End If
                    frmMain.lblMsg.Text = "Channel Advisor - checking sync responses for Interface " & frmMain.cboStoreCurrent.Text
                    frmMain.lblMsg.Refresh()
                    ' The response pass is bounded by OrderIDSyncNdx, not by the array size used
                    ' in the wait loop.
                    For L = 0 To OrderIDSyncNdx - 1
                        ItemBlank = ""
                        ResponseX = ""
                        ' Only a readyState of 4 means the request has completed; requests never
                        ' opened or still pending have no response to read.
                        If ItemSyncXMLHTTPobjAR(L).readyState = 4 Then
                            ' XMLSoapCheckResponse fills ResponseX. On failure this request is
                            ' skipped, unless it also set retB to 2, in which case the function
                            ' leaves through NormExit.
                            If Not XMLSoapCheckResponse(ItemSyncXMLHTTPobjAR(L), ItemBlank, ResponseX, True, Isv2, "DO multi SEND Sync Not Used") Then
                                fnDebug("Do Multi Send Sync, XML SoapCheck Response failed " & OrderIDSyncAR(L) & " " & ItemBlank & vbNewLine & ResponseX)
                                If retB = 2 Then
                                    GoTo NormExit
                                End If
                                GoTo NextL
                            End If
                            ' Responses without a successful SetExportStatusResponse add their ID
                            ' and the detail returned in XMLData3 to ItemFail, but their SKUs are
                            ' still parsed below.
                            If Not ChannelAdvisorCheckResponse(ResponseX, Nothing, "<SetExportStatusResponse>", XMLData3) Then
                                ItemFail = ItemFail & " " & OrderIDSyncAR(L) & " " & XMLData3
                            End If
                            XMLData = ItemSyncXMLHTTPobjAR(L).responseXML
                            ' j is the scan position in the response. Each found Sku tag moves j
                            ' to just past its matching Result tag, so every Sku and Result pair
                            ' is visited once.
                            j = 1
                            sX = ""
                            Do Until j = 0 Or j >= Len(XMLData)
                                sX = GetTagDataOld(XMLData, "Sku", j, "<", ">", SkuPos)
                                If sX = "" Then
                                    j = SkuPos
                                Else
                                    ' The Result text is searched starting at the Sku's position
                                    ' and upper-cased before it is converted to a Boolean.
                                    ItemBlank = UCase(GetTagDataOld(XMLData, "Result", SkuPos, "<", ">", ResultPos))
                                    j = ResultPos
                                    ' A linear search of the whole grid for the returned SKU
                                    ' text; ff and gg record where it was found.
                                    ff = -3
                                    gg = -3
                                    For gIndex = 0 To UBound(ItemSyncSKUSAR) - 1
                                        For aIndex = 0 To UBound(ItemSyncSKUSAR, 2) - 1
                                            XMLData3 = ItemSyncSKUSAR(gIndex, aIndex)
                                            If XMLData3 = sX Then
                                                ff = gIndex
                                                gg = aIndex
                                                Exit For
                                            End If
                                        Next
                                        If ff >= 0 Then Exit For
                                    Next
                                    If ItemBlank <> "" Then
                                        If ff < 0 Or gg < 0 Then
                                            fnDebug("Do MS Send Item Update SKU not found " & sX)
                                        Else
                                            ' Errors from the conversion are kept in Ern and Erd
                                            ' instead of jumping to MsgErr, and the normal handler
                                            ' is restored right after.
                                            On Error Resume Next
                                            B = CBool(ItemBlank)
                                            Ern = Err.Number
                                            Erd = Err.Description
                                            On Error GoTo MsgErr
                                            If B Then
                                                ' A leading "~" marks the SKU as answered. For
                                                ' example, "ABC" becomes "~ABC", which the final
                                                ' sweep then skips.
                                                ItemSyncSKUSAR(ff, gg) = "~" & ItemSyncSKUSAR(ff, gg)
                                            Else
                                                ItemSkuFail = ItemSkuFail & sX & " (Failed) "
                                                ' "~!" still begins with "~", so a SKU that returned
                                                ' false is not listed again by the sweep; its
                                                ' SKU was already added to ItemSkuFail.
                                                ItemSyncSKUSAR(ff, gg) = "~!" & ItemSyncSKUSAR(ff, gg)
                                            End If
                                        End If
                                    Else
                                        ' An empty Result is marked "~!-" and reported as a blank
                                        ' response.
                                        If ff >= 0 And gg >= 0 Then ItemSyncSKUSAR(ff, gg) = "~!-" & ItemSyncSKUSAR(ff, gg)
                                        ItemSkuFail = ItemSkuFail & ResponseX & " (blank response) "
                                    End If
                                End If
                            Loop
                        End If
NextL:
                    Next
            End If
            ' Any non-empty grid entry without the "~" prefix received no answer and is added to
            ' ItemSkuFail. This sweep runs for every cart profile once the outer condition holds.
            For gIndex = 0 To UBound(ItemSyncSKUSAR) - 1
                For aIndex = 0 To UBound(ItemSyncSKUSAR, 2) - 1
                    XMLData3 = ItemSyncSKUSAR(gIndex, aIndex)
                    If XMLData3 <> "" Then
                        If Left(XMLData3, 1) <> "~" Then
                            ItemSkuFail = ItemSkuFail & XMLData3 & " "
                        End If
                    End If
                Next
            Next
            frmMain.lblMsg.Text = "Channel Advisor - checking sync responses Complete for Interface " & frmMain.cboStoreCurrent.Text
            frmMain.lblMsg.Refresh()
            ' The three reports are shown in order: timeouts, upload failures, then SKU failures.
            ' Choosing Cancel on any of them sets retB to 2 and leaves with False.
            If ItemNote <> "" Then
                Msg = "These SKUs have timed out but have been imported trying to do an item upload Interface=" & FormStores.cboStoreCurrent.Text & ItemNote
                DoErrorsNoReturnCancelStop(Msg, "WARNING" & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No)
                If retB = MsgBoxResult.Cancel Then
                    frmMain.lblMsg.Text = "Cancelled (PIT TOM) " & Left(Msg, 30)
                    Exit Function
                End If
            End If
            If ItemFail <> "" Then
                Msg = "The SKUs have failed trying to do an item upload Interface=" & FormStores.cboStoreCurrent.Text & ItemFail
                DoErrorsNoReturnCancelStop(Msg, "INFO" & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No)
                If retB = MsgBoxResult.Cancel Then
                    frmMain.lblMsg.Text = "Cancelled (PIT FMS) " & Left(Msg, 30)
                    Exit Function
                End If
            End If
            If ItemSkuFail <> "" Then
                Msg = "The Orders have failed trying to do the Order Flagging  but have been imported Interface=" & FormStores.cboStoreCurrent.Text & ItemSkuFail
                DoErrorsNoReturnCancelStop(Msg, "INFO" & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No)
                If retB = MsgBoxResult.Cancel Then
                    frmMain.lblMsg.Text = "Cancelled (PIT FMS) " & Left(Msg, 30)
                    Exit Function
                End If
            End If
        End If
        DoMultiSendItemUpdateNotUsed = True
NormExit:
        Exit Function
MsgErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Multi Send Sync update err=" & Ern & " " & Erd & " " & WhereAT
        ' For this error number the failing statement is retried. Nm counts retries for the
        ' current request and is reset at the top of each wait pass.
        If Ern = -2147483638 Then
            CommonM.L = CLng(Val(frmSettings.txtRetriesUP.Text))
            ' The retry limit is at least 5. A setting of 3 gives 5 retries, while a setting of 8
            ' gives 8.
            If CommonM.L < 5 Then CommonM.L = 5
            If Nm < CommonM.L Then
                If L < UBound(ItemSyncXMLHTTPobjAR) Then
                    If ItemSyncXMLHTTPobjAR(L) IsNot Nothing Then
                        fnDebug("XML Soap Do Request XMLHTTPobj.ReadyState=" & ItemSyncXMLHTTPobjAR(L).readyState)
                    Else
                        fnDebug("XML Soap Do Request XMLHTTPobj.ReadyState= invalid ", , , , True)
                    End If
                Else
                    fnDebug("XML Soap Do Request XMLHTTPobj.ReadyState=  SyncPtr < UBound(ItemSyncXMLHTTPobjAR)  ")
                End If
                DoEvents()
                ' Each retry waits the configured delay in two halves, pumping events between them
                ' so the form stays responsive and bStop can be seen.
                Sleep(CInt(Val(frmSettings.txtWebDelayUp.Text) * 500))
                DoEvents()
                Sleep(CInt(Val(frmSettings.txtWebDelayUp.Text) * 500))
                DoEvents()
                If bStop = True Then
                    bStop = False
                    retB = 2
                    Exit Function
                End If
                Nm += 1
                ' Resume re-runs the statement that raised the error.
                Resume
            End If
            ' Once retries run out, the request is recorded as not available and the function
            ' exits through NormExit with a False result.
            fnDebug("XML Soap Sync Do Request - Time Out " & L & "/" & OrderIDSyncAR(L), , , , True)
            ItemNote = ItemNote & OrderIDSyncAR(L) & " not avail" & vbNewLine
            Resume NormExit
        End If
        ' In testing mode the debugger breaks and the failing statement is retried.
        If MyTesting = True Then
            Stop
            Resume
        End If
        ' All other errors are shown to the user, and the function ends with its default False
        ' result.
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo)
    End Function

    ''' <summary>
    ''' Reads the cart name chosen for a store, cuts it at the first "{" and trims it. ZenCart and
    ''' CreLoaded are then folded into osCommerce, so "ZenCart {x}" returns "osCommerce". The
    ''' default index of -999 selects ThisStoreNdx; pOutReason is only written to the debug log.
    ''' </summary>
    Public Function GetCartProfile(Optional ByVal pStoreNdx As Integer = -999, Optional ByRef pOutReason As String = "") As String
        Dim i As Integer
        Dim L As Integer

        L = ThisStoreNdx
        If pStoreNdx > -1 Then L = pStoreNdx
        ' CartProfile is module-level state read by other routines, such as the ChannelAdvisors
        ' check in DoMultiSendItemUpdateNotUsed, so this call must come first.
        CartProfile = FormStores.cboCart(L).Text
        CartBase = CartProfile
        i = InStr(CartProfile, "{")
        If i > 0 Then
            CartProfile = Trim(Left(CartProfile, i - 1))
        End If
        If CartProfile = ZenCart OrElse CartProfile = CreLoaded Then
            CartProfile = osCommerce
        End If
        ' CartBase ends up equal to the normalized CartProfile, because it is reassigned after the
        ' trimming and folding.
        CartBase = CartProfile
        fnDebug("Get Cart Profile Exit " & CartProfile & " " & pOutReason)
        Return CartProfile
    End Function

    ' <TAG>020</TAG>
    Public Function GetQBItemRecordWithID(pOrItemRet As Interop.qbposfc4.IItemInventoryRet, pItemRet As Interop.qbposfc4.IItemInventoryRet,
                                          Optional pIndSource As String = "", Optional pAid As String = LorveTorTid,
                                          Optional pStr As String = "") As String

        ' Errors are skipped one statement at a time, so a failing SDK call leaves the variables
        ' it would have set unchanged.
        On Error Resume Next

        Dim sUpper As String
        Dim mItem As String
        Dim mStr As String
        Dim mTmp As String
        Dim mType As String
        Dim mIncrement As Integer

        If pOrItemRet IsNot Nothing Then
            mType = pOrItemRet.Type.GetAsString()
        End If
        ' The custom field name comes from pIndSource when one is given, and otherwise from the
        ' link-field setting.
        If pIndSource = "" Then
            mItem = frmSettings.cboExternalLinkItem.Text
        Else
            mItem = pIndSource
        End If
        ' With no field name configured, no lookup is made and the result is empty.
        If mItem = "" Then   ' Parent or service items do not have a link
        ElseIf pItemRet Is Nothing Or pStr <> "" Then
            mTmp = pStr
            ' mTmp is passed as both the source and the ID argument, so the value narrowed down by
            ' GetWithin comes back in mTmp.
            GetWithin(mStr, mTmp, mTmp, pAid)
        Else
            sUpper = UCase(mItem)
            ' An item with no custom fields returns before any lookup.
            If pItemRet.DataExtRetList Is Nothing Then
                Return mStr
            End If
            ' Field names are compared without regard to case, and only the first matching field
            ' is used.
            For mIncrement = 0 To pItemRet.DataExtRetList.Count - 1
                DataExtRet = pItemRet.DataExtRetList.GetAt(mIncrement)
                DataExtName = DataExtRet.DataExtName.GetValue()
                QBPOSGetVal(DataExtRet.DataExtValue, DataExtValue)
                If UCase(DataExtName) = sUpper Then
                    mTmp = DataExtValue
                    GetWithin(mStr, mTmp, mTmp, pAid)
                    Exit For
                End If
            Next
        End If
        ' The result is the stored value after GetWithin has reduced it to the entry for the
        ' current store.
        GetQBItemRecordWithID = mTmp
LeaveFast:
        fnDebug("Get QB Item Record with ID Exit " & mTmp)
        Exit Function
MsgErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Upload Add Item Err=" & Ern & " " & Erd
        If MyTesting = True Then
            Stop
            If Ern = 438 Or Ern = -2147220725 Then Resume Next
            Resume
        End If
        If Ern = 438 Or Ern = -2147220725 Then Resume Next
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate")
        Resume LeaveFast
    End Function  ' GetQBItemRecordWithID
    ''' <summary>
    ''' Accepts two stored forms: a plain comma list such as "A1,B2", or text starting with "-" that
    ''' contains pAid followed by a bracketed list, such as "-LorveTorTid(A1,B2)". The list is split
    ''' on commas and the element at ThisStoreNdx is kept, so index 1 yields "B2". Ss is overwritten
    ''' with the pAid and "(" marker.
    ''' </summary>
    Private Sub GetWithin(ByRef Ss As String, ByRef Sss As String, ByRef MyID As String, ByRef pAid As String)
        ' <TAG>020</TAG>
        WhereAT = "Get Within "

        ' An empty ID is left as it is.
        If MyID = "" Then
            Exit Sub
        End If
        If Left(MyID, 1) <> "-" Then
            Sss = MyID
        Else
            Ss = pAid & "("
            Dim StartP As Integer
            Dim EndP As Integer
            StartP = InStr(MyID, Ss)
            ' If the marker or the closing bracket is missing, the sub exits without extracting a
            ' list.
            If StartP = 0 Then Exit Sub
            StartP = StartP + Len(Ss)
            EndP = InStr(StartP, MyID, ")")
            If EndP = 0 Then Exit Sub
            Sss = Mid(MyID, StartP, EndP - StartP)
        End If
        '<W>1,2,3</W>  looks like this 
        sAR = Split(Sss, ",")
        ' sarCnt holds the last index of the split list; a negative value means nothing was split
        ' out, and MyID is left as it is.
        sarCnt = CType(UBound(sAR), Int16)
        If sarCnt < 0 Then
        Else
            ' When ThisStoreNdx is past the last element of a list of two or more, MyID is cleared;
            ' a single value, as UpdateQBItemRecordWithID stores it, is kept for every store.
            If ThisStoreNdx > sarCnt Then
                If sarCnt > 0 Then MyID = ""
                Exit Sub
            End If
            ' The chosen element is trimmed, so spaces around the commas are not kept.
            MyID = Trim(CStr(sAR(ThisStoreNdx)))
        End If
    End Sub
    '<pAID>x,x,x</pAid>
    Public Function UpdateQBItemRecordWithID(pID As String, pListID As String,
                                             Optional pItemRet As Interop.qbposfc4.IItemInventoryRet = Nothing) As Boolean

        ' Errors are skipped one statement at a time, so a failure inside the write does not stop
        ' the function.
        On Error Resume Next

        ' <TAG>020</TAG>
        Dim mItem As String
        Dim mTmp As Integer

        ' Writes to the same setting-named custom field that GetQBItemRecordWithID reads by
        ' default; with no name configured, nothing is written and False is returned.
        mItem = frmSettings.cboExternalLinkItem.Text
        If mItem = "" Then   ' Parent or service items do not have a link
        Else
            Dim mu As String = mItem
            Dim mID As String = pID
            Dim mListID As String = pListID
            If pItemRet IsNot Nothing Then
                ' The item record's ListID is used only when the caller did not pass one.
                If mListID = "" Then mListID = pItemRet.ListID.GetValue
            End If
            Dim listTag As Interop.qbposfc4.ENListDataExtType = Interop.qbposfc4.ENListDataExtType.ldxtItem
            Dim autoAdd As String = "0" ' false
            Dim replace As Boolean = True
            Dim eType As String = ""
            ' pID is stored as given in the item's custom field, replacing any existing value. Any
            ' store list or pAid form must already be built by the caller.
            Err.Clear()
            If Not DataExtModListSub(mu, mID, mListID, listTag, autoAdd, replace, eType) Then
                mTmp = mTmp
            ElseIf Err.Number = 0 Then
                ' True is returned only when DataExtModListSub reports the value was stored.
                UpdateQBItemRecordWithID = True
            End If
        End If
        Exit Function
MsgErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Upload Add Item Err=" & Ern & " " & Erd
        If MyTesting = True Then
            Stop
            If Ern = 438 Or Ern = -2147220725 Then Resume Next
            Resume
        End If
        If Ern = 438 Or Ern = -2147220725 Then Resume Next
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate")
        ' Only errors other than the two numbers resumed above reach this point and return False.
        UpdateQBItemRecordWithID = False
    End Function
End Module
