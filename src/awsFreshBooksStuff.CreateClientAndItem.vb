Partial Module awsFreshBooksStuff

    ''' <summary>
    ''' Fills the shared keywords in a request template. pDoScan controls the scan that deletes
    ''' empty elements, and pRemoveBlankTags hands the result to RemoveNonXMLVars.
    ''' </summary>
    Private Function FBGenReplaceXMLKWs(pS As String, Optional pRemoveBlankTags As Boolean = False, Optional pDoScan As Boolean = True) As String

        If XMLGenPageNo = "" Then XMLGenPageNo = "1"
        Dim tagOrderStatusFilter As String = XMLGenTagOrderStatusFilterEn
        ' Page size comes from the first ';' field of this store's limit text. For "50;x" it is
        ' "50". For "0;x", a blank limit or a first field that is not a number the zero check falls
        ' back to 20, and anything below 1 becomes "9999".
        sAR = Split(frmWebDownLoad.txtLimitRecords(ThisStoreNdx).Text, ";")
        sarCnt = UBound(sAR)
        If sarCnt >= 0 Then tagOrderStatusFilter = sAR(0)
        If Val(tagOrderStatusFilter) = 0.0 Then tagOrderStatusFilter = XMLGenTagOrderStatusFilterEn
        XMLGenPageSize = tagOrderStatusFilter
        If XMLGenPageSize = "" Or Val(XMLGenPageSize) < 1 Then XMLGenPageSize = "9999"
        ' Only the keywords named here and the two function keywords are handled. Customer and
        ' item field keywords such as %fname% are left for CommFldsReplaceFun.
        Dim lRetStr As String = Replace(Replace(Replace(Replace(Replace(Replace(pS _
            , "%custid%", TheCustID) _
            , "%createDateTimeBegin%", XMLGenStartDate) _
            , "%createDateTimeEnd%", XMLGenEndDate) _
            , "%pageSize%", XMLGenPageSize) _
            , "%recurringid%", RecurringID) _
            , StatusKW, XMLGenStatus)
        ' FBClientFun or FBItemFun must already be set, so callers assign "create" before calling
        ' this.
        lRetStr = Replace(Replace(lRetStr, FBClientFunKW, FBClientFun), FBItemFunctionKW, FBItemFun)

        If pDoScan Then
            Dim inx As Integer = 1
            Dim op As Integer
            Dim eD As Integer

            ' Each pass finds the first "></", walks back to the nearest "<", and cuts from there
            ' through the next ">" after the match. Scanning then restarts at 1. For
            ' "<x><fax></fax></x>" this removes "<fax></fax>". A "<" found only at position 1 is
            ' never cut. The loop ends when no "></" remains.
            While Not (inx = 0 Or inx >= Len(lRetStr))
                inx = InStr(inx, lRetStr, "></")
                If inx > 0 Then
                    op = inx
                    For eD = op To 1 Step -1
                        If Mid(lRetStr, eD, 1) = "<" Then Exit For
                    Next eD
                    If eD > 1 Then
                        Dim eD2 As Integer = InStr(inx + 2, lRetStr, ">")
                        If eD2 > 0 Then
                            Dim TagData As String = Mid(lRetStr, eD, eD2 - eD + 1)
                            lRetStr = Left(lRetStr, eD - 1) + Mid(lRetStr, eD2 + 1)
                        End If
                    End If
                    inx = 1
                End If
            End While
        End If

        If pRemoveBlankTags Then lRetStr = RemoveNonXMLVars(lRetStr)

        Return lRetStr

    End Function
    Private Function GetInvoiceForPayment(ByVal pInvNo As String, ByVal pListFndTagsAR() As String,
                                    ByVal pListTagDataAR(,) As String, ByVal pDetTagDataAR(,) As String, ByVal pListTagNdx As Int16) As Boolean

        Dim retb As Boolean = True
        Return retb

        retb = True
        Return retb

