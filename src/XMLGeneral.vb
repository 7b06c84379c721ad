''' <summary>
''' Module-level arrays and counters are shared by all the routines below, so the calls must run in
''' order: build the request, send it, parse the list, fetch the details, then flatten everything
''' into the .tdt import file.
''' </summary>
Module XMLGeneral
    ''' <summary>
    ''' Count of flattened rows. XMLGenProcessCombined starts it at 0, passes it ByRef to
    ''' XMLGenDoCombined and adds one after each transaction block; DoXMLProcessing then copies it
    ''' into PageCnt.
    ''' </summary>
    Private TagRows As Int16
    ''' <summary>
    ''' Column indexes 0 to 7 of a transaction summary row; XMLGenTSrMaxIDEn repeats the last index,
    ''' 7, as the upper bound.
    ''' </summary>
    Const XMLGenTSrTransIDEn = 0
    Const XMLGenTSrTypeEn = 1
    Const XMLGenTSrPayerEn = 2
    Const XMLGenTSrGrossAmtEn = 3
    Const XMLGenTSrNetAmtEn = 4
    Const XMLGenTSrFeeAmtEn = 5
    Const XMLGenTSrTimeStampEn = 6
    Const XMLGenTSrStatusEn = 7
    Const XMLGenTSrMaxIDEn = 7

    ''' <summary>
    ''' Each entry is a colon-joined tag path such as "invoice:lines:line:amount", added by
    ''' TagAdd2Array in first-seen order; only entries below XMLGenDetTagHdrNdx are used.
    ''' </summary>
    Private XMLGenDetTagHdrAR() As String 'First dimension is the column, second is the field name
    ''' <summary>
    ''' The column index matches XMLGenDetTagHdrAR. TagAdd2FN, TagRedim1 and XMLGenDoCombined grow
    ''' it as new paths and new rows appear.
    ''' </summary>
    Private XMLGenDetTagDataAR(,) As String 'First dimension is the column, second is each row of data
    ''' <summary>
    ''' Number of header paths in use, which is also the column count written to the output file.
    ''' </summary>
    Private XMLGenDetTagHdrNdx As Int16
    ''' <summary>
    ''' Set by TagGetNdx and TagAdd2Array. Any negative value, such as -8181 or -321, means "no
    ''' column yet"; only the sign is ever tested.
    ''' </summary>
    Private ThisXMLGenDetTagNdx As Int16 'Index to the current top of the Header Array that matchs the Tag Array

    ''' <summary>
    ''' Tag names that XMLGenParseTS looks for inside each transaction block of a list response.
    ''' </summary>
    Private XMLGenFndTagsAR() As String
    ''' <summary>
    ''' Values that XMLGenParseTS extracted, indexed by tag and then by transaction.
    ''' XMLGenGetTransFromArray reads column 0 as the transaction ID.
    ''' </summary>
    Private XMLGenTagDataAR(,) As String
    ''' <summary>
    ''' Number of transaction rows. XMLGenGetTransFromArray refuses to run when it is below 1.
    ''' </summary>
    Private XMLGenTagNdx As Int16
    ''' <summary>
    ''' Latest PaymentDateStr value seen in the current block. It is reset at the start of every
    ''' XMLGenDoCombined call and reported in the completion message.
    ''' </summary>
    Public XMLGenDetLastDateTime As Date

    Private Const txtSoapAction = "" '  XMLGenSoapAction
    Private Const chkUseFile = 0
    ''' <summary>
    ''' Last request body sent by DoXMLRequestLikeCA, together with the headers and line-broken body
    ''' of its last response.
    ''' </summary>
    Private txtSent As String
    Private txtResponseHeaders As String
    Private txtResponse As String
    Private GenExportState As String
    Private GenDoingStatuesUpdateDate As Boolean
    Private GenDoingStatus As Boolean
    ''' <summary>
    ''' Invoice or order numbers chosen on the download form, and how many are in use.
    ''' </summary>
    Private GenInvoiceNoCnt As Int32
    Private GenInvoiceNoAR() As String
    ''' <summary>
    ''' Start and end dates for the date modes, each reduced to the part before "T". The same array
    ''' is passed to XMLBuildRequest as both the create dates and the status-update dates.
    ''' </summary>
    Private TheDatesAR() As String
    Private OrderIDsTempAR() As String
    Private GenShippingStatus As String
    Private GenPaymentStatus As String
    Private GenCheckOutStatus As String
    Private GenXMLAccnt As String
    Private GenXMLPswd As String
    ''' <summary>
    ''' Three parallel arrays indexed by the XMLGenTag*En constants, sized 0 to XMLGenMaxEn by
    ''' XMLGenHouseKeeper.
    ''' </summary>
    Private XMLGenTagsValsAR() As String
    Private XMLGenTagsReqBolAR() As Boolean
    Private XMLGenTagsAR() As String

    ''' <summary>
    ''' Indexes into XMLGenTagsValsAR and its sibling arrays. The gaps in the numbering are slots
    ''' that nothing here fills.
    ''' </summary>
    Const XMLGenTagDevKeyEn = 0
    Const XMLGenTagPswdEn = 1
    Const XMLGenTagAccntEn = 2

    Const XMLGenTagDetailLevEn = 10 'GetTransactionDetails Request
    Const XMLGenTagCreateDateStartEn = 11 'Generic, ALLOrders
    Const XMLGenTagCreateDateEndEn = 12 'Generic, ALLOrders
    Const XMLGenTagStatusUpdateEn = 13 'ALLorder, status update date
    Const XMLGenTagOrderIdEn = 15 'Generic, Order query
    Const XMLGenTagOrderStatusFilterEn = 20 'ALLOrders
    Const XMLGenTagPaymentStatusFilterEn = 21 'ALLOrders
    Const XMLGenTagCheckoutStatusFilterEn = 22 'ALLOrders
    Const XMLGenTagShippingStatusFilterEn = 23 'ALLOrders
    Const XMLGenTagPageNumberFilterEn = 25 'ALLOrders

    Const XMLGenTagPageSizeEn = 26 'Generic

    Const XMLGenTagStatusUpdateStartEn = 27 'ALLorder, status update date
    Const XMLGenTagStatusUpdateEndEn = 28 'ALLorder, status update date
    Const XMLGenStatusUpdateTimeStartEn = 29 'ALLorder, status update date
    Const XMLGenStatusUpdateTimeEndEn = 30 'ALLorder, status update date
    ''' <summary>
    ''' Equal to the highest tag index, so arrays sized with it can hold every XMLGenTag*En slot.
    ''' </summary>
    Const XMLGenMaxEn = 30 'OrderGetDetailsResponse, ALLOrdersSQRresponse 

    Const UTFNo = "8" 'no longer used


    Const FreshBooksTransIDKW = "%transid%"
    Const XMLGenStart = "<?xml version=""1.0"" encoding=""utf-8""?>"
    Const StatusKW = "%status%"
    ''' <summary>
    ''' invoice.list request template. Its %…% keywords are replaced by XMLGenReplaceKW, which then
    ''' strips any element left empty.
    ''' </summary>
    Const FreshBooksInvoiceListXML = "<request method=""invoice.list"">" & vbCrLf _
      & "<client_id>%custid%</client_id>" & vbCrLf _
      & "<status>%status%</status>" & vbCrLf _
      & "<date_from>%createDateTimeBegin%</date_from>" & vbCrLf _
      & "<date_to>%createDateTimeEnd%</date_to>" & vbCrLf _
      & "<page>%pageNo%</page>" & vbCrLf _
      & "<per_page>%pageSize%</per_page>" & vbCrLf _
      & "</request>"
    ''' <summary>
    ''' Filled from the create dates by XMLBuildRequest, but only when it is not building an
    ''' order-ID list.
    ''' </summary>
    Dim XMLGenStartDate As String 'yyyy-mm-ddThh:mm:ssZ used in initial call to get the # of recs
    Dim XMLGenEndDate As String 'yyyy-mm-ddThh:mm:ssZ used in initial call to get the # of recs
    Dim XMLGenPageNo As String
    Dim XMLGenStatus As String
    ''' <summary>
    ''' Public so that callers can set the page size; XMLGenReplaceKW sets it to "9999" when it is
    ''' blank.
    ''' </summary>
    Public XMLGenPageSize As String

    ''' <summary>
    ''' The %OrderID% keyword is what XMLGenGetTransFromArray replaces with each transaction ID when
    ''' it builds detail requests.
    ''' </summary>
    Const FreshBooksInvoiceGetXML = "<request method=""invoice.get"">" & vbCrLf _
       & "<invoice_id>%OrderID%</invoice_id>" & vbCrLf _
       & "</request> "
    Const FreshBooksPaymentGetXML = "<request method=""invoice.get"">" & vbCrLf _
       & "<invoice_id>%OrderID%</invoice_id>" & vbCrLf _
       & "</request> "
    ''' <summary>
    ''' Template for GetOrder requests. DoXMLProcessing and XMLBuildRequest copy it into
    ''' TheSQLString for that cart profile, and XMLBuildRequest then prefixes the XML declaration.
    ''' </summary>
    Const FillZGetOrderXML = "<GetOrder id=""%OrderID%"" detail=""full"">" & vbCrLf _
       & "<AuthUser>%user%</AuthUser>" & vbCrLf _
       & "<AuthToken>%token%</AuthToken>" & vbCrLf _
       & "</GetOrder>"

    ''' <summary>
    ''' One cart profile is sent to awsFreshBooksStuff.FBXMLProcessing; every other profile goes
    ''' through DoXMLProcessing. pXML, when given, replaces the generated request.
    ''' </summary>
    Public Function XMLProcessing(Optional ByVal pDoingDownload As Boolean = True, Optional ByVal pXML As String = "") As Boolean
        If CartProfile = "FreshBooks" Then
            Return awsFreshBooksStuff.FBXMLProcessing(pDoingDownload, pXML)
        Else
            Return DoXMLProcessing(pDoingDownload, pXML)
        End If
    End Function

    ''' <summary>
    ''' Runs the whole download. It reads the selection mode from frmWebDownLoad for the current
    ''' store, builds and sends the list request, fetches details per transaction, writes the
    ''' tab-delimited import file and sets FileToImport and OutWebCntLng. It returns True only when
    ''' every step succeeds.
    ''' </summary>
    Private Function DoXMLProcessing(Optional ByVal pDoingDownload As Object = True, Optional ByVal pXML As Object = "") As Boolean
        'get all Shopping cart orders, XML version
        Dim X As Int16
        Dim GenInvoiceNoIncr As Int16
        Dim A As String
        Dim S As String
        Dim S1 As String
        Dim PageNoStr As String
        Dim UseChar As Int16
        Dim URLAction As String
        Dim TransDetailsRequest As String
        Dim dt As Date
        Dim PageCnt As Int16
        Dim TransOK As Boolean

        ' All runtime errors jump to DoErr1, which can prompt the user and retry the failing
        ' statement.
        On Error GoTo DoErr1


        FnDebug("XML Processing Entered ", 5, False, True, True, False, False, 100000, 10000000)

        GenInvoiceNoIncr = 1
        ' Both arrays start as one empty element, as GenInvoiceNoAR does below. XMLBuildRequest
        ' treats a lone empty element as "no order IDs", and the date modes below resize TheDatesAR
        ' themselves.
        ReDim TheDatesAR(0)
        Dim SourceAR(0) As String

        With frmWebDownLoad
            Dim DoingFile As Boolean = False
            CartDownloadType = "X"
            Dim DoCA As Boolean

            Dim FF As Int16

            ' Default name for the order file; a FILE: entry in the order or ID box replaces it.
            TheFFN = ProdPath & "XMLOrders.csv"

            GenInvoiceNoCnt = 0

            ReDim GenInvoiceNoAR(0)

            ' The options are tested in order and only the first checked one applies. Every
            ' control is indexed by ThisStoreNdx, the current store's row.
            If .optOrderRange(ThisStoreNdx).Checked Then
                A = .txtFromOrder(ThisStoreNdx).Text
                DoCA = True
                ' The "FILE:" prefix is case-insensitive and the rest of the text is the path, so
                ' "file:C:\x\orders.csv" sets TheFFN to "C:\x\orders.csv".
                If UCase(Left(A, Len("FILE:"))) = "FILE:" Then
                    TheFFN = Mid(A, Len("FILE:") + 1)
                    DoingFile = True
                Else
                    ' Comma list of numbers, for example "1001, 1002", which gives two entries;
                    ' the loop below trims the leading space from the second.
                    GenInvoiceNoAR = Split(A, ",")
                    GenInvoiceNoCnt = UBound(GenInvoiceNoAR) + 1
                    ' Range form: a numeric To box turns From..To into a sequential list of
                    ' numbers.
                    If GenInvoiceNoCnt < 1 And IsNumeric(.txtToOrder(ThisStoreNdx)) Then
                        L2 = Val(.txtFromOrder(ThisStoreNdx))
                        L3 = Val(.txtToOrder(ThisStoreNdx))
                        L4 = L3 - L2
                        ' Spans over 100 are refused. A From of 1000 and a To of 1150 give 150, so
                        ' the function stops after the error prompt.
                        If L4 > 100 Then
                            Msg = "Range over the max of 100, requested=" & L4 & " from=" & .txtFromOrder(ThisStoreNdx).Text & " to=" & .txtToOrder(ThisStoreNdx).Text
                            DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                            GoTo ExitSub
                        End If
                        ReDim GenInvoiceNoAR(L4)
                        GenInvoiceNoCnt = 0
                        For L1 = L2 To L4
                            A = L1
                            GenInvoiceNoAR(GenInvoiceNoCnt) = A
                            GenInvoiceNoCnt = GenInvoiceNoCnt + 1
                        Next
                    Else
                        For X = 0 To GenInvoiceNoCnt - 1
                            GenInvoiceNoAR(X) = Trim(GenInvoiceNoAR(X))
                        Next
                    End If
                End If
            ' Same handling as the order-number branch, but reading the order-ID From and To
            ' boxes.
            ElseIf .optIDRange(ThisStoreNdx).Checked Then
                A = .txtFromOrderID(ThisStoreNdx).Text
                DoCA = True
                If UCase(Left(A, Len("FILE:"))) = "FILE:" Then
                    TheFFN = Mid(A, Len("FILE:") + 1)
                    DoingFile = True
                Else
                    GenInvoiceNoAR = Split(A, ",")
                    GenInvoiceNoCnt = UBound(GenInvoiceNoAR) + 1
                    If GenInvoiceNoCnt < 1 And IsNumeric(.txtToOrderID(ThisStoreNdx)) Then
                        L2 = Val(.txtFromOrderID(ThisStoreNdx))
                        L3 = Val(.txtToOrderID(ThisStoreNdx))
                        L4 = L3 - L2
                        If L4 > 100 Then
                            Msg = "Range over the max of 100, requested=" & L4 & " from=" & .txtFromOrderID(ThisStoreNdx).Text & " to=" & .txtToOrderID(ThisStoreNdx).Text
                            DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                            GoTo ExitSub
                        End If
                        ReDim GenInvoiceNoAR(L4)
                        GenInvoiceNoCnt = 0
                        For L1 = L2 To L4
                            A = L1
                            GenInvoiceNoAR(GenInvoiceNoCnt) = A
                            GenInvoiceNoCnt = GenInvoiceNoCnt + 1
                        Next
                    Else
                        For X = 0 To GenInvoiceNoCnt - 1
                            GenInvoiceNoAR(X) = Trim(GenInvoiceNoAR(X))
                        Next
                    End If
                End If
            ElseIf .optIDRange(ThisStoreNdx).Checked Then
                DoCA = True
                If Not IsNumeric(.txtFromOrderID(ThisStoreNdx)) Or Not IsNumeric(.txtToOrderID(ThisStoreNdx)) Then
                    Msg = "From /to OrderID Range not numeric"
                    MsgBox(Msg)
                    GoTo ExitSub
                End If
                L1 = Val(.txtFromOrderID(ThisStoreNdx))
                L2 = Val(.txtToOrderID(ThisStoreNdx))
                If L1 > L2 Then
                    Msg = "From > to "
                    MsgBox(Msg)
                    GoTo ExitSub
                End If
                ReDim GenInvoiceNoAR((L1))
                GenInvoiceNoCnt = L1
                L3 = L1
                For L1 = L1 To L2
                    GenInvoiceNoAR(L1 - L3) = L1
                Next
            ' Last-order-date mode: the start is the picked date and time and the end is the
            ' current moment, each cut to its date part before "T".
            ElseIf .optLastOrderDate(ThisStoreNdx).Checked Then
                A = .dtpFromLast(ThisStoreNdx).Value
                S = .dtpFromLastTime(ThisStoreNdx).Value
                ReDim TheDatesAR(1)
                TheDatesAR(0) = GetDateTimeDBFormat(A, S, "T")
                sAR = Split(TheDatesAR(0), "T")
                sarCnt = UBound(sAR)
                If sarCnt > 0 Then TheDatesAR(0) = sAR(0)
                A = Today
                S = Now
                dt = Now
                S = dt
                ' Splits the current date-time text at its first space into a date part (S) and a
                ' time part (S1) for GetDateTimeDBFormat.
                X = InStr(S, " ")
                If X > 0 Then
                    S1 = Trim(Mid(S, X + 1))
                    S = Trim(Left(S, X - 1))
                End If
                TheDatesAR(1) = GetDateTimeDBFormat(S, S1, "T")
                sAR = Split(TheDatesAR(1), "T")
                sarCnt = UBound(sAR)
                If sarCnt > 0 Then TheDatesAR(1) = sAR(0)
                ' A non-blank list of accepted status codes turns on status filtering and
                ' status-update dates in the built request.
                If frmMain.txtOrderStatusCodesAccept(ThisStoreNdx).Text <> "" Then
                    GenDoingStatus = True
                    GenDoingStatuesUpdateDate = True
                End If

                ' The date and no-parameter modes send one list query instead of one entry per
                ' number, so the count is 1.
                GenInvoiceNoCnt = 1
                GenInvoiceNoIncr = 31999
            ' Date-range mode pads the start with 00:00:00 and the end with 23:59:59 before
            ' keeping only the date parts. Outside MyTesting it stops with a message.
            ElseIf .optDateRange(ThisStoreNdx).Checked Then
                ReDim TheDatesAR(1)
                S1 = "00:00:00"
                TheDatesAR(0) = Split(GetDateTimeDBFormat(.dtpFrom(ThisStoreNdx).Value, S1, "T"), "T")(0)
                S1 = "23:59:59"
                TheDatesAR(1) = Split(GetDateTimeDBFormat(.dtpTo(ThisStoreNdx).Value, S1, "T"), "T")(0)
                If Not MyTesting Then
                    MsgBox("Date Range not yet supported ")
                    GoTo ExitSub
                End If
                GenInvoiceNoCnt = 1
                GenInvoiceNoIncr = 31999
            ElseIf .optNoParms(ThisStoreNdx).Checked Then
                GenInvoiceNoCnt = 1
                GenInvoiceNoIncr = 31999
            ElseIf DoingDBReset Then
                'reset export state logic will download all last date X
                GenInvoiceNoCnt = 1
                GenInvoiceNoIncr = 31999
            End If
            ' A file name with no backslash is taken relative to ProdPath, so "CAReport.csv"
            ' becomes ProdPath & "CAReport.csv". The path and the "Invoice #" heading go to
            ' CAGetInvoiceNosFromReport, and a False result ends the download; the numbers it read
            ' become the order numbers of the request.
            If DoingFile Then
                If TheFFN = "" Then TheFFN = "CAReport.csv"
                sAR = Split(TheFFN, "\")
                sarCnt = UBound(sAR)
                If sarCnt < 1 Then TheFFN = ProdPath & TheFFN
                If Not awsChannelAdvisorsStuff.CAGetInvoiceNosFromReport(TheFFN, "Invoice #") Then GoTo ExitSub
                GenInvoiceNoAR = awsChannelAdvisorsStuff.CAInvoiceNoAR
            End If
            ' For one profile this seeds TheSQLString with FillZGetOrderXML, which XMLBuildRequest
            ' then uses as the start of the request.
            Select Case CartProfile
                Case "FreshBooks"
                Case "FillZ"  '<GetOrder id="473369">
                    TheSQLString = FillZGetOrderXML
                Case "InfusionSoft"
                Case Else
            End Select

            'Each XMLGen suite has:
            '   1. Header generation of the download request (ie Get Transaction Download)
            '   2. Parsing the req to extract the info that is dyamic (ie orderIDs)
            '   3. Insert the pieces in the request
            '   4. Construct the array to do the Get and do the get - XMLGenGetTransFromArray

            Dim RecordCap As String = "20"
            ' The record cap is the text before the first ";" in the limit box, so "50;x" gives
            ' "50". An empty box splits into one empty element, so RecordCap becomes "" rather
            ' than staying "20".
            sAR = Split(.txtLimitRecords(ThisStoreNdx).Text, ";")
            sarCnt = UBound(sAR)
            If sarCnt >= 0 Then RecordCap = sAR(0)
            ' A caller-supplied request skips XMLBuildRequest but still goes through keyword
            ' replacement.
            If pXML <> "" Then
                A = pXML
            Else
                A = XMLBuildRequest(DoCA, GenDoingStatus, True, RecordCap, PageNoStr, GenInvoiceNoAR, GenShippingStatus, GenCheckOutStatus, GenPaymentStatus, TheDatesAR, TheDatesAR, GenDoingStatuesUpdateDate)
            End If

            If MyTesting Then XMLDeb(A, False, "", "", "XMLGenReq.xml")
            ' Fills the %…% keywords and strips empty elements, for example "<status></status>",
            ' before the request is sent.
            A = XMLGenReplaceKW(A)
            Dim NewInvOrder As String
            If awsFreshBooksStuff.FBDoPaymentFirstBol Then
            End If

            ' pBuildArray is True, so DoXMLRequest also runs XMLGenParseTS on the response.
            ' URLAction is unassigned here, so DoXMLRequest uses the store's base URL as the
            ' SOAPAction.
            If Not DoXMLRequest(A, S, URLAction, "", True, "", "") Then GoTo ExitSub
            Dim XMLString As String = S

            ' Sends one invoice.get request per parsed transaction, its %OrderID% replaced by the
            ' transaction ID, and replaces XMLString with the joined responses.
            TransDetailsRequest = FreshBooksInvoiceGetXML
            TransOK = XMLGenGetTransFromArray(XMLString, TransDetailsRequest, "%OrderID%", URLAction)
            If MyTesting Then XMLDeb(XMLString, False, "", "", "XMLGenResp.xml")
            If Not TransOK Then GoTo ExitSub
            ' Flattens the combined responses into rows and writes the .tdt file; TagRows
            ' afterwards holds the row count.
            If Not XMLGenProcessCombined(XMLString, "", "invoice") Then GoTo ExitSub
            PageCnt = TagRows
            .lblMsg.Text = "XML Download complete"
            frmMain.lblMsg.Text = .lblMsg.Text
            FnDebug("Web Down, " & .lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000)
            ' FileToImport stays the file that XMLGenProcessCombined wrote, under Pth, and S is its
            ' name without ".tdt".
            S = Left(FileToImport, Len(FileToImport) - Len(".tdt"))

            FileToImport = S & ".tdt"
            FnDebug("Web Download XML pages complete File To Import" & FileToImport, 5, False, True, True, False, False, 100000, 10000000)
            frmWebDownLoad.SetCtls(True)
            RecordCap = "20"
            sAR = Split(.txtLimitRecords(ThisStoreNdx).Text, ";")
            sarCnt = UBound(sAR)
            If sarCnt >= 0 Then RecordCap = sAR(0)
            ' Estimated download count: with 5 rows and a cap of "20" the result is (5-1)*20 = 80.
            ' An empty or zero cap uses 100, giving 400.
            If Val(RecordCap) > 0 Then
                OutWebCntLng = (PageCnt - 1) * Val(RecordCap)
            Else
                OutWebCntLng = (PageCnt - 1) * 100
            End If
            WebHaveSome = True '   Otter report can be deleted
            ' Reached only after every step above succeeded; every early exit leaves the result
            ' False.
            DoXMLProcessing = True
        End With
ExitSub:
        If UseChar > 0 Then FileClose(UseChar)
        Exit Function

DoErr1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "XML Processing Err=" & Ern & " " & Erd
        ' Error 70 is "permission denied". Yes retries the failing statement; any other answer
        ' re-enables the form controls, closes file 5 and exits.
        If Ern = 70 Then 'Make permission denied
            Msg = "Output file is being held by another process. Please free it then hit Yes." & vbCrLf & Msg & vbCrLf & TheFN & vbCrLf
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
            ' RetB 6 is the Yes result of the prompt.
            If RetB = 6 Then Resume
            frmWebDownLoad.SetCtls(True)
            FileClose(5)
            Resume ExitSub
        End If
        ' In testing the debugger stops and the same statement is retried.
        If MyTesting Then Stop : Resume
        ' Error 52 is a bad file name or number. The page is logged and Yes retries the statement.
        If Ern = 52 Then
            Msg = "File processing error - script may not have worked." & vbCrLf & Msg & vbCrLf & TheFN & vbCrLf
            FnDebug("XML Processing " & RegPage, 5, False, True, True, False, False, 100000, 10000000)
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
            If RetB = 6 Then Resume
        End If
        Resume ExitSub
    End Function

    ''' <summary>
    ''' Posts XML synchronously through MSXML2.XMLHTTP using the current store's URL and
    ''' credentials. The line-broken response is returned in pResponse (shortened when large), and
    ''' when pBuildArray is True the full response is parsed into the transaction arrays. Returns
    ''' True unless the response reports a failure, the parse fails or an error occurs.
    ''' </summary>
    Private Function DoXMLRequest(ByRef pXML As String, ByRef pResponse As String, ByVal pURLAction As String, Optional ByVal pTransID As String = "", Optional ByVal pBuildArray As Boolean = True _
                                    , Optional ByVal pIDOut As String = "", Optional ByRef pOutReason As String = "") As Boolean

        Dim Mystr, S As String
        Dim XMLReq As MSXML2.XMLHTTP

        XMLReq = New MSXML2.XMLHTTP

        On Error GoTo DoErr1
        Dim A As String
        Dim EA As String
        Dim Doc As MSXML2.DOMDocument40
        Dim faultcode As String
        Dim faultstring As String
        Dim messagecode As String
        Dim FaultCodeStr As String
        Dim ErrCodeStr As String
        Dim StartAt As Int16
        Dim EndAt As Int16

        With frmWebDownLoad
            pResponse = ""
            .lblMsg.Text = "Do XML Request Starting "
            A = pXML
            If A = "" Then
                A = "<?xml version=""1.0"" encoding=""UTF-8""?>" & vbCrLf
            End If
            ' The SOAPAction header takes the caller's action, or the store's base URL when none
            ' is given.
            EA = pURLAction
            If EA = "" Then
                EA = frmMain.txtBaseURL(ThisStoreNdx).Text
            End If

            ' txtCartID is passed as the HTTP user name and the decoded txtPW as the password.
            ' False makes the call blocking, so send returns only when the response has arrived.
            Dim SiteUserID As String = DecodePSWD(frmMain.txtPW(ThisStoreNdx).Text)
            Dim amzUser As String = SiteUserID
            Dim amzURL As String = frmMain.txtBaseURL(ThisStoreNdx).Text
            Dim amzContext As String = frmMain.txtCartID(ThisStoreNdx).Text
            XMLReq.open("POST", amzURL, False, amzContext, amzUser)
            If EA <> "" Then
                XMLReq.setRequestHeader("SOAPAction", EA)
            End If
            XMLReq.setRequestHeader("Content-Type", "text/xml")

            XMLReq.setRequestHeader("Connection", "close")

            If Left(S, 5) <> Left(XMLGenStart, 5) Then
                S = "<?xml version=""1.0"" encoding=""utf-8""?>" & vbCrLf & S
                'Mid command buggers up the headerline
            End If
            ' The body that is actually sent is kept in the shared
            ' awsChannelAdvisorsStuff.XMLRequest. A non-blank pTransID replaces every OrderIDStr
            ' occurrence in it first.
            awsChannelAdvisorsStuff.XMLRequest = pXML
            Doc = New MSXML2.DOMDocument40

            If pTransID <> "" Then awsChannelAdvisorsStuff.XMLRequest = Replace(awsChannelAdvisorsStuff.XMLRequest, OrderIDStr, pTransID)

            XMLReq.send(awsChannelAdvisorsStuff.XMLRequest)
            awsChannelAdvisorsStuff.XMLResponse = XMLReq.responseText
            ' Puts a line break between adjacent tags, so "<a><b>" becomes "<a>" CRLF "<b>". This
            ' full copy stays in XMLResponse and is what XMLGenParseTS parses.
            awsChannelAdvisorsStuff.XMLResponse = Replace(awsChannelAdvisorsStuff.XMLResponse, "><", ">" & vbCrLf & "<")
            Mystr = awsChannelAdvisorsStuff.XMLResponse
            ' Only the returned copy is shortened: a 80000-character response becomes its first
            ' 30000 characters, a separator line and its last 1000 characters.
            If Len(Mystr) > 65000 Then Mystr = Left(Mystr, 30000) & vbCrLf & "============================" & vbCrLf & Right(Mystr, 1000)
            pResponse = Mystr

            ' A response containing status="fail" is treated as a failure. Its text, flattened to
            ' one line, goes to the label, pOutReason and an error prompt, and the result stays
            ' False.
            If (faultcode = "Failure" And faultstring <> "Search warning") Or FaultCodeStr <> "" Or InStr(Mystr, "status=""fail") > 0 Then
                If MyTesting Then XMLDeb(Mystr, False, "", "", "PPFaultOut.xml")
                .lblMsg.Text = "Failed " & messagecode & FaultCodeStr & Replace(Replace(Replace(Mystr, vbCrLf, " "), vbCr, " "), vbLf, " ")
                Msg = .lblMsg.Text
                pOutReason = Msg
                DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            Else
                Dim AddStr As String = ""
                If ErrCodeStr <> "" Then AddStr = " but err=" & ErrCodeStr & " " & messagecode
                .lblMsg.Text = "Success " & AddStr
                ' Success path: any <faultstring> text is appended to the label, starting at the
                ' opening tag and stopping before the closing tag.
                StartAt = InStr(Mystr, "<faultstring>")
                If StartAt > 0 Then
                    EndAt = InStr(StartAt, Mystr, "</faultstring>")
                    If EndAt > 0 Then
                        .lblMsg.Text = .lblMsg.Text & Mid(Mystr, StartAt, EndAt - StartAt)
                    End If
                End If
                ' A parse failure returns False with "XML Gen Parse TS failed" prefixed to
                ' pOutReason.
                If pBuildArray Then
                    If Not XMLGenParseTS(awsChannelAdvisorsStuff.XMLResponse, XMLGenFndTagsAR, XMLGenTagDataAR, XMLGenTagNdx) Then
                        pOutReason = "XML Gen Parse TS failed " & pOutReason
                        GoTo EndDoXMLRequest
                    End If
                End If
                DoXMLRequest = True
            End If
        End With
' Every exit, including the error path, logs the result and the reason.
EndDoXMLRequest:
        FnDebug("XML General Do XML Request Exit " & DoXMLRequest & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function

' The reason is cleared and the user is prompted; the function returns False.
DoErr1:
        Ern = Err.Number
        Erd = Err.Description()
        Msg = "Send XML Request Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        pOutReason = ""
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume EndDoXMLRequest
    End Function


    ''' <summary>
    ''' Returns the request text: TheSQLString (or the bare XML declaration) with the declaration
    ''' ensured, followed, when order IDs are given, by an &lt;ord:OrderIDList&gt; of
    ''' &lt;ord:int&gt; entries. It also stores the create-date tag values and copies the create
    ''' dates into XMLGenStartDate and XMLGenEndDate for keyword replacement.
    ''' </summary>
    Public Function XMLBuildRequest(Optional pDoOrderIds As Boolean = True, _
    Optional ByVal pDoStatus As Boolean = False, Optional ByVal pDoPages As Boolean = True, Optional ByVal pPageSize As String = "999", _
        Optional ByVal pPageNo As String = "1", _
       Optional ByVal pOrderIDAR() As String = Nothing, _
   Optional ByVal pShippingStatus As String = "NoChange", Optional ByVal pCheckoutStatus As String = "NoChange", Optional ByVal pPaymentStatus As String = "NoChange", _
                                    Optional pCreateDatesAR() As String = Nothing, Optional pStatusUpdateDatesAR() As String = Nothing, Optional ByVal pDoStatusUpdateDates As Boolean = False) As String

        Dim L1, L2, L3 As Int16
        Dim GetOrderGUIDStr As String
        Dim TempStr As String
        Dim ShippingStatus, PaymentStatus, CheckoutStatus As String
        Dim DoAllBol As Boolean = True

        On Error GoTo DoErr1

        If TheSQLString = "" Then
            Select Case CartProfile
                Case "FreshBooks"
                Case "FillZ"  '<GetOrder id="473369">
                    TheSQLString = FillZGetOrderXML
                Case "InfusionSoft"
                    L2 = L2
                Case Else
            End Select
        End If

        If pShippingStatus <> "" Then ShippingStatus = pShippingStatus
        If pPaymentStatus <> "" Then PaymentStatus = pPaymentStatus
        If pCheckoutStatus <> "" Then CheckoutStatus = pCheckoutStatus
        ' XMLGenTagsValsAR must be allocated before the create-date slots are written below.
        ' XMLGenHouseKeeper does this whenever GenXMLPswd is blank.
        If GenXMLPswd = "" Then
            XMLGenHouseKeeper()
        End If
        GenXMLAccnt = GetAuthCode(frmMain.txtAuthCode(ThisStoreNdx).Text, -2, -4, "")
        'Order list can only query for created date, so If status is required and a given date range date range
        Dim A1, A4, A5 As String
        A1 = ""
        XMLBuildRequest = ""
        ' Fixed wide defaults, used when no create-date array is supplied.
        A4 = "2000-01-01"
        A5 = "2099-12-31"
        ' The first element is the start date; a second element, when present, is the end date.
        If Not IsMissing(pCreateDatesAR) Then
            A4 = pCreateDatesAR(0)
            If UBound(pCreateDatesAR) > 0 Then A5 = pCreateDatesAR(1)
        End If
        Dim SA, SA1 As String
        SA = "00:00:00"
        SA1 = "23:59:59"
        B = pDoStatusUpdateDates

        ' Without status filtering the create dates go into slots 11 and 12, and a value with no
        ' "T" gets "T00:00:00" appended, so "yyyy-mm-dd" becomes "yyyy-mm-ddT00:00:00". The end
        ' slot also receives SA, not SA1.
        If Not pDoStatus Then


            L2 = XMLGenTagCreateDateStartEn : XMLGenTagsValsAR(L2) = A4
            If InStr(XMLGenTagsValsAR(L2), "T") = 0 And XMLGenTagsValsAR(L2) <> "" Then XMLGenTagsValsAR(L2) = XMLGenTagsValsAR(L2) & "T" & SA

            L2 = XMLGenTagCreateDateEndEn : XMLGenTagsValsAR(L2) = A5
            If InStr(XMLGenTagsValsAR(L2), "T") = 0 Then XMLGenTagsValsAR(L2) = XMLGenTagsValsAR(L2) & "T" & SA
        End If


        ' Compares only the first five characters, "<?xml", case-insensitively, so a template that
        ' already has a declaration is not given a second one.
        If TheSQLString <> "" Then
            If UCase(Left(TheSQLString, 5)) <> UCase(Left(XMLGenStart, 5)) Then TheSQLString = XMLGenStart & TheSQLString
            GetOrderGUIDStr = TheSQLString
        Else
            GetOrderGUIDStr = XMLGenStart
        End If
        If Not pDoOrderIds Then 'written this way in case we do a combined request there will not be any order ids or status updates

            If frmWebDownLoad.chkOrderFlagIgnore(ThisStoreNdx).Checked Then
            End If
            'Get All orders with a create date starting and ending at specified values
            If Not IsMissing(pCreateDatesAR) Then
                ' Needs at least two elements in pCreateDatesAR; reading index 1 of a one-element
                ' array raises an error, which DoErr1 handles.
                If XMLGenTagsValsAR(XMLGenTagCreateDateStartEn) <> "" Then
                    L2 = L2
                    XMLGenStartDate = pCreateDatesAR(0)
                    XMLGenEndDate = pCreateDatesAR(1)
                End If
            End If
            'Get all orders with a status date starting and ending at specified values
            If Not IsMissing(pStatusUpdateDatesAR) And pDoStatusUpdateDates Then
                L2 = L2


            End If
            TempStr = ""
        Else

            TempStr = ""
            ' A single empty element counts as no IDs (L1 = -1). Otherwise each trimmed, non-blank
            ' ID becomes "<ord:int>ID</ord:int>", so {"1001", " ", "1002"} yields two entries
            ' inside <ord:OrderIDList>.
            Dim ordIDs() As String = pOrderIDAR
            L1 = UBound(ordIDs)
            If L1 = 0 And ordIDs(0) = "" Then L1 = -1

            If L1 > -1 And pDoOrderIds Then
                For L2 = 0 To L1  'Submit a queue of queues
                    ordIDs(L2) = Trim(ordIDs(L2))
                    If ordIDs(L2) <> "" Then TempStr = TempStr & "<ord:int>" & ordIDs(L2) & "</ord:int>" & vbCrLf
                Next
                ' Replacing "%%" with TempStr simply appends the accumulated <ord:int> lines after
                ' the list's opening tag.
                GetOrderGUIDStr = GetOrderGUIDStr & Replace("<ord:OrderIDList>" & vbCrLf & "%%", "%%", TempStr)
                GetOrderGUIDStr = GetOrderGUIDStr & "</ord:OrderIDList>" & vbCrLf
                L2 = L2
            End If

        End If

        If DoAllBol Or pDoStatus Then
        End If
        XMLBuildRequest = GetOrderGUIDStr

        Exit Function

' Error 70 prompts with a retry; any other error gets a CRITICAL prompt. An error after the result
' was cleared returns an empty string.
DoErr1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "XML Soap Build Request" & Ern & " " & Erd
        If Ern = 70 Then 'Make permission denied
            Msg = "Output file is being held by another process. Please free it then hit Yes." & vbCrLf & Msg & vbCrLf & Fn & vbCrLf
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
            If RetB = 6 Then Resume

        Else
            If MyTesting Then Stop : Resume
            DoErrorsNoReturnStd(Msg, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End If
    End Function

    ''' <summary>
    ''' Reallocates the three tag arrays with indexes 0 to XMLGenMaxEn (30), discarding their
    ''' earlier values; it always returns True.
    ''' </summary>
    Public Function XMLGenHouseKeeper() As Boolean
        Dim L1 As Int16
        ReDim XMLGenTagsValsAR(XMLGenMaxEn)
        ReDim XMLGenTagsReqBolAR(XMLGenMaxEn)
        ReDim XMLGenTagsAR(XMLGenMaxEn)
        L1 = 0
        XMLGenHouseKeeper = True
    End Function

    ''' <summary>
    ''' Sends already-assembled XML to the store URL with the same credentials as DoXMLRequest,
    ''' after logging a copy with the account ID, password and developer key masked. The response,
    ''' with a line break after every "&gt;", goes to pOutXMLResponse, and pOutNoMore is set when
    ''' the no-data text appears. Returns False on the listed failure markers or on an error.
    ''' </summary>
    Public Function DoXMLRequestLikeCA(ByVal pXMLRequest As String, ByRef pOutXMLResponse As String, Optional ByVal pNoDataString As String = "", _
        Optional ByRef pOutNoMore As Boolean = False, Optional pSoapAction As String = "") As Boolean
        'Takes pre-assembled XML and sends it and returns a response

        Dim S As String
        Dim Doc As MSXML2.DOMDocument40
        Dim XMLReq As MSXML2.XMLHTTP
        Dim Mypos As Int16
        Dim StartAt As Int16
        Dim EndAt As Int16
        Dim SoapActionStr As String

        XMLReq = New MSXML2.XMLHTTP

        On Error GoTo DoErr1

        Dim SiteUserID As String
        Dim Mystr As String
        Dim NoDataStr As String
        Dim TempStr1 As String
        Dim tempstr2 As String
        Dim PrivBol As Boolean = False
        Dim PasswordMaskedRequest As String
        Dim ModURL As String
        Dim XMLUser As String
        Dim XMLPSW As String

        PasswordMaskedRequest = ""
        TempStr1 = pXMLRequest
        ' Masks only the logged copy, between the first ":accountID" and the next one.
        ' "<a:accountID>123</a:accountID>" logs as "<a:xxxxxxxx:accountID>". The password and
        ' developer key are masked the same way, each only if the previous mask succeeded.
        StartAt = InStr(pXMLRequest, ":accountID")
        If StartAt > 0 Then
            EndAt = InStr(StartAt + 2, pXMLRequest, ":accountID")
            If EndAt > 0 Then
                tempstr2 = Left(pXMLRequest, StartAt) & "xxxxxxxx" & Mid(pXMLRequest, EndAt)
                StartAt = InStr(tempstr2, ":Password")
                TempStr1 = tempstr2
                If StartAt > 0 Then
                    EndAt = InStr(StartAt + 4, tempstr2, ":Password")
                    If EndAt > 0 Then
                        PasswordMaskedRequest = Left(tempstr2, StartAt) & "xxxxxxxx" & Mid(tempstr2, EndAt)
                        TempStr1 = PasswordMaskedRequest
                        StartAt = InStr(PasswordMaskedRequest, ":DeveloperKey")
                        If StartAt > 0 Then
                            EndAt = InStr(StartAt + 4, PasswordMaskedRequest, ":DeveloperKey")
                            If EndAt > 0 Then
                                TempStr1 = Left(PasswordMaskedRequest, StartAt) & "xxxxxxxx" & Mid(PasswordMaskedRequest, EndAt)
                            End If
                        End If
                    End If
                End If
            End If
        End If
        FnDebug("XML Soap DO Request Entered " & vbCrLf & TempStr1, 5, False, True, True, False, False, 100000, 10000000)

        pOutXMLResponse = ""
        ' The no-data marker comes from frmSpecial unless the caller passes its own.
        NoDataStr = frmSpecial.txtXMLNoDataString.Text
        If pNoDataString <> "" Then NoDataStr = pNoDataString
        SiteUserID = DecodePSWD(frmMain.txtPW(ThisStoreNdx).Text)
        XMLUser = SiteUserID
        ModURL = frmMain.txtBaseURL(ThisStoreNdx).Text
        XMLPSW = frmMain.txtCartID(ThisStoreNdx).Text
        ' Same credential order as DoXMLRequest: txtCartID is the user name and the decoded txtPW
        ' is the password.
        XMLReq.open("POST", ModURL, False, XMLPSW, XMLUser)
        XMLReq.setRequestHeader("Content-Type", "text/xml")
        XMLReq.setRequestHeader("Connection", "close")
        If SoapActionStr <> "" Then
            XMLReq.setRequestHeader("SOAPAction", SoapActionStr)
        End If


        Mystr = pXMLRequest
        If Left(Mystr, Len(XMLGenStart)) <> XMLGenStart Then 'Get Rid of bogus carriage return at the start of the header
        End If

        ' CAReplaceKWs fills keywords in the body just before sending, and the exact sent text is
        ' kept in txtSent.
        Mystr = awsChannelAdvisorsStuff.CAReplaceKWs(Mystr)
        txtSent = Mystr
        If Mystr = "" Then Mypos = Mypos
        XMLReq.send(Mystr)
        Mystr = Replace(pXMLRequest, ">", ">" & vbCrLf)
        S = XMLReq.responseText
        If Len(S) < 20000 Then Mypos = Mypos
        ' These markers mean failure: a Failure status, the exact "Bad Request" page, a fault code
        ' followed by a fault string, or status="fail". The line-broken response is still
        ' returned, and the result stays False.
        If InStr(S, "<Status>Failure</Status>") > 0 Or S = "<html><body>Bad Request</body></html>" _
          Or InStr(S, "</faultcode><faultstring>") > 0 Or InStr(S, "status=""fail""") > 0 Then
            Msg = "Failure getting XML Page "
            FnDebug("Web Do, XML " & Msg & vbCrLf & S, 5, False, True, True, False, False, 100000, 10000000)
            S = Replace(S, ">", ">" & vbCrLf)
            pOutXMLResponse = S
            GoTo ExitSub
        End If
        ' A false boolean right before </ResultData> counts as a failed export-state reset and
        ' also returns False.
        If InStr(S, "<boolean>false</boolean></ResultData>") > 0 Then
            Msg = "At least 1 failure to reset the export state occurred "
            FnDebug("Web Do CA export, XML " & Msg & vbCrLf & S, 5, False, True, True, False, False, 100000, 10000000)
            S = Replace(S, ">", ">" & vbCrLf)
            pOutXMLResponse = S
            GoTo ExitSub
        End If
        ' The no-data marker is matched as written and then with its spaces removed, so "No Data"
        ' also matches a response containing "NoData".
        If InStr(S, NoDataStr) > 0 Then
            If Not IsMissing(pOutNoMore) Then pOutNoMore = True
        Else
            If InStr(S, Replace(NoDataStr, " ", "")) > 0 Then 'Different APis write this response differently
                If Not IsMissing(pOutNoMore) Then pOutNoMore = True
            End If
        End If
        ' A line break after every ">" makes each tag start a new line in the stored and returned
        ' response.
        S = Replace(S, ">", ">" & vbCrLf) 'Do Linefeeds
        txtResponseHeaders = XMLReq.getAllResponseHeaders
        txtResponse = S
        pOutXMLResponse = S
        TempStr1 = Replace(NoDataStr, " ", "")
        If PrivBol And MyTesting Then
        End If
' Only the fall-through path reaches this point and sets True; the failure branches jump past it.
ExitsComing:
        DoXMLRequestLikeCA = True
ExitSub:
        Exit Function
' Shows the error and returns False; pOutXMLResponse stays empty if the send had not completed.
DoErr1:

        Ern = Err.Number
        Erd = Err.Description()
        Msg = "Do XML Request Like CA Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        Msg = "Unable to complete function " & vbCrLf & Msg
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function

    ''' <summary>
    ''' Walks the XML block by block, where a block starts at "&lt;tag&gt;" or "&lt;tag " and ends
    ''' at "&lt;/tag&gt;". Inside each block it takes the first value of every name in pFndTagsAR
    ''' and puts it in pTagDataAR at that name's index and the block's row.
    ''' </summary>
    Private Function XMLGenParseTS(ByVal pXML As String, ByVal pFndTagsAR() As String, ByRef pTagDataAR(,) As String, ByRef pXMLGenTagNdx As Int16 _
                                  , Optional ByVal pTransDetTag As String = "invoice") As Boolean
        'Collects the values of the wanted tags for every transaction block into the data array

        Dim X As Int32
        Dim Y As Int32
        Dim iStart As Int32
        Dim oStart As Int32
        Dim iFinish As Int32
        Dim T As String
        Dim S1 As String
        Dim TransStr As String
        ' Searching for "<invoice" followed by ">" or a space keeps longer names such as
        ' "<invoices>" from matching.
        Dim S2 As String = "<" & pTransDetTag
        Dim S3 As String = "</" & pTransDetTag & ">"
        Dim Z1 As Int32
        Dim DetStart As Int32
        Dim Val1 As Int32


        On Error GoTo DoErr1

        Dim ZT As String = "Parse p TS Entered "
        FnDebug(ZT, 5, False, True, True, False, False, 100000, 10000000)

        pXMLGenTagNdx = 0 'First row is a header row

        ' Rows 0 to 200 are available, so at most 201 blocks fit.
        ReDim pTagDataAR(UBound(pFndTagsAR), 200)

        iStart = 1
        S1 = pXML
        While iStart > 0 And iStart < Len(S1)
            oStart = InStr(iStart, S1, S2 & ">")
            If oStart = 0 Then
                oStart = InStr(iStart, S1, S2 & " ")
            End If
            iStart = oStart
            If iStart > 0 Then
                ' A block without a closing tag leaves iFinish at 0. Mid then gets a negative
                ' length and raises an error, which DoErr1 handles.
                iFinish = InStr(iStart, S1, S3)
                T = Mid(S1, iStart, iFinish - iStart + Len(S3))
                TransStr = T
                For X = 0 To UBound(pFndTagsAR)
                    ' Takes the text between the tag's first ">" and its closing tag, so '<id
                    ' type="x">42</id>' gives "42".
                    Val1 = InStr(TransStr, "<" & pFndTagsAR(X))
                    If Val1 > 0 Then
                        Z1 = InStr(Val1, TransStr, ">")
                        If Z1 > 0 Then
                            Val1 = Z1 + 1
                            DetStart = InStr(Val1, TransStr, "</" & pFndTagsAR(X) & ">")
                            If DetStart > 0 Then
                                pTagDataAR(X, pXMLGenTagNdx) = Mid(TransStr, Val1, DetStart - Val1)
                                Y = Y
                            End If
                        End If
                    End If
                Next
                pXMLGenTagNdx = pXMLGenTagNdx + 1
                Y = Y
                ' Resumes inside the closing tag, which is past the block's opening, so the same
                ' block is not found again.
                iStart = iFinish + Len(pTransDetTag)
            End If
        End While
        ' ReDim Preserve can change only the last dimension, so this works only when pFndTagsAR
        ' has upper bound 7, matching the eight XMLGenTSr columns.
        ReDim Preserve pTagDataAR(7, pXMLGenTagNdx)

        XMLGenParseTS = True

        Exit Function


