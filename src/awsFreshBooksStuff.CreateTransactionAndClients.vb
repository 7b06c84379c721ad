Option Strict Off
Option Explicit On

Partial Module awsFreshBooksStuff

    ''' <summary>
    ''' Builds one create request, picking the template by the first letter of pRetTransType. A
    ''' template file found on disk replaces the built-in one. The function then sends the request
    ''' and reads the status and new ID from the response. It returns the new transaction number, or
    ''' "???UNKNOWN??" when the response has no ok status. On any earlier exit it returns the
    ''' default string value.
    ''' </summary>
    Public Function FreshBooksCreateTransaction(pRetTransType As String) As String
        On Error GoTo eOE_Update_Env
        CommonM.retB = 0

        Dim ReqTyp As String, RequestFunction As String
        Dim RetReason As String, OutXMLFieldA As String
        Dim RetTransNo As String
        Dim TransXFldsDefLayoutNdx As Short, InvPC As Short
        Dim NameOrValueFieldAR(,) As String, NameOrValueFieldCnt As Short
        Dim FBStatus As String
        Dim Found As Boolean
        Dim LinesS3 As String
        Dim BaseURL As String, OutXML As String, FBTransTypes As String
        ' Nothing is sent unless the upload form's customer-adding option is checked.
        If Not frmWebUpload.chkUploadAddCustomersActive.Checked Then
            frmWebUpload.lblMsg.Text = "Customer Adding is not active"
            CommonM.fnDebug("FreshBooks Customer create - " & frmWebUpload.lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000L)
            Exit Function
        End If
        BaseURL = frmMain.txtBaseURL(ThisStoreNdx).Text
        FBTransTypes = FBTransCreateCon

        'determine type of transaction and set  transaction fields and type specifications"
        If Left$(pRetTransType, 1) = "R" Then
            FBTransTypes = FBPaymentCreateCon
            RequestFunction = "PaymentAdd"
            GoTo DoCreate
        End If
        LinesS3 = FBTransLineCreateCon
        RequestFunction = "TransAdd"

DoCreate:
        If MyTesting Then Stop
        ' When a file is found, RequestFunction is overwritten with its path, and the file's text
        ' replaces the built-in template.
        If GetNameFromHierachy(RequestFunction, CMDPath, "XML", RequestFunction, "") Then
            CommonM.fnDebug("FBCC, Using Trans Add XML " & RequestFunction, 5, False, True, True, False, False, 100000, 10000000L)
            PubTextStream = SysFileObj.GetFile(RequestFunction).OpenAsTextStream(Scripting.IOMode.ForReading, Scripting.Tristate.TristateFalse)
            FBTransTypes = PubTextStream.ReadAll
            PubTextStream.Close()
            PubTextStream = Nothing
            CommonM.fnDebug("FBCC, Using Trans Add XML=" & FBTransTypes, 5, False, True, True, False, False, 100000, 10000000L)
            ' Removing whitespace lets the tag searches below match regardless of how the file is
            ' formatted.
            FBTransTypes = CommonM.RemoveWhiteSpaces(FBTransTypes, "")
            ' A lowercase copy is used only to find the tags case-insensitively. Lowercasing keeps
            ' the length, so the positions found apply to OutXMLFieldA unchanged.
            RequestFunction = LCase(FBTransTypes)
            OutXMLFieldA = FBTransTypes
            ' Example for the template "<lines><line>X</line></lines>": "<line>" is found at 8,
            ' and the start becomes 14. "</line>" is found at 15, and InvPC becomes 22. LinesS3 is
            ' Mid(…, 8, 14), which is "<line>X</line>".
            TransXFldsDefLayoutNdx = InStr(RequestFunction, "<line>")
            If TransXFldsDefLayoutNdx > 0 Then
                TransXFldsDefLayoutNdx = TransXFldsDefLayoutNdx + Len("<line>")
                InvPC = InStr(TransXFldsDefLayoutNdx, RequestFunction, "</line>")
                If InvPC > 0 Then
                    InvPC = InvPC + Len("</line>")
                    LinesS3 = Mid$(OutXMLFieldA, TransXFldsDefLayoutNdx - Len("<line>"), InvPC - TransXFldsDefLayoutNdx + Len("<line>"))
                    OutXMLFieldA = Left$(OutXMLFieldA, TransXFldsDefLayoutNdx - Len("<line>") - 1) & "%translines%" & Mid$(OutXMLFieldA, InvPC)
                    FBTransTypes = OutXMLFieldA
                End If
            End If
        End If

        If Left$(pRetTransType, 1) <> "R" Then
            ' A product-level line template file, if present, overrides both the built-in line
            ' template and any line taken from the transaction file.
            If GetNameFromHierachy(RequestFunction, ProdPath, "XML", "TransLineAdd", "") Then 'checks for product specific file
                CommonM.fnDebug("FBCC, Using trans line Add XML " & RequestFunction, 5, False, True, True, False, False, 100000, 10000000L)
                PubTextStream = SysFileObj.GetFile(RequestFunction).OpenAsTextStream(Scripting.IOMode.ForReading, Scripting.Tristate.TristateFalse)
                LinesS3 = PubTextStream.ReadAll
                PubTextStream.Close()
                PubTextStream = Nothing
                CommonM.fnDebug("FBCC, Using Trans Add Add XML=" & LinesS3, 5, False, True, True, False, False, 100000, 10000000L)
            End If
            OutXMLFieldA = FBTransTypes
            TheTransFldsAR(7) = "create"
            ' Each stored line record is split into its own field array, so the replacement below
            ' uses that line's values.
            For InvPC = 0 To TheTransFldsLinesARNdx - 1
                TheTransFldsAR = Split(TheTransFldsLinesArrayAR(InvPC), Chr(1), -1)
                ' The last three characters of the type code are dropped and the rest is
                ' lowercased. For example, "Invoice" followed by a three-character suffix gives
                ' "invoice", which goes into field 0.
                ReqTyp = LCase(Left$(pRetTransType, Len(pRetTransType) - 3))
                If Left$(ReqTyp, 1) = "i" Or Left$(ReqTyp, 1) = "e" Then 'quote,invoice
                    TheTransFldsAR(0) = ReqTyp
                ElseIf Left$(ReqTyp, InvPC) = "r" Then 'payments
                    TheTransFldsAR(0) = FBPayment
                Else
                    ' Any other type code leaves the function without sending anything.
                    Exit Function
                End If
                FBTransactionFun = "create"
                TheTransFldsAR(7) = "create"
                ' Doubling the marker and then replacing only the first copy inserts this line and
                ' keeps one marker for the next line. With two lines the result is
                ' "<line>A</line><line>B</line>%translines%".
                OutXMLFieldA = Replace(OutXMLFieldA, "%translines%", "%translines%%translines%", 1, 1)

                OutXMLFieldA = Replace(OutXMLFieldA, "%translines%", LinesS3, 1, 1)
                ' Field replacement runs over the whole request each time, right after this line's
                ' template has been inserted.
                OutXMLFieldA = CommonFields.CommFldsReplaceFun(OutXMLFieldA, CommTransFldsKWsAR, TheTransFldsAR, 0, -3, True, True, True)
            Next InvPC
        Else
            OutXMLFieldA = CommonFields.CommFldsReplaceFun(FBTransTypes, CommTransFldsKWsAR, TheTransFldsAR, 0, -3, True, True, True)
        End If
        ' A final replacement pass uses the field array as it stands after the loop: the last
        ' line's record, or the payment fields.
        OutXMLFieldA = CommonFields.CommFldsReplaceFun(OutXMLFieldA, CommTransFldsKWsAR, TheTransFldsAR, 0, -3, True, True, True)
        ' Removes the one marker left over after the last line.
        OutXMLFieldA = Replace(OutXMLFieldA, "%translines%", "")
        OutXMLFieldA = FBGenReplaceXMLKWs(OutXMLFieldA, False, False)

        ' The request is stored in awsChannelAdvisorsStuff's shared XMLRequest, which the send
        ' call below reads.
        awsChannelAdvisorsStuff.XMLRequest = OutXMLFieldA

        ReDim sAR(0)

        If MyTesting Then XMLDeb(XMLRequest, True, "", "XMLRequest.xml", "") : Stop

        ' When the send or parse fails, the function exits with the default return value.
        If DoXMLRequestAndParseList(XMLRequest, XMLResponse, BaseURL, sAR, NameOrValueFieldAR, NameOrValueFieldCnt, "", False, "", FBInvoice, True, "", True) = False Then
            Exit Function
        End If
        RetTransNo = "???UNKNOWN??"
        OutXML = awsChannelAdvisorsStuff.XMLResponse
        'example <Create order><Order status="ok">
        TransXFldsDefLayoutNdx = InStr(OutXML, "status=""")
        If TransXFldsDefLayoutNdx > 0 Then
            TransXFldsDefLayoutNdx = TransXFldsDefLayoutNdx + Len("status=""")
            InvPC = InStr(TransXFldsDefLayoutNdx, OutXML, """")
            If InvPC > 0 Then
                FBStatus = Mid$(OutXML, TransXFldsDefLayoutNdx, InvPC - TransXFldsDefLayoutNdx)
                Found = (FBStatus = "ok")
                If Found Then
                    ' The first tag ending in "_id>" supplies the new number. For example,
                    ' "<invoice_id>42</invoice_id>" yields "42".
                    TransXFldsDefLayoutNdx = InStr(OutXML, "_id>")
                    ' With an ok status but no ID tag, the function still exits with the default
                    ' return value, not "???UNKNOWN??".
                    If TransXFldsDefLayoutNdx = 0 Then
                        Exit Function
                    End If
                    TransXFldsDefLayoutNdx = TransXFldsDefLayoutNdx + Len("_id>")
                    InvPC = InStr(TransXFldsDefLayoutNdx, OutXML, "<")
                    If InvPC = 0 Then
                        Exit Function
                    End If
                    RetTransNo = Mid$(OutXML, TransXFldsDefLayoutNdx, InvPC - TransXFldsDefLayoutNdx)
                    Found = True
                    TheName = ""
                    Msg = "Transaction " & RetTransNo & " added to " & frmMain.cboStoreCurrent.Text
                    WriteLog(Msg, False, "", "", "", "", "", "")
                Else
                    RetReason = ""
                    Msg = "Failed to add Transaction (" & RetReason & ") in " & frmMain.cboStoreCurrent.Text
                End If
            End If
        End If

        FreshBooksCreateTransaction = RetTransNo
        Exit Function
' Errors are reported through DoErrorsNoReturn, and the function then returns the default value.
eOE_Update_Env:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get qbOE Registry Entries Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Exit Function
            Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function

    ''' <summary>
    ''' Returns the cache slot for a client ID, matched trimmed and case-insensitively. It returns
    ''' -91 for a blank ID, for a failed query, or when pAddToArray is False and the ID is not
    ''' cached.
    ''' </summary>
    Private Function GetThisClientID(pID As String, Optional pDoQuery As Boolean = True, Optional pAddToArray As Boolean = True) As Integer
        On Error Resume Next
        GetThisClientID = -91

        Dim i As Integer, CorUsername As String, FBClientData As String

        Dim FBClientIDM As String = UCase$(Trim(pID))
        If FBClientIDM = "" Then Exit Function

        For i = 0 To FBClientIDNdx - 1
            If FBClientIDM = UCase$(FBClientIDAR(i)) Then
                GetThisClientID = i
                Exit Function
            End If
        Next i

        ' With pDoQuery False, FBClientData stays empty, so an added entry has no username or
        ' email.
        If pDoQuery = True Then
            If Not FBGetClient(pID, FBClientData, CorUsername) Then
                Exit Function
            End If
        End If
        If pAddToArray Then 'SHOULD be false if called from other customer features
            Call AddFBClientToArray(pID, FBClientData)
            ' AddFBClientToArray adds only while ThisFBCLientID is negative. After one add, later
            ' calls return the earlier slot until FBHouseKeeper resets it, so FBHouseKeeper must
            ' run before each new client.
            GetThisClientID = ThisFBCLientID
        End If
