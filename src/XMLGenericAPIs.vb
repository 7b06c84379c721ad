Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
''' <summary>
''' Holds the login values, the page start offset and the cached single-order template that
''' XMLGenericGetOrders, XMLGenericGet1Order and XMLGenReplaces pass to each other through module
''' fields rather than through parameters.
''' </summary>
Module XMLGenericAPIs
    ''' <summary>
    ''' Executable name of the converter; it is always looked up under OSCommon.LorveTorProdExePath,
    ''' both for the existence check at entry and for the Shell command.
    ''' </summary>
    Const XMLGenXML2tdtModule = "XMLConverter.exe"
    ''' <summary>
    ''' XMLToken, XMLPW and XMLUser must be filled before XMLGenReplaces runs. XMLGenStartNoStr is
    ''' reset for every list page. XMLGet1OrderRequestBase keeps the single-order template between
    ''' calls. XMLGenPasswordMD5 and XMLGenKey are only read, to mask log text.
    ''' </summary>
    Dim XMLToken As String, XMLPW As String, XMLGenPasswordMD5 As String, XMLGenKey As String, XMLGenPageNoStr As String, _
    XMLGenStartNoStr As String, XMLGenPageNo As Integer, FileNamesNm As String, _
    XMLUser As String, _
    XMLGetOrdersRequestBase As String, XMLGet1OrderRequestBase As String
    ''' <summary>
    ''' Fills every occurrence of the five placeholders from shared state; %OrderID% comes from the
    ''' shared OrderIDStr, not from any parameter. Replace compares case-sensitively here, so
    ''' "%Token%" stays as written. Example: "&lt;start&gt;%start%&lt;/start&gt;" with
    ''' XMLGenStartNoStr = "40" becomes "&lt;start&gt;40&lt;/start&gt;".
    ''' </summary>
    Private Function XMLGenReplaces(ByVal pS As String, Optional ByVal pType As String = "X") As String
        XMLGenReplaces = Replace(Replace(Replace(Replace(Replace(pS, _
        "%token%", XMLToken, , -1), "%start%", XMLGenStartNoStr, , -1), "%user%", XMLUser, , -1), "%password%", XMLPW, , -1), "%OrderID%", OrderIDStr, , -1)
    End Function
    ''' <summary>
    ''' Reads the user and the decoded password from the store row ThisStoreNdx. With a comma list
    ''' such as "a,b,c" it fills three keyword slots, sizes the value array to 0..2 and returns
    ''' True. With no list it returns False and leaves a single empty value slot.
    ''' </summary>
    Private Function XMLGenHouseKeeper(Optional ByVal pParms As String = "", Optional ByVal pOutReason As String = "") As Boolean
        XMLUser = FormStores.txtCartID(ThisStoreNdx).Text
        XMLPW = DecodePSWD(FormStores.txtPW(ThisStoreNdx).Text)
        If (pParms = "") Then
            pOutReason = "no Parms"
            ReDim possibleParmValAR(0)
        Else
            possibleParmKeyWordsAR = Split(pParms, ",")
            ReDim possibleParmValAR(UBound(possibleParmKeyWordsAR))
            XMLGenHouseKeeper = True
        End If
    End Function
    ''' <summary>
    ''' Gets the list of order IDs, either by paging through list responses or directly from a
    ''' numeric range. Each order is then fetched through XMLGenericGet1Order into one XML body,
    ''' written as a single-line framed file and handed to the converter. It returns True only when
    ''' the converter's status file reports code 0 with at least one further field; every failure
    ''' path leaves through DoneGetOrders with False.
    ''' </summary>
    Public Function XMLGenericGetOrders(ByVal pXML As String, ByVal pGoodTagsAR() As String, ByVal pBadTagsAR() As String, _
                                        Optional ByVal pOrderIDKW As String = "", Optional ByVal pLastIDKW As String = "", _
                                        Optional ByVal pNewOrderKW As String = "", Optional ByVal pNewOrderValue As String = "", _
                                        Optional ByVal pDateFromKW As String = "", Optional ByVal pDateToKW As String = "", _
                                        Optional ByVal pPrderStatusKW As String = "", Optional ByVal pStartIdTagKW As String = "", _
                                        Optional ByVal pEndIdTagKW As String = "", Optional ByVal pNoOfTagKW As String = "", _
                                        Optional ByVal pSep1st As String = "", Optional ByVal pSep2nd As String = "", _
                                        Optional ByVal pTagFndStart As String = "<", Optional ByVal pTagFndEnd As String = ">", _
                                        Optional ByVal pHdr As String = "<response>", Optional ByVal pEnding As String = "</response>", _
                                        Optional ByVal pRemoveHdrTo As String = "</version>", Optional ByVal pRemoveEndFrom As String = "</response>", _
                                        Optional ByVal pAddAfterTag As String = "</start>", Optional ByVal pDateFmt As String = "MM/dd/yyyy", _
                                        Optional ByRef pOutReason As String = "") As Boolean
        On Error GoTo ErrHandler
        Dim I As Integer, J As Integer, X As String, Y As String, Z As String, TempS As String, TempStr As String, TempX As String, _
        PosBeenCalled As Integer, QuotePos As Integer, NTAG As Integer, RetCode As Integer, SRet As Integer, RetStatus As Integer, _
        TimeoutSecs As Integer, EndTAGI As Integer, COuntTAGI As Integer, STARTTAGI As Integer, NTAGI As Integer, ZJ As Integer, _
        FfnLineCount As Integer, LastFfnLineCount As Integer, XMLGetOrders_PageNo As Integer, XMLGenGetOrders_EndBeenCalled As Integer, _
        XMLGenNoShell As Boolean, GmtBG As Boolean, HousekeepingOk As Boolean, bMaxWaitRestart As Boolean, _
        LogDir As String, fileStatus As String, timestart As String, tmnow As String, TraceBase As String, TraceFName As String, _
        pDateFmtz As String, PgmT2x As String, Sep1StStr As String, OrderCountStr As String, StartOrderID As String, EndOrderID As String, _
        LastIDTxt As String, TempXMLOut As String, XMLOut As String, PageXMLOut As String, NextBeginTag As String, NextEndTag As String, _
        TagValException As String, SXAM() As String, ExtraPosiblePage() As String, fileStuff As Scripting.File, TF3 As Scripting.TextStream, _
        WHD1 As MSXML2.XMLHTTP, FrmDL As frmWebDownLoad

        ' The converter is checked first, so nothing is downloaded when it cannot be run.
        TheFFN = OSCommon.LorveTorProdExePath & XMLGenXML2tdtModule
        If Not SysFileObj.FileExists(TheFFN) Then
            pOutReason = "XSLT Module not found " & TheFFN
            frmWebDownLoad.lblMsg.Text = pOutReason
            frmWebDownLoad.lblMsg.Refresh()
            fnDebug(pOutReason, 5)
            GoTo DoneGetOrders
        End If
        WHD1 = New MSXML2.XMLHTTP
        fnDebug("XML Generic Get ORders Get Entered " & ThisStoreNdx, 5)
        FrmDL = frmWebDownLoad
        PgmT2x = "POST"
        ' The status log is deleted up front because the wait loop below treats its mere existence
        ' as the converter having finished.
        fileStatus = OSCommon.ProdPath & CartProfile & frmMain.cboStoreCurrent.Text & "Status.Log"
        TheFFN = fileStatus
        If SysFileObj.FileExists(TheFFN) Then Kill(TheFFN)
        ' Called with no list only to load XMLUser and XMLPW; its False result is ignored, and
        ' both parameter arrays are resized right after.
        CommonM.B = XMLGenHouseKeeper("")
        theURL = frmMain.txtBaseURL(ThisStoreNdx).Text

        ' Slots 0..10: 0 and 1 carry the from/to date values, 6 the last or upper order ID, and 9
        ' and 10 the range bounds.
        ReDim possibleParmKeyWordsAR(10), possibleParmValAR(10)
        possibleParmKeyWordsAR(0) = pDateFromKW
        possibleParmKeyWordsAR(1) = pDateToKW
        possibleParmKeyWordsAR(9) = pLastIDKW
        possibleParmKeyWordsAR(10) = pDateToKW

        ' An empty token does not stop the run; it is simply substituted as empty into %token%.
        XMLToken = GetAuthCode(FormStores.txtAuthCode(ThisStoreNdx).Text, -2, -4)
        If XMLToken = "" Then
            PosBeenCalled = PosBeenCalled
        End If

        ' A date format stored under pgmFOrderDate overrides the pDateFmt argument.
        pDateFmtz = GetOptIfThere(pgmFOrderDate)
        If pDateFmtz = "" Then
            pDateFmtz = pDateFmt
        End If
        XMLPW = DecodePSWD(FormStores.txtPW(ThisStoreNdx).Text)

        timestart = GetDateTimeString()
        ' TraceBase names the per-page response files and the merged "_All.XML" that the converter
        ' reads. FileToImport is reassigned further down, and only that later value reaches the
        ' converter.
        TraceBase = OSCommon.ProdPath & "LorveTorDownload" & frmMain.cboStoreCurrent.Text & "_" & timestart
        TraceFName = TraceBase & "_All.XML"
        FileToImport = TraceBase & ".tdt"
        Sep1StStr = pSep1st

        ' Each download option builds TempStr, the filter later inserted into the list request,
        ' and records its values in possibleParmValAR. Only the options that set HousekeepingOk
        ' are subject to the "no pages" check after paging.
        If FrmDL.optNoParms(ThisStoreNdx).Checked = True Then
            PosBeenCalled = PosBeenCalled
            HousekeepingOk = True
        ElseIf FrmDL.optLastID(ThisStoreNdx).Checked = True Then ' LastID
            TempStr = Sep1StStr & pLastIDKW & FrmDL.txtLastOrderID(ThisStoreNdx).Text
            possibleParmValAR(6) = FrmDL.txtLastOrderID(ThisStoreNdx).Text
            HousekeepingOk = True
        ElseIf FrmDL.optLastOrder(ThisStoreNdx).Checked = True Then
            X = Trim(FrmDL.txtLastOrder(ThisStoreNdx).Text)
            TempStr = Sep1StStr & pLastIDKW & X
            Sep1StStr = pSep2nd
            possibleParmValAR(6) = X
            HousekeepingOk = True
        ElseIf FrmDL.optOrderRange(ThisStoreNdx).Checked = True Then
            X = Trim(FrmDL.txtFromOrder(ThisStoreNdx).Text) : Y = Trim(FrmDL.txtToOrder(ThisStoreNdx).Text)
            ' A blank bound copies the other one, so filling only one box requests a single order.
            ' For example, from "100" with a blank to gives SXAM = {"100"} and I = 1.
            If Y = "" Then Y = X
            If X = "" Then X = Y
            possibleParmValAR(9) = X : possibleParmValAR(10) = Y
            TempStr = Sep1StStr & pLastIDKW & X
            Sep1StStr = pSep2nd
            possibleParmValAR(6) = Y
            ' Numeric ranges skip the list requests entirely. From 100 to 103 gives L3 = 3,
            ' SXAM(0..3) = 100..103 and I = 4, and the fetch loop after PagesDone then requests
            ' those four IDs. A non-numeric range falls through to the paging loop.
            If IsNumeric(X) And IsNumeric(Y) Then
                L1 = Val(X)
                L2 = Val(Y)
                L3 = (L2 - L1)
                ReDim SXAM(L3)
                I = 0
                For L = L1 To L2
                    SXAM(I) = L
                    I = I + 1
                Next
                XMLGenPageNo = 1
                GoTo PagesDone
            End If
        ElseIf FrmDL.optIDRange(ThisStoreNdx).Checked = True Then
            X = Trim(FrmDL.txtFromOrderID(ThisStoreNdx).Text) : Y = Trim(FrmDL.txtToOrderID(ThisStoreNdx).Text)
            If Y = "" Then Y = X
            If X = "" Then X = Y
            possibleParmValAR(9) = X : possibleParmValAR(10) = Y
            If IsNumeric(X) And IsNumeric(Y) Then
                L1 = Val(X)
                L2 = Val(Y)
                L3 = (L2 - L1)
                ReDim SXAM(L3)
                I = 0
                For L = L1 To L2
                    SXAM(I) = L
                    I = I + 1
                Next
                XMLGenPageNo = 1
                GoTo PagesDone
            End If
        ElseIf FrmDL.optLastOrderDate(ThisStoreNdx).Checked = True Then
            ' The "last order date" option converts the chosen date and time to store time and
            ' treats it as GMT if either GMT box is ticked.
            GmtBG = FrmDL.chkLastDateIsGMT(ThisStoreNdx).Checked Or _
            frmStoresAdvanced.chkStoreTimeIsGMT(ThisStoreNdx).Checked
            DT1 = FrmDL.dtpFromLast(ThisStoreNdx).Value & " " & FrmDL.dtpFromLastTime(ThisStoreNdx).Value
            DT1 = GetStoreTime(DT1, GmtBG)
            X = VB6.Format(DT1, pDateFmtz)
            TempStr = Sep1StStr & "created_at_min=" & X
            possibleParmValAR(0) = X
            Sep1StStr = pSep2nd
            HousekeepingOk = True
            ReDim SXAM(0)
        ElseIf FrmDL.optDateRange(ThisStoreNdx).Checked = True Then
            DT1 = FrmDL.dtpFrom(ThisStoreNdx).Value & " 00:00:00"
            ' company time
            DT1 = GetStoreTime(DT1, GmtBG)
            X = VB6.Format(DT1, pDateFmtz)
            DT1 = FrmDL.dtpTo(ThisStoreNdx).Value & " 00:00:00"
            ' company time
            DT1 = GetStoreTime(DT1, GmtBG)
            Y = VB6.Format(DT1, "MM/dd/yyyy") ' This must be this format as the API accepts only this format
            ' The date range is sent as XML elements. With pDateFromKW = "fromDate" this gives
            ' "<fromDate>X</fromDate>", followed by the matching to-date element.
            TempStr = "<" & pDateFromKW & ">" & X & "</" & pDateFromKW & ">"
            Sep1StStr = pSep2nd
            possibleParmKeyWordsAR(0) = "fromDate" : possibleParmValAR(0) = X
            TempStr = TempStr & "<" & pDateToKW & ">" & Y & "</" & pDateToKW & ">"
            Sep1StStr = pSep2nd
            possibleParmKeyWordsAR(1) = "toDate" : possibleParmValAR(1) = Y
            HousekeepingOk = True
            ReDim SXAM(0)
        Else
            ' Any download option not handled above aborts before any file is touched.
            pOutReason = "Function not supported "
            FrmDL.lblMsg.Text = pOutReason
            MsgBox(pOutReason)
            GoTo DoneGetOrders
        End If

        LogDir = ""
        tmnow = ""
        If frmSettings.chkPutDateTimeInFileName.Checked = True Then
            tmnow = "_" & GetDateTimeString()
        End If

        ' The converter's output file is deleted up front, so the wait loop only sees a file
        ' written by this run.
        FileToImport = DataPath & "LorveTorDownload" & FormStores.cboStoreCurrent.Text & tmnow & ".tdt"

        TheFFN = FileToImport
        If SysFileObj.FileExists(TheFFN) Then Kill(TheFFN)
        ' LogDir is FileToImport split at "\" into the shared sAR array, with "~" prefixed to its
        ' last element and joined with backslashes. For example {"C:", "Data", "out.txt"} gives
        ' "C:\Data\~out.txt". The wait loop watches that file's size.
        sAR = Split(FileToImport, "\") : sarCnt = UBound(sAR)
        If sarCnt > 0 Then
            sAR(sarCnt) = "~" & sAR(sarCnt)
            LogDir = Join(sAR, "\")

            If SysFileObj.FileExists(LogDir) Then Kill(LogDir)
        End If

        ' Names.dat receives the path of each saved list page, one per line; it stays open for the
        ' whole paging loop and is closed after it.
        RetCode = FreeFile()
        TheFFN = DataPath & "LorveTorDownload" & frmMain.cboStoreCurrent.Text & "Names.dat"
        If SysFileObj.FileExists(TheFFN) Then Kill(TheFFN)
        FileNamesNm = TheFFN

        FileOpen(RetCode, TheFFN, OpenMode.Output)
        XMLGenPageNoStr = "None"

        FrmDL.lblMsg.Text = CartProfile & " Download Starting "
        FrmDL.lblMsg.Refresh()
        ' Page file names are kept at index page-1; the array starts with 31 slots and is grown by
        ' 20 whenever a page number passes its end.
        ReDim ExtraPosiblePage(30)
        DoEvents()
        ' DoEvents lets pending UI events run, so bStop can be set while downloading; a cancel
        ' sets retB = 2 before leaving.
        If bStop Then bStop = False : retB = 2 : pOutReason = "User Cancelled (SAG000315)" : GoTo DoneGetOrders
        I = 0 : NTAG = 1 : COuntTAGI = 1
        ' SXAM restarts as a single empty slot. The page limit is 999 when a filter exists and
        ' 9999 otherwise, and the filter is inserted into the request only in the 999 case.
        ReDim SXAM(0)
        EndTAGI = 9999
        If SXAM(0) = "" And TempStr <> "" Then
            EndTAGI = 999
        End If
        For XMLGenPageNo = 1 To EndTAGI
            DoEvents()
            If bStop Then bStop = False : retB = 2 : FrmDL.lblMsg.Text = "Cancelled (XGGO000245)" : GoTo DoneGetOrders
            XMLRequest = pXML
            If SXAM(0) = "" And TempStr <> "" And EndTAGI = 999 Then
                ' The filter goes straight after pAddAfterTag; with the default "</start>" the
                ' request reads "</start><fromDate>…" and so on.
                XMLRequest = Replace(XMLRequest, pAddAfterTag, pAddAfterTag & TempStr)
            End If
            ' The start offset is the number of order IDs collected so far, so each page asks for
            ' orders after those already listed.
            XMLGenPageNoStr = I : XMLGenStartNoStr = I
            XMLRequest = XMLGenReplaces(XMLRequest)
            If PgmT2x = "" Then PgmT2x = "POST"
            ' The token, password and key values are replaced by dots before the request is
            ' logged.
            fnDebug("XML Generic Get Orders XML Request=" & Replace(Replace(Replace(Replace(XMLRequest, XMLGenPasswordMD5, "...."), XMLGenKey, "...."), XMLToken, "....."), XMLPW, "....."), 5)

            FrmDL.lblMsg.Text = "Downloading order list page " & XMLGenPageNo
            FrmDL.lblMsg.Refresh()
            If MyTesting Then
                XMLDeb(theURL, False, "", "z:\temp\XMLGenGetOrdersURL.txt")
                XMLDeb(XMLRequest, False, "", "z:\temp\XMLGenGetOrdersXML" & XMLGetOrders_PageNo & ".XML")
            End If
            ' A synchronous POST (third argument False), so responseText is complete when send
            ' returns; every "#" is stripped from the body first.
            WHD1.open(PgmT2x, theURL, False)
            WHD1.send(Replace(XMLRequest, "#", ""))
            XMLResponse = WHD1.responseText
            PosBeenCalled = PosBeenCalled

            ' See if we have our expected XML response
            SRet = FreeFile()

            ' An HTML page is saved as XMLGenResponse.HTM, and any other non-XML reply as
            ' XMLGenResponse.txt. Either case ends the whole download.
            If Left(XMLResponse, 9) = "<!DOCTYPE" Then
                FileOpen(SRet, OSCommon.ProdPath & "XMLGenResponse.HTM", OpenMode.Output)
                PrintLine(SRet, XMLResponse)
                FileClose(SRet)
                SRet = -434
                pOutReason = "Failed to get valid xml from XMLGen "
                GoTo DoneGetOrders
            End If
            If Left(XMLResponse, 5) <> "<?xml" Then
                FileOpen(SRet, OSCommon.ProdPath & "XMLGenResponse.txt", OpenMode.Output)
                PrintLine(SRet, XMLResponse)
                FileClose(SRet)
                SRet = -434
                pOutReason = "Failed to get valid xml from XMLGen see XMLGenResponse.txt " & Left(XMLResponse, 30)
                GoTo DoneGetOrders
            End If
            If MyTesting Then
                XMLDeb(XMLResponse, False, "", "")
                PosBeenCalled = PosBeenCalled
            End If
            ' Now lets see if we have any bad data
            For PosBeenCalled = 0 To UBound(pBadTagsAR)
                Z = pBadTagsAR(PosBeenCalled)
                If Z <> "" Then
                    pOutReason = GetTagData(XMLResponse, pTagFndStart & Z, 1, "<", ">")
                    If pOutReason <> "" Then GoTo DoneGetOrders
                End If
            Next

            ' -3 marks "no count found". It survives unless a count tag is present, or both range
            ' boxes are filled and the start and end tags are numeric. A response with neither
            ' therefore fails as "Invalid no of orders -3".
            COuntTAGI = -3 : STARTTAGI = -3 : NTAGI = -3

            OrderCountStr = GetTagData(XMLResponse, pTagFndStart & pNoOfTagKW & pTagFndEnd, 1, "<", ">")
            StartOrderID = GetTagData(XMLResponse, pTagFndStart & pStartIdTagKW & pTagFndEnd, 1, "<", ">")
            EndOrderID = GetTagData(XMLResponse, pTagFndStart & pEndIdTagKW & pTagFndEnd, 1, "<", ">")
            fnDebug("XML Generic Start end counts=" & OrderCountStr & "/" & StartOrderID & "/" & EndOrderID, 5)
            If OrderCountStr <> "" Then
                COuntTAGI = (Val(OrderCountStr))
            ElseIf X <> "" And Y <> "" Then
                If IsNumeric(StartOrderID) And IsNumeric(EndOrderID) Then
                    STARTTAGI = Val(StartOrderID) : NTAGI = Val(EndOrderID)
                    COuntTAGI = (NTAGI - STARTTAGI)
                End If
            ElseIf OrderCountStr = "" And StartOrderID = "" And EndOrderID = "" Then ' this will catch a couple of things BAD DATE and trying to do new on an XML Gen cart
                fnDebug("XML Generic Get Orders - no counts of orders ", 5)
            End If
            If COuntTAGI < 0 Then
                pOutReason = "Invalid no of orders " & COuntTAGI
                GoTo DoneGetOrders
            End If
            ' OK lets' save the 1st page and hope for the best.
            TheFFN = TraceBase & "_" & XMLGenPageNoStr & ".XML"

            If XMLGenPageNo > UBound(ExtraPosiblePage) Then
                ReDim Preserve ExtraPosiblePage(XMLGenPageNo + 20)
            End If
            ExtraPosiblePage(XMLGenPageNo - 1) = TheFFN
            PrintLine(RetCode, TheFFN)
            If MyTesting Then
                PosBeenCalled = InStr(XMLResponse, "Hi.")
                If PosBeenCalled > 0 Then
                    PosBeenCalled = PosBeenCalled
                End If
            End If
            PageXMLOut = SpecCharConvert(XMLResponse, "A", False, "™", False)
            FileOpen(SRet, TheFFN, OpenMode.Output)
            PrintLine(SRet, PageXMLOut)
            FileClose(SRet)
            SRet = -442

            ' Reads the first order ID only to decide whether this page has any orders. With
            ' pOrderIDKW = "orderId" and "<orderId>123</orderId>", the keyword position plus its
            ' length lands on ">", one more gives "1", and the text up to the next "<" is "123".
            PosBeenCalled = InStr(XMLResponse, pOrderIDKW)
            TempS = ""
            If PosBeenCalled = 0 Then Exit For
            PosBeenCalled = PosBeenCalled + Len(pOrderIDKW)
            QuotePos = InStr(PosBeenCalled, XMLResponse, "<")
            If QuotePos = 0 Then
                PosBeenCalled = PosBeenCalled
            Else
                PosBeenCalled = PosBeenCalled + 1
                TempS = Mid(XMLResponse, PosBeenCalled, QuotePos - PosBeenCalled)
                LastIDTxt = TempS
                If MyTesting Then
                    XMLGenGetOrders_EndBeenCalled = HowMany(XMLResponse, "<" & pOrderIDKW & ">", Nothing, True)
                End If
            End If

            If TempS = "" Then Exit For
            NTAG = 1
            Do Until NTAG <= 0 Or NTAG >= Len(XMLResponse)
                If pOrderIDKW <> "" Then
                    Z = GetTagData(XMLResponse, pTagFndStart & pOrderIDKW & pTagFndEnd, NTAG, "<", ">", , NTAG, L3)
                    If Z <> "" Then
                        If XMLGetOrders_PageNo > UBound(SXAM) Then
                            ReDim Preserve SXAM(XMLGetOrders_PageNo + 20)
                        End If
                        SXAM(XMLGetOrders_PageNo) = Z
                        XMLGetOrders_PageNo = XMLGetOrders_PageNo + 1
                        I = I + 1
                    Else
                        PosBeenCalled = PosBeenCalled : Exit Do
                    End If

                End If
            Loop
            FrmDL.lblMsg.Text = "Downloading Page # " & XMLGenPageNo & " orders=" & VB6.Format(I, "#,###,##0") & " for store " & FormStores.cboStoreCurrent.Text
            FrmDL.lblMsg.Refresh()
            If MyTesting Then
                If I > 201 Then
                    Stop
                End If
            End If
        Next
        ' Closes Names.dat once paging ends; the range shortcut jumps past this line before the
        ' file is ever opened.
        If RetCode > 0 Then FileClose(RetCode) : RetCode = -4
PagesDone:
        ' XMLGenPageNo is the page that ended the loop, or the limit plus one when it ran out. If
        ' paging stopped on page 3, the array is trimmed to 0..2, keeping the three saved page
        ' names.
        PosBeenCalled = XMLGenPageNo - 1

        ReDim Preserve ExtraPosiblePage(PosBeenCalled)
        If HousekeepingOk And (XMLGenPageNo <= 0 Or ExtraPosiblePage(0) = "") Then
            pOutReason = "XMLGen no pages downloaded "
            FrmDL.lblMsg.Text = pOutReason
            FrmDL.lblMsg.Refresh()
            fnDebug(pOutReason, 5)
            GoTo DoneGetOrders
        End If
        NextBeginTag = pRemoveHdrTo
        NextEndTag = pRemoveEndFrom

        ' Fetches each collected ID in turn, with no file name, so every call only appends its
        ' trimmed order XML to TempXMLOut. OrderIDStr must be set before each call because the
        ' request template reads it. One failed order abandons the whole download.
        For J = 0 To I - 1
            OrderIDStr = SXAM(J)
            If OrderIDStr <> "" Then
                If XMLGenericGet1Order("", OrderIDStr, pGoodTagsAR, pBadTagsAR, "", TempXMLOut, "", "", "", "", "", "", "", "", "", "", "", "", "<", ">", NextBeginTag, NextEndTag, pOutReason) = False Then
                    PosBeenCalled = PosBeenCalled
                    GoTo DoneGetOrders
                End If
            End If
        Next

        ' OK we've called all the orders - let's see what we got.
        If TempXMLOut = "" Then
            pOutReason = "no data "
        Else
            ' The concatenated order bodies are wrapped back in a single pHdr/pEnding pair.
            XMLResponse = pHdr & TempXMLOut & pEnding

            ' format the output
            SRet = FreeFile()
            TheFFN = TraceFName
            FileOpen(SRet, TheFFN, OpenMode.Output)
            XMLOut = SpecCharConvert(XMLResponse, "A", False, "™", True)

            ' Line breaks and tabs become backslash escapes so the body fits on one line. vbCrLf
            ' is replaced first, so a CR LF pair becomes a single "\n" rather than "\r\l".
            XMLOut = Replace(Replace(Replace(Replace(XMLOut, vbCrLf, "\n"), vbCr, "\r"), vbLf, "\l"), vbTab, "\t")
            PrintLine(SRet, "<Framing>" & XMLOut & "</Framing>")
            FileClose(SRet)
            SRet = -832
            tmnow = "074712"

            TheFFN = OSCommon.LorveTorProdExePath & XMLGenXML2tdtModule
            ' This TempS is only logged; the command actually run is rebuilt below.
            TempS = TheFFN & " " & tmnow & " " & Z

            fnDebug("XMLGen AGI Get Shelling " & TempS, 5)
            FrmDL.lblMsg.Text = "Starting " & XMLGenXML2tdtModule
            FrmDL.lblMsg.Refresh()

            ' Spaces in every path become "~" so each path stays one space-separated argument. For
            ' example "C:\My Data\" is passed as "C:\My~Data\".
            tmnow = "PTH=" & Replace(OSCommon.ProdPath, " ", "~") & " /XSLTNAME=" & _
            FormStores.cboCart(ThisStoreNdx).Text & _
            " /FILE=" & Replace(TraceFName, " ", "~") & " /OUTFFN=" & _
            Replace(FileToImport, " ", "~") & " /StatusFFn=" & Replace(fileStatus, " ", "~")

            ' A number computed only from today's day, month and year is placed first on the
            ' command line, ahead of the named arguments.
            D = (Today.Day * 129) + (Today.Month * 157) + (Today.Year * 13) + Today.Year
            X = D

            tmnow = X & " " & tmnow
            TempS = TheFFN & " " & tmnow
            If bStop Then
                bStop = False
                retB = 2
            Else
                ' Shell starts the converter and returns at once; completion is detected only
                ' through the files polled below.
                retB = Shell(TempS, AppWinStyle.MinimizedFocus)
                If retB = 0 Then PosBeenCalled = PosBeenCalled
                Sleep(2000)
                ' Blank or small timeouts are raised, so the wait is never under 123 passes; each
                ' pass sleeps about one second.
                TimeoutSecs = Val(frmSettings.txtTimeOut.Text)
                If TimeoutSecs < 120 Then TimeoutSecs = 123
                Do
                    ZJ = 0
                    ' Waits until either the status log or the output file appears. ZJ counts the
                    ' passes, and the LogDir file's size is sampled when available; a failed size
                    ' read is ignored and keeps the previous value.
                    Do
                        ZJ = ZJ + 1
                        DoEvents()
                        If bStop Then
                            bStop = False
                            retB = 2
                            Exit Function
                        End If

                        If SysFileObj.FileExists(fileStatus) Then Exit Do
                        If SysFileObj.FileExists(LogDir) And fileStuff Is Nothing Then fileStuff = SysFileObj.GetFile(LogDir)
                        If Not fileStuff Is Nothing Then
                            On Error Resume Next
                            FfnLineCount = fileStuff.Size
                            On Error GoTo ErrHandler
                        End If
                        ' After a timeout prompt, retB = 2 is treated as a request to give up and
                        ' clear FileToImport; any other answer restarts the count.
                        If ZJ > TimeoutSecs Then
                            FrmDL.lblMsg.Text = "Time out waiting for " & TempS & ", file=" & FileToImport
                            Msg = FrmDL.lblMsg.Text
                            DoErrorsNoReturnCancelStop(Msg & "Continue? ", "ERROR", "Hit Yes to continue waiting, No to terminate, Cancel to stop waiting", _
                                MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True)
                            If retB = MsgBoxResult.Cancel Then
                                FileToImport = ""
                                GoTo DoneGetOrders
                            End If
                            ZJ = 0
                        End If
                        If SysFileObj.FileExists(FileToImport) Then Exit Do
                        If LogDir <> "" Then
                            If Not SysFileObj.FileExists(LogDir) Then
                                ' If LogDir is expected but has not appeared after five passes,
                                ' the converter is taken as not started and the function returns
                                ' False.
                                If ZJ > 5 Then
                                    FrmDL.lblMsg.Text = "Time out waiting for " & TempS & " to start, file=" & FileToImport
                                    Msg = FrmDL.lblMsg.Text
                                    DoErrorsNoReturn(Msg, "ERROR", "Click YES to continue, NO to terminate", _
                                        MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True)
                                    FileToImport = ""
                                    Exit Function
                                End If
                            End If
                        End If

                        FrmDL.lblMsg.Text = "Sleeping - waiting for " & TempS & ", Secs=" & ZJ & ", Timeout=" & TimeoutSecs & _
                        " Output file size in bytes=" & VB6.Format(FfnLineCount, "#,###,##0")

                        DoEvents()
                        If bStop Then bStop = False : Exit Function
                        FrmDL.lblMsg.Refresh()
                        Sleep(1000)
                        LastFfnLineCount = FfnLineCount
                    Loop
                    ' Without a status log the outcome defaults to "99,No Status log found", which
                    ' the check below reports as an error.
                    TagValException = "99,No Status log found"
                    RetStatus = -4
                    If SysFileObj.FileExists(fileStatus) Then
                        QuotePos = 0
                        TF3 = SysFileObj.GetFile(fileStatus).OpenAsTextStream(Scripting.IOMode.ForReading, Scripting.Tristate.TristateFalse)
                        TagValException = Replace(TF3.ReadAll, vbCrLf, " ")
                        TF3.Close()
                        TF3 = Nothing
                        Exit Do
                    End If
                    ' If the watched file grew during the last pass, the whole wait is repeated
                    ' once; bMaxWaitRestart allows only one such restart.
                    If LogDir <> "" Then
                        If fileStuff.Size > LastFfnLineCount Then
                            If Not bMaxWaitRestart Then
                                bMaxWaitRestart = True
                                frmWebDownLoad.lblMsg.Text = "File still growing - restarting timeout "
                                fnDebug("Do XMLGen Stuff - REDO REDO --- " & frmWebDownLoad.lblMsg.Text, 5)
                                Sleep(2000)
                            Else
                                Exit Do
                            End If
                        Else
                            Exit Do
                        End If
                    Else
                        Exit Do
                    End If
                Loop
                ' The status is read as comma-separated fields. "0,Done" succeeds. "3,…" is shown
                ' as INFO, since a code of 1 to 4 is INFO. Any other code, a non-numeric first
                ' field, or a single field is reported as ERROR.
                sAR = Split(TagValException, ",") : sarCnt = UBound(sAR)
                fnDebug("XML Generic Get Orders - status=" & TagValException, 5)

                If IsNumeric(sAR(0)) = False Or Val(sAR(0)) <> 0 Or sarCnt < 1 Then
                    Msg = "Invalid/error status reported from downloader status=" & vbCrLf & TagValException & vbCrLf
                    ' An "INVALID KEY" status anywhere in the text gets a prompt to re-enter the
                    ' authorization code.
                    If InStr(UCase(TagValException), "INVALID KEY") > 0 Then
                        Msg = "Invalid key - please re-enter your Authorization Code on the store tab" & vbCrLf & _
                        "This must be the XMLGen API Key" & vbCrLf & vbCrLf & Msg
                    End If
                    If sarCnt > 0 Then RetStatus = Val(sAR(0))
                    TempX = "ERROR"
                    If RetStatus > 0 And RetStatus < 5 Then TempX = "INFO"
                    FrmDL.lblMsg.Text = "Converter with error " & Msg
                    FrmDL.lblMsg.Refresh()
                    DoErrorsNoReturnCancelStop(Msg, TempX, "Click YES to continue, NO to terminate, Cancel to STOP ", _
                        MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True)
                    If retB = MsgBoxResult.Cancel Then
                        frmWebDownLoad.lblMsg.Text = "Canceled (DISS00112) " & Msg
                        frmMain.lblMsg.Text = frmWebDownLoad.lblMsg.Text
                        GoTo DoneGetOrders
                    End If
                Else
                    FrmDL.lblMsg.Text = "Converter completed " & TagValException : FrmDL.lblMsg.Refresh()
                    XMLGenNoShell = True
                End If
                FrmDL.lblMsg.Text = "Download complete. Beging processing " & fileStatus & ", file=" & FileToImport
                FrmDL = Nothing
            End If
        End If
' Every exit path runs through here, so open file numbers and the status stream are closed before
' the result is returned.
DoneGetOrders:
        fnDebug("XM Generic Get Orders Exit " & XMLGenNoShell & " " & pOutReason, 5)

        If RetCode > 0 Then FileClose(RetCode) : RetCode = -331
        If SRet > 0 Then FileClose(SRet) : SRet = -331
        On Error Resume Next
        If TF3 IsNot Nothing Then TF3.Close() : TF3 = Nothing
        XMLGenericGetOrders = XMLGenNoShell
        Exit Function
' In MyTesting the code stops and then resumes at DoneGetOrders. Otherwise a critical message is
' shown and the function returns through DoneGetOrders with whatever XMLGenNoShell holds.
ErrHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Current GMT Date Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume DoneGetOrders
            Resume
        End If
        pOutReason = Msg

        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", _
            MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True)
        Resume DoneGetOrders

    End Function
    ''' <summary>
    ''' Posts one GetOrder request for the order ID in the shared OrderIDStr and rejects non-XML or
    ''' bad-tag replies. It strips the response to its body and appends it to the ByRef pOutXML. It
    ''' returns True once the body has been appended and, when pFFN is given, the reply saved there.
    ''' </summary>
    Public Function XMLGenericGet1Order(ByVal pXML As String, ByVal pOrderID As String, ByVal pGoodTagsAR() As String, ByVal pBadTagsAR() As String, _
                                        Optional ByVal pFFN As String = "", Optional ByRef pOutXML As String = "", Optional ByVal pOrderIDKW As String = "", Optional ByVal pLastIDKW As String = "", _
                                        Optional ByVal pNewOrderKW As String = "", Optional ByVal pNewOrderValue As String = "", Optional ByVal pDateFromKW As String = "", Optional ByVal pDateToKW As String = "", _
                                        Optional ByVal pPrderStatusKW As String = "", Optional ByVal pStartIdTagKW As String = "", _
                                        Optional ByVal pEndIdTagKW As String = "", Optional ByVal pNoOfTagKW As String = "", _
                                        Optional ByVal pSep1st As String = "", Optional ByVal pSep2nd As String = "", _
                                        Optional ByVal pTagFndStart As String = "<", Optional ByVal pTagFndEnd As String = ">", _
                                        Optional ByVal pRemoveHdrTo As String = "</version>", Optional ByVal pRemoveEndFrom As String = "</response>", _
                                        Optional ByRef pOutReason As String = "") As Boolean
        Dim I As Integer, QuotePos As Integer, OrderTagCount As Integer, X As String, XMLOut As String, PgmT2x As String, Sep1StStr As String, _
        LastIDTxt As String, RetCode As Integer, FileNoLLong As Integer, PageNo As Integer, XMLGenNoShell As Boolean, ExtraPosiblePage() As String
        On Error GoTo ErrHandler
        Dim WHD1 As New MSXML2.XMLHTTP
        fnDebug("XMLGeneric Get Order Entered " & pOrderID & " FFN=" & pFFN & " len outxml=" & Len(pOutXML), 5)
        With frmWebDownLoad
            PgmT2x = "POST"

            ' Refreshes the user and password on every call, but fetches the token only when none
            ' is cached from an earlier request.
            CommonM.B = XMLGenHouseKeeper()
            If XMLToken = "" Then
                XMLToken = GetAuthCode(FormStores.txtAuthCode(ThisStoreNdx).Text, -2, -4)
            End If
            If XMLToken = "" Then
                I = I
            End If
            ' Without pXML the built-in GetOrder template is used. A non-empty pXML replaces the
            ' cached template and is kept for later calls too.
            If pXML = "" Then
                If XMLGet1OrderRequestBase = "" Then
                    XMLGet1OrderRequestBase = "<xmlrequest><username>%user%</username><usertoken>%token%</usertoken><requesttype>orders</requesttype><requestmethod>GetOrder</requestmethod><details><orderId>%OrderID%</orderId></details></xmlrequest>"
                End If
            Else
                XMLGet1OrderRequestBase = pXML
            End If
            XMLRequest = XMLGet1OrderRequestBase

            Sep1StStr = pSep1st

            Dim fileStatus As String
            Dim LogDir As String : LogDir = ""
            ' This order's status file is deleted up front, as is the output file.
            fileStatus = OSCommon.ProdPath & CartProfile & frmMain.cboStoreCurrent.Text & "Status.txt"
            TheFFN = fileStatus
            If SysFileObj.FileExists(TheFFN) Then Kill(TheFFN)

            Dim timestart As String : timestart = ""

            If frmSettings.chkPutDateTimeInFileName.Checked = True Then
                timestart = "_" & GetDateTimeString()
            End If

            FileToImport = DataPath & "LorveTorDownload" & FormStores.cboStoreCurrent.Text & timestart & ".tdt"
            TheFFN = DataPath & FileToImport
            If SysFileObj.FileExists(TheFFN) Then Kill(TheFFN)
            ' Same LogDir derivation from FileToImport as in XMLGenericGetOrders: "~" is
            ' prefixed to the last element, which is then joined with backslashes.
            sAR = Split(FileToImport, "\") : sarCnt = UBound(sAR)
            If sarCnt > 0 Then
                sAR(sarCnt) = "~" & sAR(sarCnt)
                LogDir = Join(sAR, "\")

                If SysFileObj.FileExists(LogDir) Then Kill(LogDir)
            End If
            FileNoLLong = FreeFile()

            XMLGenPageNoStr = "None"
            .lblMsg.Text = CartProfile & " Download Starting "
            .lblMsg.Refresh()
            ReDim ExtraPosiblePage(30)
            PageNo = 1
            DoEvents()
            If bStop Then
                bStop = False : retB = 2 : pOutReason = "User Cancelled (XGN000315)" : GoTo donetoo

            End If
            ' Reuses the URL left by the list download and reads the store's base URL only when
            ' none is set.
            If theURL = "" Then theURL = FormStores.txtBaseURL(ThisStoreNdx).Text
            fnDebug("XML Generic Get ORder ULR=" & Replace(Replace(Replace(theURL, XMLGenPasswordMD5, "...."), XMLGenKey, "...."), XMLToken, "....."), 5)
            fnDebug("XML Generic Get ORder XML Request=" & Replace(Replace(Replace(XMLRequest, XMLGenPasswordMD5, "...."), XMLGenKey, "...."), XMLToken, "....."), 5)
            .lblMsg.Text = "Downloading Order " & pOrderID : .lblMsg.Refresh()
            XMLRequest = XMLGenReplaces(XMLRequest)

            If MyTesting Then
                XMLDeb(theURL, False, "", "z:\temp\XMLGenGetURL.txt")
                XMLDeb(XMLRequest, False, "", "z:\temp\XMLGenGetXML.XML")
                I = I
            End If

            WHD1.open(PgmT2x, theURL, False)
            WHD1.send(Replace(XMLRequest, "#", ""))
            XMLResponse = WHD1.responseText
            I = I

            ' See if we have our expected XML response
            RetCode = FreeFile()

            ' Same rejection as for list pages: an HTML page or non-XML reply is saved to a file
            ' and the call returns False.
            If Left(XMLResponse, 9) = "<!DOCTYPE" Then
                FileOpen(RetCode, OSCommon.ProdPath & "XMLGenResponse.HTM", OpenMode.Output)
                PrintLine(RetCode, XMLResponse)
                FileClose(RetCode)
                RetCode = -434
                pOutReason = "Failed to get valid xml from XMLGen "
                GoTo donetoo
            End If
            If Left(XMLResponse, 5) <> "<?xml" Then
                FileOpen(RetCode, OSCommon.ProdPath & "XMLGenResponse.txt", OpenMode.Output)
                PrintLine(RetCode, XMLResponse)
                FileClose(RetCode)
                RetCode = -434
                pOutReason = "Failed to get valid xml from XMLGen see XMLGenResponse.txt " & Left(XMLResponse, 30)
                GoTo donetoo
            End If
            If MyTesting Then
                XMLDeb(XMLResponse, False, "", "")
            End If
            ' Now lets see if we have any bad data
            For I = 0 To UBound(pBadTagsAR)
                XMLOut = pBadTagsAR(I)
                If XMLOut <> "" Then
                    pOutReason = GetTagData(XMLResponse, pTagFndStart & XMLOut, 1, "<", ">")
                    If pOutReason <> "" Then GoTo donetoo
                End If
            Next

            ' Line breaks and tabs are removed, then everything up to the first pRemoveHdrTo and
            ' from the first pRemoveEndFrom is cut. With the defaults,
            ' "<?xml…><response><version>1</version><order>…</order></response>" leaves
            ' "<order>…</order>".
            XMLOut = Replace(Replace(Replace(Replace(XMLResponse, vbCrLf, ""), vbCr, ""), vbLf, ""), vbTab, "")
            If pRemoveHdrTo <> "" Then
                I = InStr(XMLOut, pRemoveHdrTo)
                If I > 0 Then
                    I = I + Len(pRemoveHdrTo)
                    XMLOut = Trim(Mid(XMLOut, I))
                End If
            End If
            If pRemoveEndFrom <> "" Then
                I = InStr(XMLOut, pRemoveEndFrom)
                If I > 0 Then XMLOut = Left(XMLOut, I - 1)
            End If
            ' Appending rather than assigning is what lets the caller collect every order into one
            ' string across calls.
            pOutXML = pOutXML & XMLOut

            ' The batch caller passes no file name, so it always leaves here with True.
            If pFFN = "" Then
                XMLGenNoShell = True
                GoTo donetoo
            End If

            ' OK lets' save the 1st page and hope for the best.
            X = GetDateTimeString()

            TheFFN = pFFN
            ExtraPosiblePage(PageNo - 1) = TheFFN
            FileOpen(FileNoLLong, DataPath & "LorveTorDownload" & FormStores.cboStoreCurrent.Text & "Names.dat", OpenMode.Output)
            PrintLine(FileNoLLong, TheFFN)

            RetCode = FreeFile()
            FileOpen(RetCode, TheFFN, OpenMode.Output)
            PrintLine(RetCode, XMLResponse)
            FileClose(RetCode)
            RetCode = -442

            ' The first value after pOrderIDKW is read only for the completion message.
            I = InStr(XMLResponse, pOrderIDKW)
            X = ""
            If I = 0 Then
                I = I
                If MyTesting Then
                    Stop
                End If
            Else
                I = I + Len(pOrderIDKW)
                QuotePos = InStr(I, XMLResponse, "<")
                If QuotePos <> 0 Then
                    X = Mid(XMLResponse, I, QuotePos - I)
                    LastIDTxt = X

                    If MyTesting Then
                        OrderTagCount = HowMany(XMLResponse, "<" & pOrderIDKW & ">", Nothing, True)
                    End If

                End If
                If X = "" Then
                    If MyTesting Then
                        Stop
                    End If

                End If
            End If

            If FileNoLLong > 0 Then FileClose(FileNoLLong) : FileNoLLong = -4
            I = PageNo - 1
            ReDim Preserve ExtraPosiblePage(I)

            .lblMsg.Text = "Download complete for 1 order " & LastIDTxt : .lblMsg.Refresh()
            XMLGenNoShell = True
        End With
' Shared exit: logs the result and returns XMLGenNoShell, which is True only when the order was
' appended and, with a pFFN, saved.
donetoo:
        fnDebug("XM Generic Get Orders Exit " & XMLGenNoShell & " " & pOutReason, 5)
        XMLGenericGet1Order = XMLGenNoShell
        Exit Function
' In MyTesting the code stops and retries the failing line; otherwise a critical message is shown
' and the function returns False through donetoo.
ErrHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "XML Generic Get 1 Order Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        pOutReason = Msg

        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", _
            MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True)
        Resume donetoo

    End Function

End Module