DoErr1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "PARse p TS Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop : Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function

    ''' <summary>
    ''' For each parsed transaction it puts column 0 into the request template in place of
    ''' pTransIDKW, fills keywords, sends it without parsing, and joins the responses into pOutXML.
    ''' Any failed or empty response stops the loop and returns False.
    ''' </summary>
    Private Function XMLGenGetTransFromArray(ByRef pOutXML As Object, ByVal pGetTransactionDetailsRequest As Object, ByVal pTransIDKW As Object, ByVal pURLAction As Object) As Boolean
        'Sends the detail request for every transaction in the array and combines the responses
        Dim X As Int16
        Dim L1 As Int32
        Dim L2 As Int32
        Dim L3 As String
        Dim L4 As String
        Dim L5, L6 As String
        Dim L7 As Int32
        Dim L8 As Int32
        Dim L9 As String

        On Error GoTo DoErr1

        Dim ZT As String = "XML Gen Get Trans From Array Entered "
        FnDebug(ZT, 5, False, True, True, False, False, 100000, 10000000)

        With frmWebDownLoad


            If XMLGenTagNdx < 1 Then
                Msg = "No data in array (XML General)"
                DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                Exit Function
            End If
            ' L5 is the detail template; L6 is reused per row to hold the transaction ID.
            L5 = pGetTransactionDetailsRequest

            L6 = frmMain.txtCartID(ThisStoreNdx).Text
            If L6 <> "" Then L2 = L2
            L1 = 1
            For X = 0 To XMLGenTagNdx - 1
                L6 = XMLGenTagDataAR(0, X)

                ' The Or with 1 makes this condition true for every row, so each transaction is
                ' fetched whatever its type.
                If (1 Or XMLGenTagDataAR(1, X) = "Payment") Then
                    L3 = Replace(L5, pTransIDKW, L6)
                    L3 = XMLGenReplaceKW(L3)
                    ' X goes in as pIDOut and ZT as pOutReason. A False result returns at once, so
                    ' responses gathered so far are not passed on.
                    If Not DoXMLRequest(L3, L4, pURLAction, "", False, X, ZT) Then Exit Function
                    L3 = L4 'Doing the string S as the return primary seems to work
                    L7 = Len(L3)
                    ' Position of the first ">", used to skip the leading declaration of every
                    ' response after the first.
                    L8 = InStr(L1, L3, ">")
                    If L7 = 0 Or L8 = 0 Then
                        Msg = "Improper XML request "
                        DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                        Exit Function
                    End If
                    ' Each response loses its last character. The first is kept whole; later ones
                    ' are appended from just after their first ">", so for "<?xml ...?>" CRLF
                    ' "<r>…" only the CRLF "<r>…" part is added.
                    If X = 0 Then
                        L9 = Left(L3, L7 - 1)
                    Else
                        L3 = Left(L3, L7 - 1)
                        L9 = L9 & Mid(L3, L8 + 1)
                    End If
                    .lblMsg.Text = "XML Gen Order Cnt=" & X & " out of " & XMLGenTagNdx
                    .lblMsg.Refresh()
                End If
            Next
            L2 = L2
            pOutXML = L9
        End With
        ' In testing the joined text is wrapped in one root element and written to XMLGenDet.xml.
        If MyTesting Then
            ZT = "<XMLGenDet>" & vbCrLf & L9 & "</XMLGenDet>"
            XMLDeb(ZT, False, "", "", "XMLGenDet.xml")
        End If

        ZT = "XML Gen Get Trans From Array Exit "
        FnDebug(ZT, 5, False, True, True, False, False, 100000, 10000000)
        XMLGenGetTransFromArray = True

        Exit Function
DoErr1:
        Ern = Err.Number
        Erd = Err.Description()
        Msg = "XML Gen Get Trans From Array Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop : Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function

    ''' <summary>
    ''' Gets the text from the file pFFn when given, or from pXML, and removes line breaks and tabs.
    ''' It cuts the text into pTranTag blocks and lets XMLGenDoCombined flatten each into one or
    ''' more rows, then writes a header line of tag paths and one tab-delimited line per row.
    ''' Returns True when the file was written.
    ''' </summary>
    Private Function XMLGenProcessCombined(ByVal pXML As Object, Optional ByVal pFFn As Object = "", Optional ByVal pTranTag As Object = "invoice") As Object

        Dim X As Int32
        Dim Y As Int32
        Dim S As String
        Dim S2 As String
        Dim iStart As Int32

        On Error GoTo DoErr1

        Dim ZTT As String = "XML Gen Process Combined Entry "
        FnDebug(ZTT, 5, False, True, True, False, False, 100000, 10000000)

        XMLGenDetTagHdrNdx = 0
        TagRows = 0

        ' Starts with 101 columns and 201 rows; the tag helpers grow it as needed.
        ReDim XMLGenDetTagDataAR(100, 200)
        S2 = pFFn
        If S2 <> "" Then
            If MyTesting Then
            End If

            ' File number 1 is read line by line, with CRLF put back between lines.
            FileOpen(1, S2, OpenMode.Input)
            S = ""
            Do While Not EOF(1)
                S2 = LineInput(1)
                S = S & S2 & vbCrLf
            Loop
            FileClose(1)
        Else
            S = pXML
        End If

        ' Removing breaks and tabs keeps tag searches contiguous and keeps tabs out of values,
        ' because tab is the output delimiter.
        S = Replace(Replace(Replace(Replace(S, vbCrLf, ""), vbCr, ""), vbLf, ""), vbTab, "")

        XMLGenDetTagHdrNdx = 0


        ' Header paths restart from empty for this run. XMLGenTagDataAR is also reallocated here,
        ' clearing the values that XMLGenParseTS extracted.
        ReDim XMLGenDetTagHdrAR(200)
        ReDim XMLGenTagDataAR(200, 200)
        Dim iFinish As Integer
        Dim oStart As Integer
        iStart = 1
        While iStart > 0 And iStart <= Len(S)
            ' Same block rule as XMLGenParseTS: "<invoice>" or "<invoice " with attributes.
            oStart = InStr(iStart, S, "<" & pTranTag & ">")
            If oStart = 0 Then
                oStart = InStr(iStart, S, "<" & pTranTag & " ")
            End If
            iStart = oStart
            If iStart > 0 Then
                If iStart = 0 Then Exit Function
                iFinish = InStr(iStart, S, "</" & pTranTag & ">")
                ' A missing closing tag ends the function without writing the file, and no True
                ' result is set.
                If iFinish = 0 Then Exit Function
                ' The extra 3 characters cover "</" and ">", so for "invoice" the closing tag adds
                ' 10 characters.
                S2 = Mid(S, iStart, iFinish - iStart + Len(pTranTag) + 3)
                ' TagRows is passed ByRef because a repeating group inside a block can start
                ' further rows; the line after moves to a fresh row for the next block.
                XMLGenDoCombined(S2, TagRows)
                TagRows = TagRows + 1

                iStart = iFinish
            End If
        End While
        ' Trims the row dimension to TagRows, keeping the existing column count.
        ReDim Preserve XMLGenDetTagDataAR(UBound(XMLGenDetTagDataAR), TagRows)
        S = frmMain.txtStoreName(ThisStoreNdx).Text
        Dim TypeStr As String = ""
        ' The store name is used when it is set. Otherwise the store combo text is used, with a
        ' date-time suffix when that setting is checked and not testing.
        If Not MyTesting And frmSettings.chkPutDateTimeInFileName.Checked Then TypeStr = "_" & GetDateTimeString(Nothing, Nothing, Nothing, Nothing)
        If S = "" Then S = frmMain.cboStoreCurrent.Text & TypeStr

        FileToImport = Pth & "LorveTorDownload" & S & ".tdt"

        ' File number 102 is opened for output, replacing any existing file of that name.
        FileOpen(102, FileToImport, OpenMode.Output)
        S = ""
        For X = 0 To XMLGenDetTagHdrNdx - 1
            S = S & XMLGenDetTagHdrAR(X) & vbTab
        Next
        ' The header line is written only when at least one header path is non-empty.
        If S <> "" And Join(XMLGenDetTagHdrAR, "") <> "" Then PrintLine(102, S)

        For Y = 0 To TagRows - 1
            S = ""
            For X = 0 To XMLGenDetTagHdrNdx - 1
                S = S & XMLGenDetTagDataAR(X, Y) & vbTab
            Next
            ' A row is dropped when its first ten columns are empty.
            If S <> "" And Left(S, XMLGenTagDetailLevEn) <> vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab Then
                PrintLine(102, S)
            Else
                X = X
            End If
        Next
        FileClose(102)
        frmMain.lblMsg.Text = "Complete Last date=" & XMLGenDetLastDateTime & ", Rows=" & TagRows & ", File=" & FileToImport
        frmWebDownLoad.lblMsg.Text = frmMain.lblMsg.Text

        ZTT = "XML Gen Process Combined Exit "
        FnDebug(ZTT, 5, False, True, True, False, False, 100000, 10000000)
        XMLGenProcessCombined = True
        Exit Function

DoErr1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "XMLGen Processed Combined Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function

    ''' <summary>
    ''' Scans one transaction block tag by tag, keeping the current nesting path in WrkDataGroup
    ''' with depth XD. Each value goes into the column for its colon-joined path at row pTagRows.
    ''' When a path's column falls below LastTagNdx, TagAdd2FN starts a new row that copies the
    ''' previous one. It also tracks the latest PaymentDateStr.
    ''' </summary>
    Private Function XMLGenDoCombined(ByVal pXML As Object, ByRef pTagRows As Object) As Boolean
        'do a headerdata 

        Dim X As Int32
        Dim Y As Int32
        Dim S As String
        Dim S2 As String
        Dim DateStr As String
        Dim TempStr As String
        Dim WrkSStart As Int32 'String context start for the rest of that row
        Dim WrkSwhole_row As Int32

        Dim IOpener As Int32
        Dim ICloser As Int32
        Dim WrkStagOpener As Int32
        Dim WrkSCloser As Int32
        Dim TagNext As Int32
        Dim TagNextOpen As Int32
        Dim WrkSTag As String
        Dim WrkDataGroup As String()
        Dim XD As Int16
        Dim LastTagNdx As Int16

        On Error GoTo DoErr1

        Dim ZTT As String = "XML Gen Do Combined Entry "
        FnDebug(ZTT, 5, False, True, True, False, False, 100000, 10000000)
        WhereAT = "XMLGDC, Entry "

        S = pXML
        ' Reset per block, so after a run it holds the latest payment date of the last block only.
        XMLGenDetLastDateTime = "1900-01-01 00:00"
        ThisXMLGenDetTagNdx = -939
        XD = 0
        ' Path stack for indexes 0 to 10; TagAdd2FN grows it for deeper nesting.
        ReDim WrkDataGroup(XMLGenTagCreateDateStartEn - 1)
        WrkSStart = 1 'String context start for the rest of that row
        While WrkSStart > 0 And WrkSStart < Len(S)
            WhereAT = "XMLGDC, do, iStart=" & WrkSStart & ", len=" & Len(S)
            ' The closing tag of the element just read (an empty one, "<x></x>") is skipped by
            ' jumping to the next "<" after it. Any other closing tag is read below and pops its
            ' parent from the path.
            WrkSStart = InStr(WrkSStart, S, "<")
            If Mid(S, WrkSStart + 1, 1) = "/" And Mid(S, WrkSStart + 2, Len(TempStr) + 1) = TempStr & ">" Then
                WrkSStart = InStr(WrkSStart + 2, S, "<")
            End If
            IOpener = 0
            WrkSwhole_row = 0
            ThisXMLGenDetTagNdx = -3334
            If WrkSStart > 0 Then
                WhereAT = "XMLGDC, do, iStart > 0  iStart=" & WrkSStart & ", len=" & Len(S)
                ' The tag name ends at the first space or ">", whichever comes first, so '<line
                ' id="2">' gives "line".
                WrkStagOpener = InStr(WrkSStart, S, " ") 'need to catch the end of the tag name
                WrkSCloser = InStr(WrkSStart, S, ">")
                ICloser = WrkSCloser - 1
                If WrkStagOpener > WrkSCloser Or WrkStagOpener = 0 Then WrkStagOpener = WrkSCloser
                Y = WrkSCloser
                ' A "<" with no later ">" ends the scan, returning False.
                If WrkSCloser = 0 Then Exit Function
                X = WrkSCloser
                WrkSTag = Trim(Mid(S, WrkSStart + 1, WrkStagOpener - WrkSStart - 1))
                If Left(WrkSTag, 1) = "/" Then WrkSTag = Mid(WrkSTag, 2)
                If InStr(WrkSTag, ">") > 0 Or InStr(WrkSTag, "<") > 0 Then X = X
                TempStr = WrkSTag
                TagNext = InStr(WrkSCloser, S, "<" & WrkSTag)
                TagNextOpen = 0
                If TagNext > 0 Then TagNextOpen = InStr(WrkSCloser, S, "<" & WrkSTag & ">")
                If TagNextOpen = 0 Then TagNextOpen = WrkSCloser + Len(S) + 3
                ' The character before ">" is "/" only for a self-closing tag such as "<x/>"; the
                ' other branch handles every other tag.
                If Mid(S, ICloser, 1) <> "/" Then
                    ' The value is the trimmed text between ">" and the next "<", with %20 turned
                    ' into spaces, so "<amount>12.50</amount>" gives "12.50".
                    WrkSwhole_row = InStr(WrkSCloser, S, "<") 'First the end of the value which precedes the next less then, which could be the beginning of the next open tag
                    If WrkSwhole_row = 0 Then WrkSwhole_row = Len(S) + 1

                    S2 = Mid(S, WrkSCloser + 1, WrkSwhole_row - WrkSCloser - 1)
                    S2 = Trim(S2)

                    S2 = Replace(S2, "%20", " ")
                    If S2 = "GetTransactionDetailsResponse" Then X = X
                    ThisXMLGenDetTagNdx = -321

                    ' For a value: push the tag onto the path (which may start a new row), find or
                    ' add its column, grow the array if needed, store the value, then pop the
                    ' path.
                    If S2 <> "" Then
                        TagAdd2FN(XD, WrkDataGroup, TempStr, WrkSTag, pTagRows, LastTagNdx)
                        TagAdd2Array(WrkDataGroup, WrkSTag, pTagRows)
                        If ThisXMLGenDetTagNdx > UBound(XMLGenDetTagDataAR) Then TagRedim1()
                        ' Adds 200 rows whenever the row index passes the current bound.
                        If pTagRows > UBound(XMLGenDetTagDataAR, 2) Then
                            WhereAT = "XMLGDC, do, ReDim Preserve XMLGenDetTagDataAR"
                            ReDim Preserve XMLGenDetTagDataAR(UBound(XMLGenDetTagDataAR), pTagRows + 200)
                        End If

                        XMLGenDetTagDataAR(ThisXMLGenDetTagNdx, pTagRows) = S2

                        TabFNRemove(XD, WrkDataGroup, WrkSTag)
                        ' Next scan starts right after the closing tag: the "<" position plus the
                        ' name length plus 3, which is 9 characters for "</amount>".
                        IOpener = WrkSwhole_row + Len(TempStr) + 3
                    Else
                        ' Empty value: a closing tag pops one level, an immediately closed
                        ' "<x></x>" adds a column with a blank value, and a container tag is only
                        ' pushed.
                        WrkSwhole_row = 0
                        If Mid(S, WrkSStart + 1, 1) = "/" Then
                            TabFNRemove(XD, WrkDataGroup, WrkSTag)
                        Else
                            'If the character before the '>' is a '/', the tag closes itself
                            If Mid(S, WrkSCloser - 1, 1) = "/" Then
                                TagAdd2FN(XD, WrkDataGroup, TempStr, WrkSTag, pTagRows, LastTagNdx)
                                TagAdd2Array(WrkDataGroup, WrkSTag, pTagRows)
                                TabFNRemove(XD, WrkDataGroup, WrkSTag)
                                X = X 'Self closing
                            Else
                                'If the tag is closed, it is an external tag and a txt tag 
                                If Mid(S, WrkSCloser + 1, 2) = "</" Then
                                    TagAdd2FN(XD, WrkDataGroup, TempStr, WrkSTag, pTagRows, LastTagNdx)
                                    TagAdd2Array(WrkDataGroup, WrkSTag, pTagRows)
                                    TabFNRemove(XD, WrkDataGroup, WrkSTag)
                                Else
                                    ' A container stays on the path until its closing tag pops it,
                                    ' so its children get paths such as "invoice:lines:line".
                                    TagAdd2FN(XD, WrkDataGroup, TempStr, WrkSTag, pTagRows, LastTagNdx)
                                End If
                            End If
                        End If
                        ' When a column was matched, a blank is stored for it in the current row.
                        If ThisXMLGenDetTagNdx > -1 Then
                            If ThisXMLGenDetTagNdx > UBound(XMLGenDetTagDataAR) Then TagRedim1()

                            XMLGenDetTagDataAR(ThisXMLGenDetTagNdx, pTagRows) = ""
                        End If
                    End If
                    ' A trailing Z is dropped and the T becomes a space, so "yyyy-mm-ddThh:mm:ssZ"
                    ' becomes "yyyy-mm-dd hh:mm:ss" and IsDate can read it.
                    DateStr = S2
                    If Right(DateStr, 1) = "Z" Then DateStr = Left(DateStr, Len(DateStr) - 1)
                    DateStr = Replace(DateStr, "T", " ")
                    ' Compares against the bare tag name, not the full path, and keeps only values
                    ' later than the one held.
                    If TempStr = "PaymentDateStr" And IsDate(DateStr) Then
                        Dim ZPL As Date : ZPL = DateStr
                        If ZPL > XMLGenDetLastDateTime Then
                            XMLGenDetLastDateTime = ZPL
                        Else
                            X = X
                        End If
                    End If
                Else ' Need to redesign this branch of logic.

                End If
                ' By default the scan moves past ">"; after a value it moves past the closing tag;
                ' IOpener overrides both.
                X = WrkSCloser
                If WrkSwhole_row > 0 And WrkSwhole_row > WrkSCloser Then
                    Y = WrkSwhole_row + Len(TempStr) + 3
                    X = Y
                End If
                If IOpener > 0 Then X = IOpener
                WrkSStart = X
                X = X
                ' Remembers the last column written so that TagAdd2FN can detect a return to an
                ' earlier column, which means a repeating group.
                If ThisXMLGenDetTagNdx > -1 Then LastTagNdx = ThisXMLGenDetTagNdx
            End If
        End While
        If MyTesting Then
            If InStr(pXML, "Ravensdale") > 0 Then
                S = pXML
                XMLDeb(S, True, "", "", "XMLGenResp2.wdp")
                pXML = S
                X = X
            End If
        End If

        XMLGenDoCombined = True
        Exit Function

' Logs the whole block and the row count before prompting; the result stays False.
DoErr1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "XML Gen Do Combined XMLGen Do Request Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        FnDebug("XML=" & pXML, 5, False, True, True, False, False, 100000, 10000000)
        FnDebug("pTagRows=" & pTagRows, 5, False, True, True, False, False, 100000, 10000000)
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function


    ''' <summary>
    ''' Pushes TagOrigNm at depth TagFNLevel and rebuilds Tag as the colon-joined path. If that
    ''' path's column is lower than iLastTagNdx, it opens row pTagRows+1 as a copy of the previous
    ''' row. With columns invoice:id = 0 and line:amount = 5, a second line's path at column 3
    ''' starts a new row that keeps the id.
    ''' </summary>
    Private Function TagAdd2FN(ByRef TagFNLevel As Int16, ByRef TagFNAR() As String, ByRef TagOrigNm As String, ByRef Tag As String, ByRef pTagRows As Int16, ByVal iLastTagNdx As Int16) As Boolean
        ' this routine tracks the nesting of the tags and builds the column name of the current tag
        Dim Y As Int16 = 0

        WhereAT = "XMLGDC, TagAdd2FN"
        ' Grows the stack to 10 beyond the required depth.
        If TagFNLevel > UBound(TagFNAR) Then ReDim Preserve TagFNAR(TagFNLevel + XMLGenTagDetailLevEn)
        TagFNAR(TagFNLevel) = TagOrigNm
        TagFNLevel = TagFNLevel + 1
        ' Join puts spaces between names and Trim drops the blanks left by unused trailing slots,
        ' so {"invoice", "lines", "", ""} becomes "invoice:lines".
        Tag = Trim(Join(TagFNAR))
        Tag = Replace(Tag, " ", ":")
        ' Sets ThisXMLGenDetTagNdx to the path's column, or to a negative value when the path has
        ' no column yet.
        TagGetNdx(Tag)

        If ThisXMLGenDetTagNdx > -1 Then
            If ThisXMLGenDetTagNdx < iLastTagNdx Then
                pTagRows = pTagRows + 1
                ' Adds 10 rows when the new row passes the bound, then copies every column from
                ' the previous row.
                If pTagRows > UBound(XMLGenDetTagDataAR, 2) Then ReDim Preserve XMLGenDetTagDataAR(UBound(XMLGenDetTagDataAR), pTagRows + XMLGenTagDetailLevEn)
                For Y = 0 To UBound(XMLGenDetTagDataAR)
                    XMLGenDetTagDataAR(Y, pTagRows) = XMLGenDetTagDataAR(Y, pTagRows - 1)
                Next
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Pops the top path level and rebuilds Tag from what remains. It needs TagFNLevel of at least
    ''' 1; at 0 the index would be -1 and raise an error in the caller's handler.
    ''' </summary>
    Private Function TabFNRemove(ByRef TagFNLevel As Int16, ByRef TagFNar() As String, ByRef Tag As String) As Boolean
        Dim Count As Int16 = 0
        Dim WhereAt1 As String = "" '  This can just delete the last filename, only one outstanding close tag
        Dim Total As String = ""
        Dim Line As String = ""
        Dim TagGrp As String = ""
        Dim TagC As String = ""
        Dim TagNm As String = ""

        WhereAT = "FB GTDDD, TabFNRemove "

        TagFNLevel = TagFNLevel - 1
        TagNm = TagFNar(TagFNLevel)
        TagFNar(TagFNLevel) = ""

        ' At depth 0 the stack is shrunk back to one element.
        If TagFNLevel > 0 Then
        Else
            ReDim TagFNar(0)
        End If
        Tag = Trim(Join(TagFNar))
        Tag = Replace(Tag, " ", ":")
        Return True
    End Function

    ''' <summary>
    ''' Linear search of the used header paths for an exact match. The result goes into
    ''' ThisXMLGenDetTagNdx, or -8181 when nothing matches.
    ''' </summary>
    Private Function TagGetNdx(ByVal Tag As String) As Boolean
        Dim X As Int16 = 0
        WhereAT = "XMLGDC, TagGetNdx"
        ThisXMLGenDetTagNdx = -8181
        For X = 0 To XMLGenDetTagHdrNdx - 1
            If Tag = XMLGenDetTagHdrAR(X) Then
                ThisXMLGenDetTagNdx = X
                Exit For
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Makes sure the current path has a column. A path not yet in XMLGenDetTagHdrAR is appended as
    ''' a new header, and ThisXMLGenDetTagNdx points at it.
    ''' </summary>
    Private Function TagAdd2Array(ByRef TagFNar() As String, ByVal Tag As String, ByVal pTagRows As Int16) As Boolean
        WhereAT = "FB GTDDD, Tag Add 2 Array "
        'Find the slot it is in
        'If the slot doesn't exist walk up the fn array and add the chars
        If ThisXMLGenDetTagNdx < 0 Then
            TagGetNdx(Tag)

        End If
        If ThisXMLGenDetTagNdx < 0 Then 'setup a new header line
            ' The header name is rebuilt from the path stack, so it is the full colon path, not
            ' just the last tag name.
            Tag = Trim(Join(TagFNar))
            Tag = Replace(Tag, " ", ":")
            If XMLGenDetTagHdrNdx > UBound(XMLGenDetTagHdrAR) Then
                ReDim Preserve XMLGenDetTagHdrAR(XMLGenDetTagHdrNdx + XMLGenTagDetailLevEn)
                ReDim Preserve XMLGenDetTagDataAR(XMLGenDetTagHdrNdx + XMLGenTagDetailLevEn, pTagRows)
            End If
            XMLGenDetTagHdrAR(XMLGenDetTagHdrNdx) = Tag
            ThisXMLGenDetTagNdx = XMLGenDetTagHdrNdx
            XMLGenDetTagHdrNdx = XMLGenDetTagHdrNdx + 1

        Else
        End If

        Return True
    End Function
    ''' <summary>
    ''' Copies the data into a larger array: columns up to the current column plus 100 and rows plus
    ''' 200. At column 101 with 201 rows, the new array spans columns 0 to 201 and rows 0 to 400.
    ''' </summary>
    Private Function TagRedim1() As Boolean
        Dim X As Int32
        Dim Y As Int32
        s2AR = XMLGenDetTagDataAR
        ReDim XMLGenDetTagDataAR(ThisXMLGenDetTagNdx + 100, UBound(XMLGenDetTagDataAR, 2) + 200)
        For X = 0 To UBound(s2AR)
            For Y = 0 To UBound(s2AR, 2)
                XMLGenDetTagDataAR(X, Y) = s2AR(X, Y)
            Next
        Next
        Return True

    End Function

    ''' <summary>
    ''' Replaces the six %…% keywords, then, when pRemoveBlankTags is set, removes every empty
    ''' element. After each removal the search restarts from the start, so
    ''' "&lt;a&gt;&lt;b&gt;&lt;/b&gt;&lt;/a&gt;" first loses "&lt;b&gt;&lt;/b&gt;" and then the
    ''' resulting "&lt;a&gt;&lt;/a&gt;".
    ''' </summary>
    Public Function XMLGenReplaceKW(ByVal pS As String, Optional ByVal pRemoveBlankTags As Boolean = True, Optional ByVal pPageNo As String = "") As String

        Dim X, L10, L11, L12 As Int32
        Dim AR1, S2, TempTag, PreBlankTag, PostBlankTag, TagName As String
        Dim Y As Int32
        Dim PageNo As String
        ' An explicit page number wins; otherwise XMLGenPageNo is used, and "1" when both are
        ' blank.
        If pPageNo <> "" Then
            PageNo = pPageNo
        Else
            PageNo = XMLGenPageNo
        End If
        If PageNo = "" Then PageNo = "1"
        ' Writes the default back to the public XMLGenPageSize, so later calls see "9999" too.
        If XMLGenPageSize = "" Then XMLGenPageSize = "9999"
        XMLGenReplaceKW = Replace(Replace(Replace(Replace(Replace(Replace(pS, "%custid%", TheName) _
                     , "%createDateTimeBegin%", XMLGenStartDate) _
                    , "%createDateTimeEnd%", XMLGenEndDate) _
                 , "%pageNo%", PageNo) _
                 , "%pageSize%", XMLGenPageSize) _
                , StatusKW, XMLGenStatus)
        Y = 1
        ' Each "></" after an opening tag marks an empty element. The scan walks back to its "<"
        ' and forward to the closing ">", and removes that whole span, attributes included; a
        ' closing tag followed by another ("</a></b>") is no empty element and is passed over.
        While pRemoveBlankTags And (Y <> 0 And Y < Len(XMLGenReplaceKW))
            Y = InStr(Y, XMLGenReplaceKW, "></")
            If Y > 0 Then
                L11 = Y
                For L10 = L11 To 1 Step -1
                    If Mid(XMLGenReplaceKW, L10, 1) = "<" Then Exit For
                Next
                If L10 > 1 AndAlso Mid(XMLGenReplaceKW, L10 + 1, 1) <> "/" Then
                    L12 = InStr(Y + 2, XMLGenReplaceKW, ">")
                    If L12 > 0 Then
                        TempTag = Mid(XMLGenReplaceKW, L10, L12 - L10 + 1)
                        XMLGenReplaceKW = Left(XMLGenReplaceKW, L10 - 1) & Mid(XMLGenReplaceKW, L12 + 1)
                    End If
                    Y = 1
                Else
                    Y = Y + 1
                End If
            End If
        End While

        '    Get Rid of any tags that are between and <> such as <></ and <CR></Cr> do this on original form of the text
    End Function

    ''' <summary>
    ''' Same replacement and blank-element removal as XMLGenReplaceKW, but the page number always
    ''' comes from XMLGenPageNo, which is set to "1" when blank.
    ''' </summary>
    Public Function XMLGenReplaceKWOld(ByVal pS As String, Optional ByVal pRemoveBlankTags As Boolean = True) As String

        If XMLGenPageNo = "" Then XMLGenPageNo = "1"
        If XMLGenPageSize = "" Then XMLGenPageSize = "9999"

        Dim X, L10, L11, L12 As Int32
        XMLGenReplaceKWOld = Replace(Replace(Replace(Replace(Replace(Replace(pS, "%custid%", TheName) _
                                  , "%createDateTimeBegin%", XMLGenStartDate) _
                                  , "%createDateTimeEnd%", XMLGenEndDate) _
                                  , "%pageNo%", XMLGenPageNo) _
                                  , "%pageSize%", XMLGenPageSize) _
                                 , StatusKW, XMLGenStatus)
        Dim AR1, S2, TempTag, PreBlankTag, PostBlankTag, TagName As String
        Dim Y As Int32

        Y = 1
        While pRemoveBlankTags And (Y <> 0 And Y < Len(XMLGenReplaceKWOld))
            Y = InStr(Y, XMLGenReplaceKWOld, "></")
            If Y > 0 Then
                L11 = Y
                For L10 = L11 To 1 Step -1
                    If Mid(XMLGenReplaceKWOld, L10, 1) = "<" Then Exit For
                Next
                If L10 > 1 Then
                    L12 = InStr(Y + 2, XMLGenReplaceKWOld, ">")
                    If L12 > 0 Then
                        TempTag = Mid(XMLGenReplaceKWOld, L10, L12 - L10 + 1)
                        XMLGenReplaceKWOld = Left(XMLGenReplaceKWOld, L10 - 1) & Mid(XMLGenReplaceKWOld, L12 + 1)
                    End If

                End If
                Y = 1
            End If
        End While

        '    Get Rid of any tags that are between and <> such as <></ and <CR></Cr> do this on original form of the text
    End Function

    ''' <summary>
    ''' POSTs pRequest to pURL with HttpWebRequest and returns the response body. With pTestResults
    ''' it also reads the first ErrorCode and Description elements into the out parameters and shows
    ''' a non-zero code on FormMain. Errors are reported through pOutReason.
    ''' </summary>
    Public Function NewHTTPCode(ByVal pRequest As String _
                    , Optional ByVal pURL As String = "http://dev.postservice.example/post/post_responder_v2.php" _
                    , Optional ByRef pOutErrorCode As Int32 = 0, Optional ByRef pOutDesc As String = "" _
                    , Optional pTestResults As Boolean = False _
                    , Optional ByRef pOutReason As String = "") As String

        Dim Result As String = ""
        On Error GoTo DoErr1
        Dim TheURL As String = ""
        If pURL <> "" Then TheURL = pURL
        Dim DataString As String = ""
        Dim WResp As String
        pOutReason = ""
        pOutErrorCode = 0
        pOutDesc = ""
        If pRequest <> "" Then DataString = pRequest
        ' HttpWebRequest.Create returns a WebRequest, which is narrowed to HttpWebRequest by the
        ' implicit conversion.
        Dim request As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create(TheURL)
        request.Method = "POST"
        request.ContentLength = DataString.Length
        Dim writer As System.IO.StreamWriter = New System.IO.StreamWriter(request.GetRequestStream)
        writer.Write(DataString)
        writer.Flush()
        writer.Close()
        Console.WriteLine("Posting to: " & TheURL)
        ' GetResponse throws on HTTP error statuses, which sends control to DoErr1 with Result
        ' still empty.
        Dim resp As System.Net.WebResponse = request.GetResponse()
        Dim httpResponse As System.Net.HttpWebResponse = CType(resp, System.Net.HttpWebResponse)
        Dim reader As System.IO.StreamReader = New System.IO.StreamReader(httpResponse.GetResponseStream)
        WResp = reader.ReadToEnd()
        reader.Close()
        httpResponse.Close()


        ' Result is set before the XML test, so a later parse error still returns the body, with
        ' pOutReason filled.
        Result = WResp


        Dim testresponse As New System.Xml.XmlDocument
        Dim el As System.Xml.XmlElement
        If pTestResults Then
            testresponse.LoadXml(WResp)
            ' A missing ErrorCode element or a non-numeric value throws and is handled by DoErr1.
            Dim errcode As Int32 = Convert.ToInt32(testresponse.GetElementsByTagName("ErrorCode")(0).InnerText)
            Dim Desc As String = testresponse.GetElementsByTagName("Description")(0).InnerText
            pOutErrorCode = errcode
            pOutDesc = Desc
            ' A zero code is success and changes nothing on screen.
            If errcode = 0 Then
            Else
                FormMain.lblMsg.Text = "Failed " & errcode & " " & Desc
            End If
        End If
exitFunc:
        NewHTTPCode = Result
        Exit Function
' The error is described in pOutReason rather than by a prompt, and the function returns whatever
' Result held.
DoErr1:

        Ern = Err.Number
        Erd = Err.Description()
        pOutReason = "New HTTP Code Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        Resume exitFunc

    End Function

End Module