OnErrorGoTo0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Invoice For Payment=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        If Not QBPOSOpened Then
            fnDebug(Msg)
        Else
            DoErrorsNoReturn(Msg, "WARNING", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo,
                             MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End If

        Return retb

    End Function

    ''' <summary>
    ''' Returns the new client ID from the reply. It returns Nothing when customer adding is off,
    ''' when a test run stops before sending, when the request reports retB = 2, when the reply has
    ''' no &lt;client_id&gt;, or after the error handler runs. It returns "???UNKNOWN??" when the
    ''' reply has no status attribute or the status is not "ok".
    ''' </summary>
    Function FreshBooksCreateClient() As String

        ' ErrHand ends without a Return, so this assignment is what the function yields after an
        ' error.
        FreshBooksCreateClient = Nothing

        On Error GoTo ErrHand

        ' Cleared so that a 2 seen after the request was not left over from an earlier call.
        retB = 0

        If Not frmWebUpload.chkUploadAddCustomersActive.Checked Then
            frmWebUpload.lblMsg.Text = "Customer Adding is not active"
            fnDebug("FreshBooks Customer create - " & frmWebUpload.lblMsg.Text)
            Return Nothing
        End If

        '1. Generate an XMLRequest to call FreshBooks API
        '   and it will return with a XMLResponse
        Dim storeURL As String = frmMain.txtBaseURL(ThisStoreNdx).Text
        Dim XMLReq As String = FBClientCon
        Dim XMLReqFileName As String
        ' A CustomerAdd file found through GetNameFromHierachy under ProdPath replaces the
        ' built-in template. It is read whole, with TristateFalse opening it as ASCII.
        If GetNameFromHierachy(XMLReqFileName, OSCommon.ProdPath, "XML", "CustomerAdd", "") Then
            fnDebug("FBCC, Using Cust Add XML " & XMLReqFileName, 5, False, True)
            PubTextStream = SysFileObj.GetFile(XMLReqFileName).OpenAsTextStream(Scripting.IOMode.ForReading, Scripting.Tristate.TristateFalse)
            XMLReq = PubTextStream.ReadAll
            PubTextStream.Close()
            PubTextStream = Nothing
            fnDebug("FBCC, Using Cust Add XML=" & XMLReq, 5)
        End If

        FBClientFun = "create"
        ' pDoScan is False here, so empty elements stay in the client request.
        XMLReq = FBGenReplaceXMLKWs(XMLReq, , False)

        ' The customer keyword and value arrays go to CommFldsReplaceFun to fill the remaining
        ' %...% field keywords.
        XMLRequest = CommFldsReplaceFun(XMLReq, CommFldsKWsAR, TheCustFldsAR, 0, -3, True, True)

        ' sAR was reused by the split in FBGenReplaceXMLKWs. It is reset to one element before
        ' being handed to the request call.
        ReDim sAR(0)

        ' In test mode the request is shown. With TestingDontUpdate set, nothing is sent.
        If MyTesting Then
            XMLDeb(XMLRequest)
            If TestingDontUpdate Then Stop : Return Nothing
        End If

        Dim sdR(,) As String
        Dim sdRCnt As Int16
        Dim retCode As Int16
        ' Only retB = 2 aborts. Any other failure still falls through to parse whatever
        ' XMLResponse holds.
        If Not DoXMLRequestAndParseList(XMLRequest, XMLResponse, storeURL, sAR, sdR, sdRCnt, "", False, "", FBInvoice, True, "", True) Then
            retCode = retCode
            If retB = 2 Then Return Nothing
        End If

        Dim aID As String = "???UNKNOWN??"

        Dim pResponseStr As String = XMLResponse
        Dim i As Int16
        ' Example: for a reply with status="ok" and <client_id>13</client_id>, the value between
        ' the quotes is "ok" and the text up to the next "<" gives "13". Positions are held in
        ' Int16, so a match past 32767 raises an overflow that lands in ErrHand.
        retCode = InStr(pResponseStr, "status=""")
        If retCode > 0 Then
            retCode = retCode + Len("status=""")
            i = InStr(retCode, pResponseStr, """")
            If i > 0 Then
                Dim errstr As String = Mid(pResponseStr, retCode, i - retCode)
                ' The comparison is case-sensitive, so "OK" counts as a failure and leaves
                ' "???UNKNOWN??".
                Dim noErr As Boolean = errstr = "ok"
                If noErr Then
                    retCode = InStr(pResponseStr, "<client_id>")
                    If retCode = 0 Then Return Nothing
                    retCode = retCode + Len("<client_id>")
                    i = InStr(retCode, pResponseStr, "<")
                    If i = 0 Then Return Nothing
                    aID = Mid(pResponseStr, retCode, i - retCode)
                    noErr = True
                    Msg = "Customer " & TheName & " added to " & frmMain.cboStoreCurrent.Text

                    WriteLog(Msg)
                Else
                    Dim errCode As String = ""
                    Msg = "Failed to add client (" & errCode & ") in " & frmMain.cboStoreCurrent.Text
                End If

            End If
        End If

        Return aID

        '-----------------------------------------------------------------------

ErrHand:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get qbOE Registry Entries Err=" & Ern & " " & Erd
        ' In test mode, Resume retries the failing statement after the stop.
        If MyTesting Then Stop : Resume

        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo,
                         MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function
    ''' <summary>
    ''' Follows the same flow as FreshBooksCreateClient, using the item template, the ItemAdd file
    ''' and the item keyword arrays. The result is the new item ID, Nothing or "???UNKNOWN??" under
    ''' the same conditions.
    ''' </summary>
    Function FreshBooksCreateItem() As String

        FreshBooksCreateItem = Nothing

        On Error GoTo ErrHand

        retB = 0

        If Not frmWebUpload.chkUploadAddItemsActive.Checked Then
            frmWebUpload.lblMsg.Text = "Item Adding is not active"
            fnDebug("FreshBooks Item create - " & frmWebUpload.lblMsg.Text)
            Return Nothing
        End If

        Dim storeURL As String = frmMain.txtBaseURL(ThisStoreNdx).Text
        Dim XMLReq As String = FBItemCon

        Dim XMLReqFileName As String
        If GetNameFromHierachy(XMLReqFileName, OSCommon.ProdPath, "XML", "ItemAdd", "") Then
            fnDebug("FBCC, Using Cust Add XML " & XMLReqFileName, 5, False, True)
            PubTextStream = SysFileObj.GetFile(XMLReqFileName).OpenAsTextStream(Scripting.IOMode.ForReading, Scripting.Tristate.TristateFalse)
            XMLReq = PubTextStream.ReadAll
            PubTextStream.Close()
            PubTextStream = Nothing
            fnDebug("FBCC, Using Cust Add XML=" & XMLReq, 5)
        End If

        FBItemFun = "create"
        ' As with clients, empty elements are not scanned out here.
        XMLReq = FBGenReplaceXMLKWs(XMLReq, , False)

        XMLRequest = CommFldsReplaceFun(XMLReq, CommFldsItemKWsAR, TheItemFldsAR, 0, -3, True, True)

        ReDim sAR(0)

        ' Unlike the client request, the item request passes through RemoveNonXMLVars once more
        ' after all fields are filled.
        XMLRequest = RemoveNonXMLVars(XMLRequest)


        If MyTesting Then
            XMLDeb(XMLRequest)
            If TestingDontUpdate Then Stop : Return Nothing
        End If

        Dim sdR(,) As String
        Dim sdRCnt As Int16
        Dim retCode As Int16
        ' Only retB = 2 stops here. Otherwise the reply is parsed as it stands.
        If Not DoXMLRequestAndParseList(XMLRequest, XMLResponse, storeURL, sAR, sdR, sdRCnt, "", False, "", FBInvoice, True, "", True) Then
            retCode = retCode
            If retB = 2 Then Return Nothing
        End If

        Dim aID As String = "???UNKNOWN??"

        Dim pResponseStr As String = XMLResponse
        Dim i As Int16
        retCode = InStr(pResponseStr, "status=""")
        If retCode > 0 Then
            retCode = retCode + Len("status=""")
            i = InStr(retCode, pResponseStr, """")
            If i > 0 Then
                Dim errstr As String = Mid(pResponseStr, retCode, i - retCode)
                Dim noErr As Boolean = errstr = "ok"
                If noErr Then
                    ' The search ignores case, so <item_id> or <Item_id> both match. The position
                    ' found in the lower-cased copy is then used on the original reply. Example:
                    ' "<item_id>7</item_id>" yields "7".
                    retCode = InStr(LCase(pResponseStr), LCase("<Item_id>"))
                    If retCode = 0 Then Return Nothing
                    retCode = retCode + Len("<Item_id>")
                    i = InStr(retCode, pResponseStr, "<")
                    If i = 0 Then Return Nothing
                    aID = Mid(pResponseStr, retCode, i - retCode)
                    noErr = True
                    TheName = ""
                    Msg = "Item " & TheItem & " added to " & frmMain.cboStoreCurrent.Text

                    WriteLog(Msg)
                Else
                    Dim errCode As String = ""
                    Msg = "Failed to add Item (" & TheItem & ") in " & frmMain.cboStoreCurrent.Text
                End If

            End If
        End If

        Return aID

        '-----------------------------------------------------------------------

ErrHand:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get qbOE Registry Entries Err=" & Ern & " " & Erd
        ' In test mode, Resume retries the failing statement. Otherwise the error is reported and
        ' the function yields Nothing.
        If MyTesting Then Stop : Resume

        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo,
                         MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function


End Module