Exit Function
eOE_Update_Env:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get This ClientID Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Exit Function
            Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function

    ''' <summary>
    ''' Empties the client cache: arrays reallocated to slots 0 to 5, count set to zero, and
    ''' ThisFBCLientID made negative so the next add goes through.
    ''' </summary>
    Private Sub FBHouseKeeper()

        ThisFBCLientID = -991
        Call CheckFBClientBounds(True, 5, XMLGenTagDetailLevEn, -9, False) 'clear the temp array
        OutCnt = 0

    End Sub

    ''' <summary>
    ''' Keeps room in the client arrays. If UBound raises an error, the arrays are unallocated and
    ''' are created fresh. Otherwise they grow by pIncrVal once the count reaches the upper bound.
    ''' For example, count 5 with UBound 5 gives a new upper bound of 15, with contents preserved. A
    ''' positive pVal replaces the count in these checks.
    ''' </summary>
    Public Function CheckFBClientBounds(Optional pNew As Boolean = False, Optional pInitVal As Short = 5, Optional pIncrVal As Short = XMLGenTagDetailLevEn, Optional pVal As Short = -9, Optional pForceReDim As Boolean = False) As Boolean
        On Error Resume Next
        Dim ArraySz As Integer = UBound(FBClientIDAR)
        Ern = Err.Number : Erd = Err.Description
        On Error GoTo eCheckFBClientBounds

        Dim InCnt = FBClientIDNdx

        Dim i As Integer, MCnt = FBClientIDNdx
        If pVal > 0 Then
            InCnt = pVal
            MCnt = pVal
        End If

        If pNew Or Ern <> 0 Then ' any type of error means the array is not set
            FBClientIDNdx = 0
            i = pInitVal
            ReDim FBClientUserNameAR(i), FBCLientDataAR(i), FBClientIDAR(i), FBCLientPtr2CustAR(i), FBClientEmailAR(i)
        Else
            i = InCnt + pIncrVal

            If InCnt >= UBound(FBClientUserNameAR) Or pForceReDim Then
                ' pForceReDim sizes the arrays to exactly the count (or pVal). InCnt exceeds i
                ' only when pIncrVal is negative.
                If pForceReDim Or InCnt > i Then i = InCnt 'set the lower bounds according to whether the 'Check bounds was called from outside or inside.
                ReDim Preserve FBClientUserNameAR(i), FBCLientDataAR(i), FBClientIDAR(i), FBCLientPtr2CustAR(i), FBClientEmailAR(i)
            End If
        End If
        Exit Function
