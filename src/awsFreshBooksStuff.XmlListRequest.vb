Imports MSXML2

Partial Module awsFreshBooksStuff

    ''' <summary>
    ''' Sends the request once per result page, joins the pages' records into PageAllXMLStr, and
    ''' parses the joined text into pListTagDataAR through XMLGenListParse. It returns False on
    ''' missing auth or URL, on a service fault, on a user stop, on a parse failure or on a runtime
    ''' error. The local GenXMLPswd declared below hides the module field of the same name.
    ''' </summary>
    Private Function DoXMLRequestAndParseList(ByRef pXML As String, ByRef pResponse As String, ByVal pURLAction As String, ByVal pListFndTagsAR() As String, ByVal pListTagDataAR(,) As String, ByVal pInOutListTagNdx As Short, Optional ByVal pTransID As String = "", Optional ByVal pParse2Array As Boolean = True, Optional ByVal pIDOut As String = "", Optional ByVal pType As String = "invoice", Optional ByVal pReDim As Boolean = True, Optional ByRef pOutFaultStr As String = "", Optional pReportErr As Boolean = True) As Boolean
        ' out XML to web: pListTagDataAR(,) = first row Tag name, 2nd row data; each column is a record
        ' In-Out pListTagNdx = the next column available in pListTagDataAR to hold the next data value
        ' pTransID replaces OrderIDStr in XML Request with this string
        Dim rStr, XMLStr As String
        Dim x, y, z, tStr, FndTagCont As Short, RtnData As String, ErrStr As String, FaultStr As String
        Dim FaultMsg, FaultCode, FaultCodeStr As String
        Dim i, j, iPages As Integer
        Dim xmlhttp As New MSXML2.XMLHTTP
        On Error GoTo ErrHand
        Dim URL As String
        Dim GenXMLPswd, GenXMLReqStr As String
        ' The detail-level constant is reused here as the debug level for logging the outgoing
        ' request.
        CommonM.fnDebug("Send XML Request XML= " & pXML, XMLGenTagDetailLevEn)
        With frmWebDownLoad
            pResponse = ""
            .lblMsg.Text = "Do XML Request Starting " & FBTable & " for Interface " & frmMain.cboStoreCurrent.Text
            XMLStr = pXML
            If XMLStr = "" Then
                XMLStr = "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "UTF-8" & Chr(34) & "?>" & vbCrLf
            End If
            Dim WebSoapCommand As String
            WebSoapCommand = pURLAction
            ' Without a caller-supplied action the base URL doubles as the SOAPAction header
            ' value, so the header below is set whenever a URL exists.
            If WebSoapCommand = "" Then WebSoapCommand = frmMain.txtBaseURL(ThisStoreNdx).Text
            GenXMLPswd = DecodePSWD(frmMain.txtPW(ThisStoreNdx).Text)
            URL = frmMain.txtBaseURL(ThisStoreNdx).Text
            GenXMLReqStr = frmMain.txtCartID(ThisStoreNdx).Text
            ' A blank cart ID falls back to the value GetAuthCode derives from the store's auth
            ' code; if both are blank, the operator is told and nothing is sent.
            If GenXMLReqStr = "" Then GenXMLReqStr = GetAuthCode(frmMain.txtAuthCode(ThisStoreNdx).Text, -2, -4)
            If GenXMLReqStr = "" Then
                Msg = "Auth is missing "
                DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate", 4, vbNo, False, False, True, vbOK, True)
                Return False
            End If
            If URL = "" Then
                Msg = "URL is missing "
                DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate", 4, vbNo, False, False, True, vbOK, True)
                Return False
            End If
            ' A blank password is replaced with a fixed non-empty value before it is passed to
            ' open.
            If GenXMLPswd = "" Then GenXMLPswd = "-x"
            ' Record boundaries used when joining pages: for DoingType "invoice" these are
            ' "<invoice>" and "</invoices", the start of the closing list tag.
            Dim EndDetailAuditTagStr As String = "</" & DoingType & "s"
            Dim StartDetailAuditTagStr As String = "<" & DoingType & ">"
            Dim PageAllXMLStr As String = ""

            Dim tStartPos As Integer = 1
            ' Upper limit on pages: once iXTimes passes this, pages stop being appended and the
            ' loop falls through to the parse.
            Dim tMaxPages As Integer = 200
            Dim iXTimes As Integer = 1
            Do
                If MyTesting Then
                End If
                ' Synchronous POST, so send below blocks until the response arrives; the cart ID
                ' or auth code and the password go as the user and password of open.
                xmlhttp.open("POST", URL, False, GenXMLReqStr, GenXMLPswd)
                If WebSoapCommand <> "" Then
                    xmlhttp.setRequestHeader("SOAPAction", WebSoapCommand)
                End If
                xmlhttp.setRequestHeader("Content-Type", "text/xml")
                xmlhttp.setRequestHeader("Connection", "close")
                If Left(XMLStr, 5) <> Left(XMLGenStart, 5) Then XMLStr = XMLGenStart & vbCrLf & XMLStr

                XMLRequest = pXML
                Dim xml As DOMDocument40 = New DOMDocument40()
                ' Every pass rebuilds the request from the caller's pXML, so the substitutions
                ' below start from the unfilled template each time.
                If pTransID <> "" Then XMLRequest = Replace(XMLRequest, OrderIDStr, pTransID)
                If MyTesting Then
                    XMLDeb(XMLRequest, False, , , "FBXMLRequest807" & pType & ".XML")
                End If
                Dim XMLend As String
                ' bStop is the operator's stop flag: it is cleared, retB is set to vbCancel, and
                ' the jump to exitFunc1 leaves the function without a return value, which gives
                ' False.
                If bStop Then
                    bStop = False
                    On Error Resume Next
                    frmWebDownLoad.lblMsg.Text = "Operation stopped by user"
                    retB = vbCancel
                    GoTo exitFunc1
                End If

                ' The loop counter becomes the page number: the first pass asks for page 1 and
                ' each Continue Do asks for the next one.
                XMLEnd = Replace(XMLRequest, "%pageNo%", CStr(iXTimes))
                XMLEnd = RemoveWhiteSpaces(XMLEnd)
                XMLEnd = FBGenReplaceXMLKWs(XMLEnd)
                If MyTesting Then
                    XMLDeb(XMLRequest, , , , "FBXMLRequestIn111" & pType & ".XML")
                    tStr = tStr
                End If
                xmlhttp.send(XMLEnd)
                XMLResponse = xmlhttp.responseText
                ' A line break is put between adjacent tags in the stored response; rStr and
                ' pResponse then take this broken-up text.
                XMLResponse = Replace(XMLResponse, "><", ">" & vbCrLf & "<")
                rStr = XMLResponse
                If MyTesting Then
                    XMLDeb(rStr, False, , , "FBXMLResponse822" & pType & ".XML")
                End If
                ' A response over 65000 characters is cut to its first 30000 and last 1000
                ' characters around a separator line for pResponse; the status search, paging and
                ' joining below use the whole response.
                pResponse = rStr
                If Len(pResponse) > 65000 Then pResponse = Left(pResponse, 30000) & vbCrLf & "============================" & vbCrLf & Right(pResponse, 1000)
                rStr = RemoveWhites(rStr)
                ' Reads the value of the first status attribute: for status="fail", tStr points
                ' just past the opening quote, y lands one past the closing quote, and the length
                ' (y - tStr) - 1 gives exactly "fail".
                tStr = InStr(rStr, "status=" & Chr(34))
                If tStr > 0 Then
                    tStr = tStr + Len("status=" & Chr(34))
                    y = InStr(tStr, rStr, Chr(34))
                    If y > 0 Then
                        y = y + Len(Chr(34))
                        FaultStr = Mid(rStr, tStr, (y - tStr) - 1)
                        If FaultStr = "fail" Then ' <rsp status="fail"><change_staff version="1.0">
                            ' On "fail", the text between <error> and the next "<" is handed back
                            ' to the caller in pOutFaultStr.
                            tStr = InStr(y, rStr, "<error>")
                            If tStr > 0 Then
                                tStr = tStr + Len("<error>")
                                y = InStr(tStr, rStr, "<")
                                If y > 0 Then
                                    pOutFaultStr = Mid(rStr, tStr, y - tStr)
                                End If
                            End If
                        End If
                    End If
                    If MyTesting Then
                        XMLDeb(rStr, , , , "FBFaultOut.xml")
                    End If
                End If
                ' ErrStr and FaultCodeStr are never assigned in this method, so this branch runs
                ' when the status value is "Failure" or when the response contains status="fail"
                ' anywhere.
                If (FaultStr = "Failure" And ErrStr <> "Search warning") Or FaultCodeStr <> "" Or InStr(rStr, "status=" & Chr(34) & "fail") > 0 Then 'look for returned fault
                    If MyTesting Then
                        XMLDeb(rStr, , , , "FBFaultOut.xml")
                    End If
                    ' Line breaks are replaced with spaces so the whole response fits on the
                    ' one-line label, followed by TheRefNo, TheName and TheItem.
                    .lblMsg.Text = "Failed " & FaultCode & FaultCodeStr & Replace(Replace(Replace(rStr, vbCrLf, " "), Chr(13), " "), Chr(10), " ") & " " & TheRefNo & " name=" & TheName & " " & TheItem
                    Msg = .lblMsg.Text
                    If pReportErr Then
                        ' When pReportErr is set, the operator can continue, stop, or cancel; a
                        ' cancel leaves retB at vbCancel for callers and marks the label. In every
                        ' case the method returns False.
                        DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", 3, vbNo, False, False, True, vbOK, True)
                        If retB = vbCancel Then .lblMsg.Text = "Canceled (DXR00724)" & Msg
                    End If
                    frmMain.lblMsg.Text = .lblMsg.Text
                    Return False
                End If
                ' Paging and joining run only when the response carries a page attribute;
                ' otherwise PageAllXMLStr stays empty and that empty text is what gets parsed.
                tStr = InStr(rStr, "page=" & Chr(34))
                If tStr > 0 Then
                    If MyTesting Then
                        XMLDeb(rStr, , , , "FBRespPage" & DoingType & ".XML")
                    End If
                    tStr = tStr + Len("page=" & Chr(34))
                    y = InStr(tStr, rStr, Chr(34))
                    ' i is the page just returned, j the page size and iPages the page count; each
                    ' search starts after the previous match, so the attributes must come in this
                    ' order.
                    i = Val(Mid(rStr, tStr, (y - tStr)))
                    tStr = InStr(tStr, rStr, "per_page=" & Chr(34))
                    If tStr > 0 Then
                        tStr = tStr + Len("per_page=" & Chr(34))
                        y = InStr(tStr, rStr, Chr(34))
                        j = Val(Mid(rStr, tStr, (y - tStr)))
                    End If
                    tStr = InStr(tStr, rStr, "pages=" & Chr(34))
                    If tStr > 0 Then
                        tStr = tStr + Len("total=" & Chr(34))
                        y = InStr(tStr, rStr, Chr(34))
                        iPages = Val(Mid(rStr, tStr, (y - tStr)))
                    End If
                    tStr = InStr(tStr, rStr, "total=" & Chr(34))
                    If tStr > 0 Then
                        tStr = tStr + Len("total=" & Chr(34))
                        y = InStr(tStr, rStr, Chr(34))
                        Dim iTotalPages As Integer = Val(Mid(rStr, tStr, (y - tStr)))
                    End If
                    ' Example: with pages="3", page 1 and page 2 each end in Continue Do, and page
                    ' 3 (i = iPages) falls through to the parse with three pages joined.
                    iXTimes += 1
                    If iXTimes > tMaxPages Then
                        tStr = tStr
                    Else
                        If PageAllXMLStr = "" Then
                            ' On the first page PageAllXMLStr is empty, so the Left call adds
                            ' nothing and the whole response is stored; tStartPos then marks where
                            ' the closing list tag begins.
                            PageAllXMLStr = Left(PageAllXMLStr, tStartPos) & rStr
                            tStartPos = InStr(tStartPos, PageAllXMLStr, EndDetailAuditTagStr)
                            If MyTesting Then
                                XMLDeb(rStr, , , , "FBPageResp0495_" & iXTimes & ".xml")
                            End If
                            If tStartPos = 0 Then ' no more out lines could have been next month but no orders
                                tStr = tStr ' exit
                            End If
                        Else
                            ' On later pages the response is cut to the text from the first
                            ' record start tag, and that text is appended to the joined string
                            ' just before tStartPos.
                            tStr = InStr(rStr, StartDetailAuditTagStr)
                            If tStr > 0 Then
                                tStr += Len(StartDetailAuditTagStr)
                                rStr = Mid(rStr, tStr - Len(StartDetailAuditTagStr))
                                tStr = tStr
                            End If
                            PageAllXMLStr = Left(PageAllXMLStr, tStartPos - 1) & rStr
                            ' The search for the closing list tag is repeated from the old
                            ' position, so each page's records are placed before the tag. If the
                            ' tag is not found, tStartPos becomes 0.
                            tStartPos = InStr(tStartPos, PageAllXMLStr, EndDetailAuditTagStr)
                            If tStartPos = 0 Then ' no more out lines could have been next month but no orders
                                tStr = tStr ' exit
                            End If
                            If MyTesting Then
                                XMLDeb(rStr, , , , "FBPageResp0811_" & iXTimes & ".xml")
                            End If
                        End If
                        ' get next page
                        If i < iPages Then Continue Do ' more lines to get
                    End If
                End If
                RtnData = ""
                If FaultMsg <> "" Then RtnData = " but err=" & FaultMsg & " " & FaultCode
                .lblMsg.Text = "Success " & RtnData
                ' If the response has a SOAP-style faultstring, its text is added to the success
                ' label; the method still counts this as success.
                tStr = InStr(rStr, "<faultstring>")
                If tStr > 0 Then
                    y = InStr(tStr, rStr, "</faultstring>")
                    If y > 0 Then
                        .lblMsg.Text &= Mid(rStr, tStr, y - tStr)
                    End If
                End If
                If pParse2Array Then
                    If MyTesting Then
                        XMLDeb(PageAllXMLStr, , , , "FBRespXMLALL" & DoingType & "_0834.xml")
                    End If
                    ' Fills pListTagDataAR with tag names in the first row and values in the
                    ' second, one column per record, starting at pInOutListTagNdx; pReDim is
                    ' passed on to decide whether the array is resized.
                    If Not XMLGenListParse(PageAllXMLStr,
                                    pListFndTagsAR, pListTagDataAR, pInOutListTagNdx, pType, pReDim) Then Return False
                Else
                    tStr = tStr '   future method of returning data
                End If
                fnDebug("Send XML Request Exit ", 7)
                Return True
            Loop
