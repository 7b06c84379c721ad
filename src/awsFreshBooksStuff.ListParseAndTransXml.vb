Imports org.phprpc
Imports System.Data.OleDb
Imports Interop
Imports System.IO
Imports System.Xml
Imports System.Web
Imports Newtonsoft.Json

Partial Module awsFreshBooksStuff

    ''' <summary>
    ''' Row count of the parsed list array after XMLGenListParse's final ReDim Preserve. Only the
    ''' last dimension of a preserved array can change, so every tag list passed in must hold
    ''' exactly this many names.
    ''' </summary>
    Private Const XMLGenTagDetailLevEn As Int32 = 10              'Must match listbox

    Private Const FBPayment As String = "payment"

    ''' <summary>
    ''' Posts one XML request synchronously using credentials taken from the main form for
    ''' ThisStoreNdx. It returns False when the reply holds a failure marker or an error occurs. On
    ''' success it returns True, and pOutNoMore is set when the reply contains the no-data text.
    ''' </summary>
    Private Function DoXMLRequestLikeCANotUsed(ByVal pXMLRequest As String,
                                    ByRef pOutXMLResponse As String,
                                    Optional ByVal pNoDataString As String = "",
                                    Optional ByRef pOutNoMore As Boolean = False,
                                    Optional ByVal pSoapAction As String = "") As Boolean

        Dim myOptionalPSoapAction As String

        Dim ThisCAOrdXML As MSXML2.XMLHTTP = New MSXML2.XMLHTTPClass
        Dim Cmd As String
        Dim NxtCmd As String
        Dim DoXMLHeaders As Boolean = False
        Dim Ndx As Int16
        Dim cNDx As Int16
        Dim SafeDoingXML As String
        Dim WrkSafe As String
        Dim Safe2 As String

        On Error GoTo CmdErr

        ' SafeDoingXML is the copy that gets logged. It starts as the raw request and gains masked
        ' values below.
        SafeDoingXML = ""
        SafeDoingXML = pXMLRequest

        ' The text between the first and second ":accountID" (as in an opening and closing tag) is
        ' replaced with x's. The same is done for ":Password" and ":DeveloperKey", each step
        ' working on the previous masked string, so the debug log never holds those values.
        Ndx = InStr(pXMLRequest, ":accountID")
        If Ndx > 0 Then
            cNDx = InStr(Ndx + 2, pXMLRequest, ":accountID")
            If cNDx > 0 Then
                WrkSafe = Left(pXMLRequest, Ndx) & "xxxxxxxx" & Mid(pXMLRequest, cNDx)
                Ndx = InStr(WrkSafe, ":Password")
                SafeDoingXML = WrkSafe

                If Ndx > 0 Then
                    cNDx = InStr(Ndx + 4, WrkSafe, ":Password")
                    If cNDx > 0 Then
                        Safe2 = Left(WrkSafe, Ndx) & "xxxxxxxx" & Mid(WrkSafe, cNDx)
                        SafeDoingXML = Safe2

                        Ndx = InStr(Safe2, ":DeveloperKey")
                        If Ndx > 0 Then
                            cNDx = InStr(Ndx + 4, Safe2, ":DeveloperKey")
                            If cNDx > 0 Then
                                SafeDoingXML = Left(Safe2, Ndx) & "xxxxxxxx" & Mid(Safe2, cNDx)
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' Logs only the masked copy; the unmasked pXMLRequest is what gets sent.
        fnDebug("XML Soap DO Request Entered " & vbCrLf & SafeDoingXML, 5)

        pOutXMLResponse = ""

        Dim Pass As String
        Dim UnPass As String
        Dim URL As String
        Dim UserNAme As String
        Dim NoDataStr As String

        ' The caller's no-data text overrides the one on the special form when it is non-empty.
        NoDataStr = frmSpecial.txtXMLNoDataString.Text
        If pNoDataString <> "" Then
            NoDataStr = pNoDataString
        End If

        ' The stored password is decoded before being passed as the HTTP credential to open.
        UnPass = DecodePSWD(frmMain.txtPW(ThisStoreNdx).Text)
        Pass = UnPass
        URL = frmMain.txtBaseURL(ThisStoreNdx).Text
        UserNAme = frmMain.txtCartID(ThisStoreNdx).Text

        ' The third argument, False, makes the call synchronous, so send blocks and responseText
        ' is ready on the next lines.
        ThisCAOrdXML.open("POST", URL, False, UserNAme, Pass)
        ThisCAOrdXML.setRequestHeader("Content-Type", "text/xml")
        ThisCAOrdXML.setRequestHeader("Connection", "close")
        myOptionalPSoapAction = pSoapAction

        ' A SOAPAction header is added only when the caller supplies one.
        If myOptionalPSoapAction <> "" Then
            ThisCAOrdXML.setRequestHeader("SOAPAction", myOptionalPSoapAction)
        End If

        Cmd = pXMLRequest
        If Left(Cmd, Len(XMLGenStart)) <> XMLGenStart Then
        End If
        ' Keywords in the request are replaced just before sending; txtSent keeps the expanded
        ' text.
        Cmd = CAReplaceKWs(Cmd)

        txtSent = Cmd
        If Cmd = "" Then
            Ndx = Ndx
        End If

        ThisCAOrdXML.send(Cmd)

        'Now get resultant file
        Cmd = Replace(pXMLRequest, ">", ">" & vbCrLf)

        NxtCmd = ThisCAOrdXML.responseText
        If Len(NxtCmd) < 20000 Then
            Ndx = Ndx
        End If

        ' Any of these four markers counts as a service failure. The response, with a line break
        ' after each ">", is still handed back so the caller can show it.
        If InStr(NxtCmd, "<Status>Failure</Status>") > 0 Or
      NxtCmd = "<html><body>Bad Request</body></html>" Or
      InStr(NxtCmd, "</faultcode><faultstring>") > 0 Or
      InStr(NxtCmd, "status=""fail""") > 0 Then
            Msg = "Failure getting XML Page "
            fnDebug("Web Do, XML " & Msg & vbCrLf & NxtCmd, 5, False, True, True)
            NxtCmd = Replace(NxtCmd, ">", ">" & vbCrLf)
            pOutXMLResponse = NxtCmd
            Return False
        End If

        ' A ResultData holding boolean false is treated as a failed export-state reset and also
        ' returns False.
        If InStr(NxtCmd, "<boolean>false</boolean></ResultData>") > 0 Then   'This is for VARIENT
            Msg = "At least 1 failure to reset the export state occurred "
            fnDebug("Web Do CA export, XML " & Msg & vbCrLf & NxtCmd, 5, False, True, True)
            NxtCmd = Replace(NxtCmd, ">", ">" & vbCrLf)
            pOutXMLResponse = NxtCmd
            Return False
        End If

        ' The no-data text is matched first as given and then with its spaces removed, so a reply
        ' that drops the spaces still sets pOutNoMore. The response itself is kept either way.
        If InStr(NxtCmd, NoDataStr) > 0 Then
            'This unfortunately gets there with no special data sometimes to be a lack of data coming in
            If Not IsMissing(pOutNoMore) Then
                pOutNoMore = True
            End If
            'Leaves NxtCMd alone then

        Else
            If InStr(NxtCmd, Replace(NoDataStr, " ", "")) > 0 Then
                If Not IsMissing(pOutNoMore) Then
                    pOutNoMore = True
                End If
            End If
        End If

        ' A line break is added after each ">" so that later tag searches and the debug output see
        ' one tag per line.
        NxtCmd = Replace(NxtCmd, ">", ">" & vbCrLf)
        txtResponseHeaders = ThisCAOrdXML.getAllResponseHeaders()
        txtResponse = NxtCmd
        pOutXMLResponse = NxtCmd

        SafeDoingXML = Replace(NoDataStr, " ", "")
        If DoXMLHeaders And MyTesting Then
        End If

        Return True

