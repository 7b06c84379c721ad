Imports System.Xml
Imports aaaAWSOrdV5
Imports ADODB
Imports InterfaceGlobals
Imports VelmeLor.CommonM
Imports VelmeLor.MwithS
Imports VelmeLor.OSCommon

Partial Module awsFreshBooksStuff

    Private Const FBInvoice As String = "invoice"

    ''' <summary>
    ''' Returns True only after the list request succeeds, the response parses into detail rows and
    ''' the payment follow-up finishes; every early exit and every error that reaches L5 returns
    ''' False. pOutTransNoAR and pOutTransNoCnt are filled from the form as outputs, and a non-empty
    ''' pXML is sent instead of a built request.
    ''' </summary>
    Private Function SetupXMLAndGetAllPerType(pType As String, ByRef pDetTagHdrNdx As Short, ByRef pDetTagHdrAR() As String, ByRef pDetTagDataAR(,) As String, ByRef pOutTransNoCnt As Integer, ByRef pOutTransNoAR() As String, pListTagNdx As Short, pListFndTagsAR() As String, pListTagDataAR(,) As String, pThisDetTagNdx As Short, pDetTagRows As Short, Optional pXML As String = "", Optional pDoingDownload As Boolean = True) As Boolean
        Dim sWork As String
        Dim sExtra As String
        Dim fileNo As Short
        Dim sEndPoint As String
        Dim bDoingRange As Boolean
        ' From here on any runtime error jumps to L6, which either retries the failing statement
        ' or leaves through L5.
        On Error GoTo L6
        Dim ix As Short
        Dim sTxt, sDate, sTime As String
        Dim sIDsAR() As String
        Dim pageCnt As Short
        Dim bFromFile As Boolean
        Dim sXMLReq, sListXML As String
        Dim maxPages As Short
        Dim sPageSize As String
        Dim bOK As Boolean
        Dim sResp As String
        Dim payNdx, detNdx As Integer
        Dim sInvID, sHaveID, sPayHdrs As String

        CommonM.fnDebug("XML Processing Entered ", 5, False, True, True, False, False, 100000, 10000000)
        maxPages = 1
        ' Reset so that a selection without dates passes empty one-element arrays to the request
        ' builder.
        ReDim TheDatesAR(0)
        ReDim sIDsAR(0)
        With My.Forms.frmWebDownLoad
            CommonM.GetAuthCode(My.Forms.frmMain.txtAuthCode(aaaBase.ThisStoreNdx).Text, -2, -4, "")
            bFromFile = False
            aaaBase.CartDownloadType = "X"
            ' Default input file; a FILE: prefix in the from box overrides it.
            CommonM.TheFFN = OSCommon.ProdPath & "XMLOrders.csv"
            pOutTransNoCnt = 0
            ReDim pOutTransNoAR(0)
            ' Order-number mode. The from box holds either "FILE:" plus a path, so
            ' "FILE:C:\in\rep.csv" sets TheFFN to "C:\in\rep.csv", or a comma list, so "101, 102"
            ' becomes two trimmed entries, "101" and "102".
            If .optOrderRange(aaaBase.ThisStoreNdx).Checked Then
                sTxt = .txtFromOrder(aaaBase.ThisStoreNdx).Text
                bDoingRange = True
                If UCase(Left(sTxt, Len("FILE:"))) = "FILE:" Then
                    CommonM.TheFFN = Mid(sTxt, Len("FILE:") + 1)
                    bFromFile = True
                Else
                    pOutTransNoAR = Split(sTxt, ",")
                    pOutTransNoCnt = UBound(pOutTransNoAR) + 1
                    ' Splitting an empty from box gives an empty array with UBound -1, so the
                    ' count is 0, and a numeric to box then selects the numeric range instead.
                    If pOutTransNoCnt < 1 And IsNumeric(.txtToOrder(aaaBase.ThisStoreNdx).Text) Then
                        CommonM.L2 = CLng(Val(.txtFromOrder(aaaBase.ThisStoreNdx).Text))
                        CommonM.L3 = CLng(Val(.txtToOrder(aaaBase.ThisStoreNdx).Text))
                        CommonM.L4 = CommonM.L3 - CommonM.L2
                        ' Ranges are capped at 100: from 10 to 150 gives 140, which is logged, and
                        ' the function returns False.
                        If CommonM.L4 > 100 Then
                            CommonM.Msg = "Range over the max of 100, requested=" & CStr(CommonM.L4) & " from=" & .txtFromOrder(aaaBase.ThisStoreNdx).Text & " to=" & .txtToOrder(aaaBase.ThisStoreNdx).Text
                            ErrorLogHandling.DoErrorsNoReturn(CommonM.Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & CommonM.Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                            GoTo L5
                        End If
                        ReDim pOutTransNoAR(CInt(CommonM.L4))
                        pOutTransNoCnt = 0
                        For CommonM.L1 = CommonM.L2 To CommonM.L4
                            sTxt = CStr(CommonM.L1)
                            pOutTransNoAR(pOutTransNoCnt) = sTxt
                            pOutTransNoCnt = pOutTransNoCnt + 1
                        Next
                    Else
                        For ix = 0 To CShort(pOutTransNoCnt - 1)
                            pOutTransNoAR(ix) = Trim(pOutTransNoAR(ix))
                        Next
                    End If
                End If
            ' Same handling as order-number mode, but reading the order ID boxes.
            ElseIf .optIDRange(aaaBase.ThisStoreNdx).Checked Then
                sTxt = .txtFromOrderID(aaaBase.ThisStoreNdx).Text
                bDoingRange = True
                If UCase(Left(sTxt, Len("FILE:"))) = "FILE:" Then
                    CommonM.TheFFN = Mid(sTxt, Len("FILE:") + 1)
                    bFromFile = True
                Else
                    pOutTransNoAR = Split(sTxt, ",")
                    pOutTransNoCnt = UBound(pOutTransNoAR) + 1
                    If pOutTransNoCnt < 1 And IsNumeric(.txtToOrderID(aaaBase.ThisStoreNdx).Text) Then
                        CommonM.L2 = CLng(Val(.txtFromOrderID(aaaBase.ThisStoreNdx).Text))
                        CommonM.L3 = CLng(Val(.txtToOrderID(aaaBase.ThisStoreNdx).Text))
                        CommonM.L4 = CommonM.L3 - CommonM.L2
                        If CommonM.L4 > 100 Then
                            CommonM.Msg = "Range over the max of 100, requested=" & CStr(CommonM.L4) & " from=" & .txtFromOrderID(aaaBase.ThisStoreNdx).Text & " to=" & .txtToOrderID(aaaBase.ThisStoreNdx).Text
                            ErrorLogHandling.DoErrorsNoReturn(CommonM.Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & CommonM.Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                            GoTo L5
                        End If
                        ReDim pOutTransNoAR(CInt(CommonM.L4))
                        pOutTransNoCnt = 0
                        For CommonM.L1 = CommonM.L2 To CommonM.L4
                            sTxt = CStr(CommonM.L1)
                            pOutTransNoAR(pOutTransNoCnt) = sTxt
                            pOutTransNoCnt = pOutTransNoCnt + 1
                        Next
                    Else
                        For ix = 0 To CShort(pOutTransNoCnt - 1)
                            pOutTransNoAR(ix) = Trim(pOutTransNoAR(ix))
                        Next
                    End If
                End If
            ElseIf .optIDRange(aaaBase.ThisStoreNdx).Checked Then
                bDoingRange = True
                If Not IsNumeric(.txtFromOrderID(aaaBase.ThisStoreNdx)) Or Not IsNumeric(.txtToOrderID(aaaBase.ThisStoreNdx)) Then
                    CommonM.Msg = "From /to OrderID Range not numeric"
                    MsgBox(CommonM.Msg, MsgBoxStyle.OkOnly)
                    GoTo L5
                End If
                CommonM.L1 = CLng(Val(.txtFromOrderID(aaaBase.ThisStoreNdx)))
                CommonM.L2 = CLng(Val(.txtToOrderID(aaaBase.ThisStoreNdx)))
                If CommonM.L1 > CommonM.L2 Then
                    CommonM.Msg = "From > to "
                    MsgBox(CommonM.Msg, MsgBoxStyle.OkOnly)
                    GoTo L5
                End If
                ReDim pOutTransNoAR(CInt(CommonM.L1))
                pOutTransNoCnt = CInt(CommonM.L1)
                CommonM.L3 = CommonM.L1
                For CommonM.L1 = CommonM.L1 To CommonM.L2
                    pOutTransNoAR(CInt(CommonM.L1 - CommonM.L3)) = CStr(CommonM.L1)
                Next
            ' Last-order-date mode: the picker date and time are formatted with a "T" separator,
            ' and only the part before it is kept as the start date.
            ElseIf .optLastOrderDate(aaaBase.ThisStoreNdx).Checked Then
                sTxt = .dtpFromLast(aaaBase.ThisStoreNdx).Text
                sWork = .dtpFromLastTime(aaaBase.ThisStoreNdx).Text
                ReDim TheDatesAR(1)
                TheDatesAR(0) = CommonM.GetDateTimeDBFormat(CDate(sTxt), sWork, "T")
                CommonM.sAR = Split(TheDatesAR(0), "T")
                CommonM.sarCnt = CShort(UBound(CommonM.sAR))
                If CommonM.sarCnt > 0 Then
                    TheDatesAR(0) = CommonM.sAR(0)
                End If
                sTxt = CStr(Today)
                sWork = CStr(Now)
                sDate = CStr(Now)
                ix = CShort(InStr(sDate, " "))
                If ix > 0 Then
                    sTime = Trim(Mid(sDate, ix + 1))
                    sDate = Trim(Left(sDate, ix - 1))
                End If
                ' A non-empty accepted status code list turns on status filtering and
                ' status-update-date filtering for the request.
                If My.Forms.frmMain.txtOrderStatusCodesAccept(aaaBase.ThisStoreNdx).Text <> "" Then
                    GenDoingStatus = True
                    GenDoingStatuesUpdateDate = True
                End If
                ' Date and no-parameter modes run as one pass with a high page limit rather than
                ' as a list of numbers.
                pOutTransNoCnt = 1
                maxPages = 31999
            ' The from day is paired with 00:00:00 and the to day with 23:59:59, but both values
            ' are cut back to the date part before "T".
            ElseIf .optDateRange(aaaBase.ThisStoreNdx).Checked Then
                ReDim TheDatesAR(1)
                sTime = "00:00:00"
                TheDatesAR(0) = Split(CommonM.GetDateTimeDBFormat(.dtpFrom(aaaBase.ThisStoreNdx).Value, sTime, "T"), "T")(0)
                sTime = "23:59:59"
                TheDatesAR(1) = Split(CommonM.GetDateTimeDBFormat(.dtpTo(aaaBase.ThisStoreNdx).Value, sTime, "T"), "T")(0)
                pOutTransNoCnt = 1
                maxPages = 31999
            ElseIf .optNoParms(aaaBase.ThisStoreNdx).Checked Then
                pOutTransNoCnt = 1
                maxPages = 31999
            ElseIf aaaBase.DoingDBReset Then
                pOutTransNoCnt = 1
                maxPages = 31999
            End If
            ' An empty name defaults to CAReport.csv. A name with no backslash is taken as
            ' relative to ProdPath: "rep.csv" splits to one element (sarCnt 0), so it becomes
            ' ProdPath & "rep.csv".
            If bFromFile Then
                If CommonM.TheFFN = "" Then
                    CommonM.TheFFN = "CAReport.csv"
                End If
                CommonM.sAR = Split(CommonM.TheFFN, "\")
                CommonM.sarCnt = CShort(UBound(CommonM.sAR))
                If CommonM.sarCnt < 1 Then
                    CommonM.TheFFN = OSCommon.ProdPath & CommonM.TheFFN
                End If
                ' The report's "Invoice #" column supplies the numbers; if that read fails, the
                ' function returns False.
                If Not awsChannelAdvisorsStuff.CAGetInvoiceNosFromReport(CommonM.TheFFN, "Invoice #") Then
                    GoTo L5
                End If
            End If
            sListXML = Replace(FBTransListXML, FBTransTypeKW, pType)
            ix = 100
            ' List tag names go into fixed slots: the ID tag (invoice_id or estimate_id) at 0,
            ' amount at 3, date at 6, status at 7, payment_id at 8 and notes at 9; the other slots
            ' stay empty.
            ReDim pListFndTagsAR(XMLGenTagDetailLevEn - 1)
            ReDim pListTagDataAR(XMLGenTagDetailLevEn - 1, ix)
            ix = 0
            sTxt = FBInvoice
            If pType = FBEstimate Then
                sTxt = FBEstimate
            End If
            pListFndTagsAR(0) = sTxt & "_id"
            pListFndTagsAR(8) = "payment_id"
            pListFndTagsAR(3) = "amount"
            pListFndTagsAR(6) = "date"
            pListFndTagsAR(7) = "status"
            pListFndTagsAR(9) = "notes"
            ' A request supplied by the caller is used as is. Otherwise the page size comes from
            ' the limit box, and the request is built from the range flag, the status flags and
            ' the dates set above.
            If pXML <> "" Then
                sXMLReq = pXML
            Else
                sPageSize = "20"
                CommonM.sAR = Split(.txtLimitRecords(aaaBase.ThisStoreNdx).Text, ";")
                CommonM.sarCnt = CShort(UBound(CommonM.sAR))
                If Not (CommonM.sarCnt < 0) Then
                    sPageSize = CommonM.sAR(0)
                End If
                XMLGenPageSize = sPageSize
                sXMLReq = XMLBuildListRequest(bDoingRange, GenDoingStatus, True, sPageSize, sExtra, pOutTransNoAR, GenShippingStatus, GenCheckOutStatus, GenPaymentStatus, TheDatesAR, TheDatesAR, GenDoingStatuesUpdateDate, pType)
            End If
            If CommonM.MyTesting Then
                CommonM.XMLDeb(sXMLReq, False, "", "", "FBXMLGenReq480" & pType & ".xml")
            End If
            sXMLReq = FBGenReplaceXMLKWs(sXMLReq, False, True)
            CommonM.fnDebug("Do FB XML Processing XML=" & CommonM.RepWNL(sXMLReq), 5, False, True, True, False, False, 100000, 10000000)
            ' If the send or the list parse fails, control falls out of the With block to L5 and
            ' the function returns False.
            If DoXMLRequestAndParseList(sXMLReq, sWork, sEndPoint, pListFndTagsAR, pListTagDataAR, pListTagNdx, "", True, "", pType, True, "", True) Then
                sWork = CommonM.RemoveWhites(sWork)
                sResp = sWork
                ' bOK is checked only after the test dump below, so a failed response is still
                ' written out when testing.
                bOK = GetTrnsXMLFromXMLArrayResults(sResp, DoingTransDetailsRequest, pListFndTagsAR, pListTagDataAR, pListTagNdx, "%OrderID%", sEndPoint)
                sResp = CommonM.RemoveWhites(sResp)
                If CommonM.MyTesting Then
                    sTxt = sResp
                    ' For the test file, the response is wrapped in an FBXMLResp element placed
                    ' after the XML declaration, so the dump has a single root.
                    ix = CShort(InStr(sResp, "?>"))
                    If ix > 0 Then
                        sTxt = Left(sResp, ix + 1) & "<FBXMLResp>" & Mid(sResp, ix + 2) & "</FBXMLResp>"
                    End If
                    CommonM.XMLDeb(sTxt, False, "", "", "FBResp504" & pType & ".xml")
                End If
                If Not bOK Then
                    GoTo L5
                End If
                ' Detail rows are parsed into pDetTagDataAR, and the row count returned in
                ' pDetTagRows is then used as the page count.
                If Not GetTagDetData(sResp, pDetTagHdrAR, pDetTagDataAR, pDetTagHdrNdx, pThisDetTagNdx, pType, pDetTagRows, "", True) Then
                    GoTo L5
                End If
                pageCnt = pDetTagRows
                .lblMsg.Text = "XML Download complete"
                My.Forms.frmMain.lblMsg.Text = .lblMsg.Text
                CommonM.fnDebug("Web Down, " & .lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000)
                sWork = OSCommon.ProdPath & "LorveTorDownload" & My.Forms.frmMain.cboStoreCurrent.Text
                CommonM.fnDebug("Web Download XML pages complete File To Import " & aaaBase.FileToImport, 5, False, True, True, False, False, 100000, 10000000)
                My.Forms.frmWebDownLoad.SetCtls(True)
                sPageSize = "20"
                CommonM.sAR = Split(.txtLimitRecords(aaaBase.ThisStoreNdx).Text, ";")
                CommonM.sarCnt = CShort(UBound(CommonM.sAR))
                If Not (CommonM.sarCnt < 0) Then
                    sPageSize = CommonM.sAR(0)
                End If
                ' The downloaded count is estimated as (pages - 1) × page size, so 3 pages at 20
                ' gives 40; a zero or non-numeric size falls back to 100 per page.
                If Val(sPageSize) > 0 Then
                    aaaBase.OutWebCntLng = CInt((pageCnt - 1) * Val(sPageSize))
                Else
                    aaaBase.OutWebCntLng = (pageCnt - 1) * 100
                End If
                aaaBase.WebHaveSome = True
                ' The payment follow-up depends on the module field DoingType, not on pType.
                If DoingType = FBInvoice Then
                    PayInvIDPtr = -3
                    InvIDPtr = -3
                    sPayHdrs = Join(FBXMLPaymentDetTagHdrAR, vbTab)
                    ' Finds the invoice ID column in the invoice headers and the payment headers
                    ' by exact tag name; each pointer stays -3 when no header matches.
                    For ix = 0 To CShort(FBXMLInvoiceDetTagHdrNdx - 1)
                        If FBXMLInvoiceDetTagHdrAR(ix) <> "" And FBXMLInvoiceDetTagHdrAR(ix) = "invoice:invoice_id" Then
                            InvIDPtr = ix
                            Exit For
                        End If
                    Next
                    For ix = 0 To CShort(FBXMLPaymentDetTagHdrNdx - 1)
                        If FBXMLPaymentDetTagHdrAR(ix) <> "" And FBXMLPaymentDetTagHdrAR(ix) = "payment:invoice_id" Then
                            PayInvIDPtr = ix
                            Exit For
                        End If
                    Next
                    ' For each payment row, an invoice ID that already appears in the detail rows
                    ' is skipped and the next payment is checked. Otherwise
                    ' GetInvoiceForPayment fetches that invoice, and a failed fetch stops the
                    ' loop. With no payment invoice column, nothing is fetched; with no invoice ID
                    ' column, every payment's invoice is fetched.
                    If PayInvIDPtr >= 0 Then
                        For payNdx = 0 To UBound(FBXMLPaymentDetTagDataAR, 2)
                            sInvID = FBXMLPaymentDetTagDataAR(PayInvIDPtr, payNdx)
                            If InvIDPtr > -1 Then
                                For detNdx = 0 To UBound(pDetTagDataAR, 2)
                                    If pDetTagDataAR(InvIDPtr, detNdx) <> "" Then
                                        sHaveID = pDetTagDataAR(InvIDPtr, detNdx)
                                        If sHaveID = sInvID Then
                                            GoTo NextPayment
                                        End If
                                    End If
                                Next
                            End If
                            If Not GetInvoiceForPayment(sInvID, FBXMLInvoiceListFndTagsAR, pListTagDataAR, pDetTagDataAR, pListTagNdx) Then
                                Exit For
                            End If
NextPayment:
                        Next
                    End If
PaymentsDone:
                End If
                SetupXMLAndGetAllPerType = True
                GoTo L5
            End If
        End With
' Common exit for success, early failure and the error handler.
L5:
        If fileNo > 0 Then
            FileClose(fileNo)
        End If
        Exit Function
L6:
        CommonM.Ern = Err.Number
        CommonM.Erd = Err.Description
        CommonM.Msg = "XML Processing Err=" & CStr(CommonM.Ern) & " " & CommonM.Erd
        ' Error 70: the user is asked to free the file. Yes (retB 6) retries the failing
        ' statement; any other answer re-enables the form controls, closes file number 5 and
        ' returns False.
        If CommonM.Ern = 70 Then
            CommonM.Msg = "Output file is being held by another process. Please free it then hit Yes." & vbCrLf & CommonM.Msg & vbCrLf & CommonM.TheFN & vbCrLf
            ErrorLogHandling.DoErrorsNoReturn(CommonM.Msg, "INFO" & vbTab & vbTab & CommonM.Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
            If CommonM.retB = MsgBoxResult.Yes Then
                Resume
            End If
            My.Forms.frmWebDownLoad.SetCtls(True)
            FileClose(5)
            Resume L5
        End If
        ' When testing, execution breaks into the debugger and then retries the statement.
        If CommonM.MyTesting Then
            Stop
            Resume
        End If
        ' Error 52 gets the same Yes-to-retry prompt; any other answer, and any other error, ends
        ' at L5 with False.
        If CommonM.Ern = 52 Then
            CommonM.Msg = "File processing error - script may not have worked." & vbCrLf & CommonM.Msg & vbCrLf & CommonM.TheFN & vbCrLf
            CommonM.fnDebug("XML Processing " & CommonWeb.RegPage, 5, False, True, True, False, False, 100000, 10000000)
            ErrorLogHandling.DoErrorsNoReturn(CommonM.Msg, "INFO" & vbTab & vbTab & CommonM.Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
            If CommonM.retB = MsgBoxResult.Yes Then
                Resume
            End If
        End If
        Resume L5
    End Function
End Module