eCheckFBClientBounds:
        Ern = Err.Number : Erd = Err.Description
        Msg = "Check FBClient Bounds Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function

    ''' <summary>
    ''' Queries a single client by ID and returns True on success with the raw response in pOutXML.
    ''' On failure pOutReason becomes the reason followed by " for Client ID " and the ID. A blank
    ''' ID returns False without sending anything.
    ''' </summary>
    Public Function FBGetClient(pID As String, ByRef pOutXML As String, Optional ByRef pOutReason As String = "") As Boolean
        On Error Resume Next
        pID = Trim(pID)
        If pID = "" Then Exit Function

        Dim BaseURL As String = frmMain.txtBaseURL(ThisStoreNdx).Text
        Dim ReplaceWithAR(,) As String

        Dim TestXML As String = Replace(FBClientGetCon, "%clientid%", pID)

        Dim TransXFldsDefLayoutNdx As Short, Reason As String

        ' The shared parse list is reset to one element before every request.
        ReDim sAR(0)
        If DoXMLRequestAndParseList(TestXML, pOutXML, BaseURL, sAR, ReplaceWithAR, TransXFldsDefLayoutNdx, "", False, "", FBInvoice, True, Reason, False) = False Then
            pOutReason = Reason & " for Client ID " & pID
            Exit Function
        End If
        FBGetClient = True
        Exit Function
eOE_Update_Env:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "FB Get Client Err=" & Ern & " " & Erd

        If MyTesting Then Stop : Resume
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function

    ''' <summary>
    ''' Appends a client to the cache, taking the username and email from the response's
    ''' &lt;username&gt; and &lt;email&gt; tags. It does nothing while ThisFBCLientID already points
    ''' at a slot.
    ''' </summary>
    Private Sub AddFBClientToArray(pID As String, pXML As String)
        If ThisFBCLientID >= 0 Then GoTo TrySearchOne ' no need to add if alread in the array. 
        ' Grows the arrays when the count has reached their upper bound, so the slot at
        ' FBClientIDNdx exists before it is written.
        Call CheckFBClientBounds(False, 5, XMLGenTagDetailLevEn, -9, False)
        FBClientIDAR(FBClientIDNdx) = pID
        FBCLientDataAR(FBClientIDNdx) = pXML
        FBClientUserNameAR(FBClientIDNdx) = GetTagData(pXML, "<username>", 1, "<", ">", 0, 0, 0)
        FBClientEmailAR(FBClientIDNdx) = GetTagData(pXML, "<email>", 1, "<", ">", 0, 0, 0)
        ThisFBCLientID = FBClientIDNdx
        FBClientIDNdx = FBClientIDNdx + 1

        Exit Sub