CmdErr:
        Ern = Err.Number
        Erd = Err.Description

        Msg = "cmd Request Err=" & Ern & " " & Erd

        If MyTesting Then
            Stop
            Resume
        End If

        Msg = "Unable to complete function " & vbCrLf & Msg

        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg)
        Return False

    End Function

    ''' <summary>
    ''' Splits pXML into blocks from "&lt;tag&gt;" or "&lt;tag ...&gt;" up to "&lt;/tag&gt;". For
    ''' each block it stores the inner text of every name in pListFndTagsAR in column
    ''' pOutListTagNdx, with the tag's index as the row. The count grows across calls unless pReDim
    ''' resets it.
    ''' </summary>
    Private Function XMLGenListParse(pXML As String,
                                     pListFndTagsAR() As String,
                                     ByRef pOutListTagDataAR(,) As String,
                                     ByRef pOutListTagNdx As Int16,
                                     Optional pTransDetTag As String = "invoice",
                                     Optional pReDim As Boolean = True
                                    ) As Boolean

        Dim WrkPos As Int32
        Dim WrkPos2 As Int32

        Dim ThisBeg As String
        Dim ThisEnd As String

        Dim CountOfNodes As Int32

        Dim FndNdx As Int16
        Dim Data As String

        Dim TagBegNdx As Int32
        Dim TagEndNdx As Int32
        Dim TagEnd As Int32
        Dim BrktPos As Int32

        Dim Safe As String
        Dim WrkSafe As String

        ' Matching ThisBeg followed by ">" or a space means a tag such as "<invoice_id>" is not
        ' taken as the start of an "invoice" block.
        ThisBeg = "<" & pTransDetTag
        ThisEnd = "</" & pTransDetTag & ">"

        fnDebug("Parse p TS Entered ", 5)

        On Error Resume Next
        ' UBound raises an error if the array has never been dimensioned. That error is caught
        ' here and forces the ReDim below, even when pReDim is False.
        CountOfNodes = UBound(pOutListTagDataAR, 1)

        Ern = Err.Number
        Erd = Err.Description
        On Error GoTo XMLPrsTransErr

        If pReDim Or Ern <> 0 Then
            pOutListTagNdx = 0                    'Revise output list count
            ' Rows follow the tag list; 201 columns give room for 200 blocks before the final
            ' resize.
            ReDim pOutListTagDataAR(UBound(pListFndTagsAR, 1), 200)
        End If

        WrkPos2 = 1
        Safe = pXML
        ' Each pass finds the next block start at or after WrkPos2. The loop stops when none
        ' remains, because WrkPos2 becomes 0.
        While WrkPos2 > 0 And WrkPos2 < Len(Safe)
            'Looking for multiple nodes up to here
            WrkPos = InStr(WrkPos2, Safe, ThisBeg & ">")
            If WrkPos = 0 Then
                WrkPos = InStr(WrkPos2, Safe, ThisBeg & " ")
            End If
            WrkPos2 = WrkPos

            If WrkPos2 > 0 Then
                TagEnd = InStr(WrkPos2, Safe, ThisEnd)
                ' The block runs from its opening "<" through the end of its closing tag. For
                ' example, a start at 1 and "</invoice>" at 50 give Mid(Safe, 1, 59).
                WrkSafe = Mid(Safe, WrkPos2, TagEnd - WrkPos2 + Len(ThisEnd))
                Data = WrkSafe

                For FndNdx = 0 To UBound(pListFndTagsAR, 1)

                    ' Only the first occurrence of each tag in the block is read. A tag that is
                    ' missing, or has no closing tag, leaves that cell as it was.
                    TagBegNdx = InStr(Data, "<" & pListFndTagsAR(FndNdx))
                    If TagBegNdx > 0 Then
                        BrktPos = InStr(TagBegNdx, Data, ">")
                        If BrktPos > 0 Then
                            TagBegNdx = BrktPos + 1

                            TagEndNdx = InStr(TagBegNdx, Data, "</" & pListFndTagsAR(FndNdx) & ">")
                            If TagEndNdx > 0 Then
                                ' The value is the text between the opening tag's ">" and
                                ' "</name>", so it includes any line breaks the request step
                                ' inserted.
                                pOutListTagDataAR(FndNdx, pOutListTagNdx) = Mid(Data, TagBegNdx, TagEndNdx - TagBegNdx)
                                CountOfNodes = CountOfNodes
                            End If
                        End If
                    End If
                Next

                ' The count moves to the next column. The search then resumes at TagEnd plus the
                ' tag length, which falls inside the current closing tag, so that tag is not found
                ' again. For example, TagEnd 50 with "invoice" resumes at 57.
                pOutListTagNdx = pOutListTagNdx + 1
                CountOfNodes = CountOfNodes

                'Walk WrkPos
                WrkPos2 = TagEnd + Len(pTransDetTag)
            End If

        End While

        ' The array is trimmed to the filled columns plus one. The row count must already equal
        ' XMLGenTagDetailLevEn, or this statement raises an error handled below.
        ReDim Preserve pOutListTagDataAR(XMLGenTagDetailLevEn - 1,
                                         pOutListTagNdx)

        Return True