exitFunc1:
        End With
        Exit Function
ErrHand:
        ' When MyTesting is set, execution stops here for debugging and then retries the failing
        ' line; otherwise the operator sees the message (with a missing URL named first) and the
        ' method returns False.
        Ern = Err.Number : Erd = Err.Description
        Msg = "Send XML Request Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        If URL = "" Then Msg = "URL is missing " & vbCrLf & Msg
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", 4, vbNo, False, False, True, vbOK, True)
        Return False
    End Function

    ''' <summary>
    ''' Returns the request text for the list call. It fills TheSQLString from the template when the
    ''' FreshBooks profile is active, stores the create-date range in XMLGenTagsValsAR, and adds an
    ''' order-ID list when pDoOrderIds is set. When this method fills TheSQLString, it keeps that
    ''' value and does not rebuild it on later calls.
    ''' </summary>
    Private Function XMLBuildListRequest(Optional ByVal pDoOrderIds As Boolean = True, Optional ByVal pDoStatus As Boolean = False, Optional ByVal pDoPages As Boolean = True, Optional ByVal pPageSize As String = "999", Optional ByVal pPageNo As String = "1", Optional ByVal pOrderIDAR() As String = Nothing, Optional ByVal pShippingStatus As String = "NoChange", Optional ByVal pCheckoutStatus As String = "NoChange", Optional ByVal pPaymentStatus As String = "NoChange", Optional ByVal pCreateDatesAR() As String = Nothing, Optional ByVal pStatusUpdateDatesAR() As String = Nothing, Optional ByVal pDoStatusUpdateDates As Boolean = False, Optional ByVal pType As String = "invoice") As String
        On Error GoTo ErrHand2
        Dim tStr As String
        Dim x, y As Short
        If TheSQLString = "" Or tStr = "" Then
            Select Case CartProfile
                Case "FreshBooks"
                    TheSQLString = Replace(FBTransListXML, FBTransTypeKW, pType)
                Case "FillZ"
                Case "InfusionSoft"
                    x = x
            End Select
        End If
        Dim tShippingStatus, tPaymentStatus, tCheckoutStatus As String
        If pShippingStatus <> "" Then tShippingStatus = pShippingStatus
        If pPaymentStatus <> "" Then tPaymentStatus = pPaymentStatus
        If pCheckoutStatus <> "" Then tCheckoutStatus = pCheckoutStatus
        ' The module-level GenXMLPswd is not assigned by DoXMLRequestAndParseList, because that
        ' method uses a local of the same name. While the field is blank, every call here
        ' re-creates the tag arrays and clears earlier values.
        If GenXMLPswd = "" Then XMLGenHouseKeeper()     ' load with defaults set up
        GenXMLAccnt = GetAuthCode(frmMain.txtAuthCode(ThisStoreNdx).Text, -2, -4)
        Dim XMlEndData As String = ""
        Dim XMLOrderIDStr As String = ""
        ' Default create-date range, used when no dates are passed; a single passed date replaces
        ' only the start.
        Dim XMLCreateDateAR() As String = {"2000-01-01", "2099-12-31"}
        Dim tStartHH As String = "00:00:00"
        Dim tEndHH As String = "23:59:59"
        If Not IsMissing(pCreateDatesAR) Then
            XMLCreateDateAR(0) = pCreateDatesAR(0)
            If UBound(pCreateDatesAR) > 0 Then XMLCreateDateAR(1) = pCreateDatesAR(1)
        End If
        B = pDoStatusUpdateDates
        If Not pDoStatus Then
            x = XMLGenTagCreateDateStartEn
            XMLGenTagsValsAR(x) = XMLCreateDateAR(0)
            ' A date without a time part gets "T" plus a time appended, so yyyy-mm-dd becomes
            ' yyyy-mm-ddT00:00:00.
            If InStr(XMLGenTagsValsAR(x), "T") = 0 And XMLGenTagsValsAR(x) <> "" Then XMLGenTagsValsAR(x) &= "T" & tStartHH
            x = XMLGenTagCreateDateEndEn
            XMLGenTagsValsAR(x) = XMLCreateDateAR(1)
            If InStr(XMLGenTagsValsAR(x), "T") = 0 Then XMLGenTagsValsAR(x) &= "T" & tEndHH
        End If
        If TheSQLString <> "" Then
            If UCase(Left(TheSQLString, 5)) <> UCase(Left(XMLGenStart, 5)) Then TheSQLString = XMLGenStart & TheSQLString
            XMlEndData = TheSQLString
        Else
            XMlEndData = XMLGenStart 'different XML version
        End If
        ' The date-range path takes the end date from XMLCreateDateAR, so a single passed date
        ' keeps the default end date.
        If Not pDoOrderIds Then
            If frmWebDownLoad.chkOrderFlagIgnore(ThisStoreNdx).Checked Then
            End If
            If Not IsMissing(pCreateDatesAR) Then
                If XMLGenTagsValsAR(XMLGenTagCreateDateStartEn) <> "" Then
                    x = x
                    XMLGenStartDate = pCreateDatesAR(0)
                    XMLGenEndDate = XMLCreateDateAR(1)
                End If
            End If
            If Not IsMissing(pStatusUpdateDatesAR) And pDoStatusUpdateDates Then
                x = x
            End If
        Else    'of List IDs
            XMLOrderIDStr = ""
            Dim tR() As String = If(pOrderIDAR, New String() {""})
            Dim tMax As Short = UBound(tR)
            ' A single empty ID counts as no IDs, so no list element is added. A Nothing array
            ' is treated as a single empty ID.
            If tMax = 0 And tR(0) = "" Then tMax = -1 ' no orders to pound
            If tMax > -1 And pDoOrderIds Then
                For y = 0 To tMax
                    tR(y) = Trim(tR(y))
                    If tR(y) <> "" Then
                        ' Each trimmed, non-blank ID becomes one <ord:int> line; for example, "
                        ' 12", "" and "15" give two lines, one for 12 and one for 15.
                        XMLOrderIDStr &= "<ord:int>" & tR(y) & "</ord:int>" & vbCrLf
                    End If
                Next y
                XMLOrderIDStr = Replace("<ord:OrderIDList>" & vbCrLf & "%%", "%%", XMLOrderIDStr) & "</ord:OrderIDList>" & vbCrLf
                If InStr(XMlEndData, "</request>") > 0 Then XMlEndData = Replace(XMlEndData, "</request>", XMLOrderIDStr & "</request>") Else XMlEndData &= XMLOrderIDStr
                x = x
            End If
        End If
        Return XMlEndData
        Exit Function