TrySearchOne:
    End Sub
    ''' <summary>
    ''' Fills one row of FBOrderStatusAR from a status value when the shared KeyWord is "STATUS".
    ''' The table is reallocated on every call, so both rows start empty. Returns True when a value
    ''' is stored. Returns False when the user rejects an unknown status or the keyword is not
    ''' STATUS, after taking them to the store's settings tab.
    ''' </summary>
    Public Function FreshBooksDoFilters(pKeyVal As String, Optional pWhich As Short = 0) As Boolean
        On Error GoTo eBadFilter
        Dim i As Short, UCKey As String = UCase$(pKeyVal)

        ReDim FBOrderStatusAR(1, 0)
        Select Case KeyWord
            Case "STATUS"
                Select Case UCKey
                    Case "DRAFT", "PAID", "SENT", "VIEWED", "AUTO-PAID", "RETRY", "FAILED", "DISPUTED" 'valid statuses
                        ' Known statuses are stored as typed, in the row chosen by pWhich.
                        FBOrderStatusAR(pWhich, 0) = pKeyVal
                    Case "UNPAID"
                        sAR = Split("disputed,sent,viewed,retry,failed", ",")
                        ' Five entries give sarCnt 4, so the row gets columns 0 to 4.
                        sarCnt = UBound(sAR)
                        ReDim FBOrderStatusAR(1, sarCnt)
                        For i = 0 To sarCnt
                            FBOrderStatusAR(pWhich, i) = sAR(i)
                        Next i
                    Case Else
                        Msg = "Invalid Status value=" & pKeyVal & " use it anyway for " & CartProfile & " " & frmMain.cboStoreCurrent.Text
                        DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & vbTab & Msg, "Hit Yes to use the value, No return", MsgBoxStyle.YesNo, CType(-99, MsgBoxResult), False, False, True, MsgBoxResult.Ok, True, Nothing)
                        If retB <> MsgBoxResult.Yes Then
                            ' The settings tab for a store sits at TabWebEn plus the store index.
                            ' The order status field there is focused so the user can correct the
                            ' value.
                            i = TabWebEn + ThisStoreNdx
                            frmMain.mnuViews(i).Checked = True
                            frmMain.SSTab1.SelectTab(i)
                            frmMain.txtOrderStatusCodesAccept(ThisStoreNdx).Focus()
                            Exit Function
                        End If
                        FBOrderStatusAR(pWhich, 0) = pKeyVal
                End Select
            Case Else
                Msg = "Unknown Status " & KeyWord & " for " & CartProfile & " for Interface " & frmMain.cboStoreCurrent.Text
                MsgBox(Msg)
                i = TabWebEn + ThisStoreNdx
                frmMain.mnuViews(i).Checked = True
                frmMain.SSTab1.SelectTab(i)
                frmMain.txtOrderStatusCodesAccept(ThisStoreNdx).Focus()
                Exit Function
        End Select

        FreshBooksDoFilters = True
        Exit Function
' Any runtime error is reported with a Yes/No/Cancel prompt, and the function returns False.
eBadFilter:
        Ern = Err.Number : Erd = Err.Description
        Msg = "Channel Advisors SOAP Processing Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        DoErrorsNoReturnCancelStop(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function

End Module