XMLPrsTransErr:
        Ern = Err.Number
        Erd = Err.Description

        Msg = "PARse p TS Err=" & Ern & " " & Erd

        If MyTesting Then
            Stop
            Return False
            Resume
        End If

        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg)
        Return False

    End Function

    ''' <summary>
    ''' Walks the parsed list and fetches detail XML for each entry through
    ''' DoXMLRequestAndParseList. It joins the replies into pOutXML and records the IDs that link
    ''' payments and invoices. On the invoice pass it then fetches invoices named during the payment
    ''' pass that the list did not include. The ID arrays are reset only when DoingType is the
    ''' payment type, so the invoice pass reads what the payment pass left.
    ''' </summary>
    Private Function GetTrnsXMLFromXMLArrayResults(ByRef pOutXML As String,
                                                   pGetTransactionDetailsRequest As String,
                                                    pListFndTagsAR() As String,
                                                    pListTagDataAR(,) As String,
                                                    pListTagNdx As Int16,
                                                    pTransIDKW As String,
                                                    pURLAction As String
                                                    ) As Boolean

        'This uses pListTagDataAr(Tagndx, TNDX) To get the data to be used for the Transaction detail request
        Dim BigNdx As Int32
        Dim ResultsXML As String
        Dim CurTagNdx As Int16
        Dim NextXML As String
        Dim xmlStartNXT As Int32

        Dim TotalNdx As Int32
        Dim DoneSoFarNdx As Int32
        Dim CurrentOrderID As String

        Dim CurNdx3 As Int16
        Dim WrkSafe As String
        Dim XmlGenPost As String
        Dim GetTransactionDetailsRequest As String
        Dim txtCartID As String

        Dim CurInvID As String
        Dim OrderIDString As String
        Dim RelatedIDString As String
        Dim Status As String
        Dim ThisTotalProductsSoFar As Int32
        Dim DoneCnt As Int16
        Dim DoingCnt As Int16
        Dim BlankCnt As Int16

        On Error GoTo CmdTErr

        fnDebug("FB XML Get Trans From Array Entered ", 5)

        With frmWebDownLoad

            ' An empty list asks the user whether to go on. A retB of 2, the Cancel result, stops
            ' the run; any other answer continues.
            If pListTagNdx < 1 Then
                Msg = "No " & DoingType & " data has come in for specified paramaters "
                DoErrorsNoReturnCancelStop(Msg, "INFO", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel)
                If retB = MsgBoxResult.Cancel Then
                    .lblMsg.Text = "Canceled (FB-GTXXML001424) " & Msg
                    Return False
                Else
                    If DoingType = FBPayment Then
                        InvIDsInPNdx = 0
                        ReDim InvIDsInPymntsAR(pListTagNdx)
                        PayIDsNdx = 0
                        ReDim PayIDsAR(XMLGenTagCreateDateStartEn - 1)
                    End If
                End If
            End If

            'This is the "Transactions/Transaction details etc. call that will be parsed for details
            GetTransactionDetailsRequest = pGetTransactionDetailsRequest
            txtCartID = frmMain.txtCartID(ThisStoreNdx).Text

            If txtCartID <> "" Then
                BigNdx = BigNdx
            End If

            ' The payment pass sizes InvIDsInPymntsAR to one slot per list entry plus one and
            ' clears both counters.
            If DoingType = FBPayment Then
                InvIDsInPNdx = 0
                ReDim InvIDsInPymntsAR(pListTagNdx)
                PayIDsNdx = 0
                ReDim PayIDsAR(XMLGenTagCreateDateStartEn - 1)
            End If
            xmlStartNXT = 1
            ' Rows used here: 0 holds the entry's own ID, 8 the related ID and 9 the status, as
            ' filled by XMLGenListParse.
            For CurTagNdx = 0 To pListTagNdx - 1

                OrderIDString = Replace(pListTagDataAR(0, CurTagNdx), vbCrLf, "")
                RelatedIDString = Replace(pListTagDataAR(8, CurTagNdx), vbCrLf, "")
                Status = Replace(pListTagDataAR(9, CurTagNdx), vbCrLf, "")
                CurInvID = OrderIDString
                ' Any entry whose status contains "internal #" is skipped.
                If InStr(LCase(Status), "internal #") > 0 Then
                    Continue For
                End If

                ' -334 means no PayIDsAR match. A match stores that slot's index so the invoice
                ' branch below marks the right slot.
                CurNdx3 = -334
                ' For the payment table the related ID is what gets checked as already done, and
                ' it is appended to PayIDsAR, which grows when full.
                If FBTable = FBPayment Then
                    CurInvID = RelatedIDString
                    If PayIDsNdx > UBound(PayIDsAR, 1) Then
                        ReDim Preserve PayIDsAR(PayIDsNdx + XMLGenTagOrderStatusFilterEn)
                    End If
                    PayIDsAR(PayIDsNdx) = RelatedIDString
                    PayIDsNdx = PayIDsNdx + 1
                Else
                    ' For other tables the related ID is looked up in PayIDsAR by numeric value,
                    ' so "0042" and "42" match.
                    If RelatedIDString <> "" Then
                        'First see if in the PayIDArray and if so get the indes
                        For BigNdx = 0 To PayIDsNdx - 1
                            If Val(RelatedIDString) = Val(PayIDsAR(BigNdx)) Then
                                CurNdx3 = BigNdx
                                Exit For
                            End If
                        Next
                    End If
                End If

                ' Entries already recorded as done for this store are skipped before any request
                ' is made.
                If IsItDoneForStore(CurInvID, L3, "", FBTable, "FALSE") Then
                    Continue For
                End If

                ThisTotalProductsSoFar = ThisTotalProductsSoFar + 1

                ' With no related ID, the entry's own ID is fetched, and its first match in
                ' InvIDsInPymntsAR gets a "~" prefix so the missing-invoice pass skips it. With a
                ' related ID, the related ID is fetched and the own ID is queued in
                ' InvIDsInPymntsAR.
                CurrentOrderID = RelatedIDString
                If CurrentOrderID = "" Then
                    CurrentOrderID = OrderIDString
                    For BigNdx = 0 To InvIDsInPNdx - 1
                        If CurrentOrderID = InvIDsInPymntsAR(BigNdx) Then
                            InvIDsInPymntsAR(BigNdx) = "~" & InvIDsInPymntsAR(BigNdx)
                            If CurNdx3 > -1 Then
                                PayIDsAR(CurNdx3) = "~" & PayIDsAR(CurNdx3)
                            Else
                                PayIDsAR(BigNdx) = "~" & PayIDsAR(BigNdx)
                            End If

                            Exit For
                        End If
                    Next
                Else
                    If Len(OrderIDString) < 4 Then
                        BigNdx = BigNdx
                    End If
                    InvIDsInPymntsAR(InvIDsInPNdx) = OrderIDString
                    InvIDsInPNdx = InvIDsInPNdx + 1
                End If

                ' The condition always holds, so every entry that reaches this point is fetched.
                If True Or
                       pListTagDataAR(1, CurTagNdx) = "Payment" Then

                    ' The ID goes in wherever pTransIDKW appears in the template. The remaining
                    ' keywords are expanded afterwards.
                    XmlGenPost = Replace(GetTransactionDetailsRequest, pTransIDKW, CurrentOrderID)
                    XmlGenPost = FBGenReplaceXMLKWs(XmlGenPost, False, True)

                    ' Passing CurTagNdx with pReDim False makes the parse write this reply into
                    ' the entry's own column of pListTagDataAR.
                    If Not DoXMLRequestAndParseList(XmlGenPost, NextXML, pURLAction, pListFndTagsAR, pListTagDataAR, pListTagNdx, "", False, CurTagNdx, FBInvoice, True, "", True) Then
                        Return False
                    End If

                    'Before moving on,  get client ID

                    RelatedIDString = CommonM.GetTagData(NextXML, "<client_id>", 1, "<", ">")
                    ' The reply's client_id is turned into an index into the client arrays. With
                    ' no client_id, or a negative index, the name and email stay blank.
                    ThisFBCLientID = -912
                    FBEmail = ""
                    FBUserName = ""
                    If RelatedIDString <> "" Then
                        BigNdx = BigNdx
                        ThisFBCLientID = GetThisClientID(RelatedIDString, True, True)
                    End If

                    If ThisFBCLientID > -1 Then
                        FBUserName = FBClientUserNameAR(ThisFBCLientID)
                        FBEmail = FBClientEmailAR(ThisFBCLientID)
                    End If

                    WrkSafe = NextXML
                    TotalNdx = Len(WrkSafe)
                    ' xmlStartNXT is always 1, so this finds the end of the reply's first tag.
                    DoneSoFarNdx = InStr(xmlStartNXT, WrkSafe, ">")

                    If TotalNdx = 0 Or DoneSoFarNdx = 0 Then
                        Msg = "Improper XML request "
                        DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg)
                        Return False
                    End If

                    ' The first reply kept is whole except its last character. Later replies
                    ' also lose everything up to and including the first ">", so a leading
                    ' declaration is added only once.
                    If ResultsXML = "" Then
                        ResultsXML = Left(WrkSafe, TotalNdx - 1)
                    Else
                        WrkSafe = Left(WrkSafe, TotalNdx - 1)
                        ResultsXML = ResultsXML & Mid(WrkSafe, DoneSoFarNdx + 1)
                    End If
                    'Thus have the page/file content in ResultsXMLFull

                    .lblMsg.Text = "FreshBooks Type " & DoingType & " Cnt=" & CurTagNdx & " out of " & pListTagNdx
                    .lblMsg.Refresh()

                End If
            Next

            BigNdx = BigNdx
            DoneCnt = 0
            DoingCnt = 0
            BlankCnt = 0
            ' Runs only on the invoice pass. Every InvIDsInPymntsAR entry without a "~" prefix
            ' names an invoice that the list did not return.
            If True And DoingType = FBInvoice Then
                'We need to do ones in pref but not in range
                .lblMsg.Text = "Now doing Invoices not in range "
                fnDebug("Get Trns XML from XML array Results " & .lblMsg.Text, 5)
                For CurTagNdx = 0 To InvIDsInPNdx - 1
                    CurInvID = InvIDsInPymntsAR(CurTagNdx)
                    ' Entries are counted as done ("~"), blank or still to fetch, for the log line
                    ' written after the loop.
                    If Left(CurInvID, 1) = "~" Then
                        DoneCnt = DoneCnt + 1
                    Else
                        If CurInvID = "" Then
                            BlankCnt = BlankCnt + 1
                        Else
                            DoingCnt = DoingCnt + 1
                        End If
                    End If

                    If Left(CurInvID, 1) <> "~" And CurInvID <> "" Then
                        If IsItDoneForStore(CurInvID, L3, "", "", "FALSE") Then
                            Continue For
                        End If

                        ' Leaves the loop if the index is past the array's upper bound.
                        If CurTagNdx > UBound(InvIDsInPymntsAR, 1) Then Exit For

                        'Craft request XML for it
                        XmlGenPost = pGetTransactionDetailsRequest
                        ' The same template and keyword replacement as in the main loop, applied
                        ' to the queued invoice ID.
                        WrkSafe = Replace(XmlGenPost, pTransIDKW, CurInvID)
                        WrkSafe = FBGenReplaceXMLKWs(WrkSafe, False, True)
                        ' LorveTorStatus is set to "OLDINVOICE" before each of these fetches.
                        LorveTorStatus = "OLDINVOICE"

                        If Not DoXMLRequestAndParseList(WrkSafe, NextXML, pURLAction, pListFndTagsAR, pListTagDataAR, pListTagNdx, "", False, CurTagNdx, FBInvoice, True, "", True) Then
                            Return False
                        End If
                        WrkSafe = NextXML
                        TotalNdx = Len(WrkSafe)
                        DoneSoFarNdx = InStr(xmlStartNXT, WrkSafe, ">")

                        If TotalNdx = 0 Or DoneSoFarNdx = 0 Then
                            Msg = "Improper XML request "
                            DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg)
                            Return False
                        End If


                        ' Both branches append the reply without its first tag and last character,
                        ' even at index 0, because ResultsXML already has content from the main
                        ' loop.
                        If CurTagNdx = 0 Then
                            WrkSafe = Left(WrkSafe, TotalNdx - 1)
                            ResultsXML = ResultsXML & Mid(WrkSafe, DoneSoFarNdx + 1)
                        Else
                            WrkSafe = Left(WrkSafe, TotalNdx - 1)
                            ResultsXML = ResultsXML & Mid(WrkSafe, DoneSoFarNdx + 1)
                        End If


                        'Thus have the page/file content in ResultsXMLFull

                        .lblMsg.Text = "FreshBooks Type " & DoingType & " Cnt=" & CurTagNdx & " out of " & pListTagNdx
                        .lblMsg.Refresh()
                    End If
                Next
                WrkSafe = "Get Trans XML missing invoices done Blank=" & BlankCnt & ", done=" & DoneCnt & ", doing=" & DoingCnt
                fnDebug(WrkSafe, 5)
            End If
            ' The joined replies are returned whether or not the missing-invoice pass ran.
            pOutXML = ResultsXML

            ' In testing mode the joined XML is also written to a debug file named after the
            ' current type.
            If MyTesting Then
                XMLDeb("<XMLFBDet>" & vbCrLf & ResultsXML & "</XMLFBDet>", False, "", "", "FBXMLDet1398" & DoingType & ".xml")
            End If

        End With

        fnDebug("FB XML Get Trans From Array Exit ", 5)
        Return True

' In testing mode execution stops at the failing statement. Otherwise the error is reported and
' False returned.
CmdTErr:
        Ern = Err.Number
        Erd = Err.Description

        Msg = "FB XML Get Trans From Array Err=" & Ern & " " & Erd

        If MyTesting Then
            Stop
            Resume
        End If

        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg)
        Return False

    End Function

End Module