ErrHand2:
        Ern = Err.Number : Erd = Err.Description
        Msg = "XML Soap Build Request" & Ern & " " & Erd
        ' Error 70 (permission denied) is offered for retry: Yes resumes the failing line, while
        ' any other answer leaves the method returning Nothing.
        If Ern = 70 Then
            Msg = "Output file is being held by another process. Please free it then hit Yes." & vbCrLf & _
                Msg & vbCrLf & Fn & vbCrLf
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, _
                            "Click YES to continue, NO to terminate", 3, vbNo, True, False, True, vbOK, True)
            If retB = vbYes Then Resume
            Exit Function
        End If
        If MyTesting Then Stop : Resume
        DoErrorsNoReturnStd(Msg, "CRITICAL")
    End Function

    ''' <summary>
    ''' Sizes the three parallel tag arrays to indexes 0 to 30 so the fixed indexes 10 to 12 are
    ''' valid; the ReDim without Preserve discards any stored values, and the method always returns
    ''' True.
    ''' </summary>
    Private Function XMLGenHouseKeeper() As Boolean
        ReDim XMLGenTagsValsAR(30)
        ReDim XMLGenTagsReqBolAR(30)
        ReDim XMLGenTagsAR(30)
        Dim x As Short = 0
        Return True
    End Function
End Module
