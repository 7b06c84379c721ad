Partial Module awsChannelAdvisorsStuff


    ''' <summary>
    ''' Returns True when pages were downloaded and converted, or when the user chose to continue
    ''' after a partial download. Reasons for failure are added to pOutReason. A retB value of 2 is
    ''' treated everywhere as a user request to stop and jumps to DoneNow.
    ''' </summary>
    Function ChannelAdvisorsSOAPProcessing(Optional ByRef pOutReason As String = "") As Boolean
        ' All runtime errors go to ErrHand, which can retry the failing statement, skip it or
        ' leave through DoneNow.
        On Error GoTo ErrHand
        Dim RetBool As Boolean
        Dim s As String
        Dim S1 As String
        Dim i As Short
        Dim j As Short
        Dim k As Short
        Dim kk As Short
        Dim m As Short
        Dim S2 As String
        Dim sFile As String
        Dim FN As Short
        Dim Ndx As Short
        Dim Ndx1 As Short
        Dim KillLoop As Boolean
        Dim FileControlCard As String
        Dim PageCnt As Short
        Dim retriedCnt As Short
        Dim varCA As Object
        Dim TotalOrders As Short
        Dim dOutput As Boolean
        Dim S3 As String
        Dim S4 As String
        Dim UseCAWhereDates As Boolean
        Dim FileNdx As Short = 1
        Dim FromDate As Date
        Dim ItemNums() As String
        Dim PageNum As String
        Dim EnvelopeEnd As String
        Dim FileToImportN0 As String

        RetBool = False
        ' The current visibility is saved first so the other form can be set back to it after
        ' frmWebDownLoad is forced visible.
        Dim FormVis = frmWebDownLoad.Visible
        If FormSpecial.chkMakeVisibleDTPBug.Checked Then
            frmWebDownLoad.Visible = True
            FormWebDownload.Visible = FormVis
        End If
        ' The status flags start False on every call, so the request builder and the failure
        ' branches below always run in invoice/date mode unless later code changes them.
        CADoingStatuesUpdateDate = False
        CADoingStatus = False
        UseCAWhereDates = False
        ReDim CADatesAR(0)

        ReDim ItemNums(0)

        ' A blank password triggers the housekeeper call with code -4; the account ID check runs
        ' after it.
        If CApswd = "" Then
            ChannelAdvisorHouseKeeper(-4, Nothing)
        End If

        CAExportState = CAExportStateNotExported

        If CAAccnt = "" Then
            ' Adds the store index and its auth code in front of any earlier reason, keeping that
            ' text after a line break.
            pOutReason = "No Account ID " & ThisStoreNdx & " code=" & FormMain.txtAuthCode(ThisStoreNdx).Text & x & pOutReason
            GoTo DoneNow
        End If

        'here we figure which skus to bring down For the store
        ReDim SKUsAll4StoreAR(SKUsAllAR.GetLength(1))
        ' Copies only this store's used SKU slots. For example, if SKUsAllNdxAR(2) = 3, slots 0 to
        ' 2 of row 2 are copied and the rest of SKUsAll4StoreAR stays empty.
        For i = 0 To SKUsAllNdxAR(ThisStoreNdx) - 1
            SKUsAll4StoreAR(i) = SKUsAllAR(ThisStoreNdx, i)
        Next
        'done obtaining which SKUs

        With frmWebDownLoad
            Dim inOrderTest As Boolean
            inOrderTest = False
            CartDownloadType = "XS" 'eXtended Soap
            TheFFN = ProdPath & "CAReport.csv"
            ' The filter result and retB decide together whether to abort. A failed filter with
            ' any retB other than 2 still goes on.
            varCA = GetParmFilters(UseCAWhereDates, inOrderTest, FN, FileNdx, FromDate, pOutReason)
            If Not varCA Then
                If retB = 2 Then GoTo DoneNow
            End If
            If inOrderTest = True Then
                If TheFFN = "" Then TheFFN = "CAReport.csv"
                ' A report name with no backslash is taken as relative. "CAReport.csv" becomes
                ' ProdPath & "CAReport.csv", while "C:\r\x.csv" is used as given.
                sAR = Split(TheFFN, "\")
                sarCnt = UBound(sAR)
                If (sarCnt < 1) Then
                    TheFFN = ProdPath & TheFFN
                End If
                varCA = CAGetInvoiceNosFromReport(TheFFN, "Invoice #")
                If Not varCA Then
                    GoTo DoneNow
                End If
            End If
            dOutput = False
            FileControlCard = ""
            ' FN is the list file: each page file path is written to it as one line, and its full
            ' path is also kept in FileNamesFFn.
            FN = FreeFile()
            KillLoop = False
            TotalOrders = 1
            TheFN = "LorveTor" & frmMain.cboStoreCurrent.Text & "FileNames.dat"
            TheFFN = DataPath & TheFN
            FileNamesFFn = TheFFN
            PageCnt = 0
            ' The record limit doubles as the batch size for invoice numbers. A blank or zero
            ' limit uses UBound(CAInvoiceNoAR), which puts the whole list in one batch.
            Ndx1 = Val(.txtLimitRecords(ThisStoreNdx).Text)
            If Ndx1 = 0 Then Ndx1 = UBound(CAInvoiceNoAR)
            Ndx = 0
            S3 = "Channel Advisors SOAP Processing pages =  " & CAInvoiceNoCnt
            fnDebug(S3, 5, False, True, True, False, False, 100000, 10000000)

            FileOpen(FN, TheFFN, OpenMode.Output)
            ' Set True so that if the Do loop never runs (CAInvoiceNoCnt = 0), control falls to
            ' the error-reporting branch instead of conversion.
            dOutput = True
            ' Each pass handles one batch of item numbers. Without a range option Ndx moves by one
            ' per pass, so the loop runs CAInvoiceNoCnt times.
            Do While Ndx < CAInvoiceNoCnt 'how many pages we have
                If Ndx = 0 Then dOutput = False
                S = "Channel Advisors SOAP Processing page " & Ndx
                fnDebug(S, 5, False, True, True, False, False, 100000, 10000000)
                ' ItemNums is cleared and resized for each batch, so numbers from an earlier batch
                ' are never sent again.
                ReDim ItemNums(Ndx1)
                If Not .optOrderRange(ThisStoreNdx).Checked And Not .optIDRange(ThisStoreNdx).Checked Then
                    Ndx = Ndx + 1
                Else
                    If Not CADoingStatuesUpdateDate Then
                        ' Fills up to Ndx1 numbers and stops early at UBound. With Ndx1 = 2 and
                        ' Ndx = 4, slots 0 and 1 get entries 4 and 5, and Ndx ends at 6.
                        For i = 0 To Ndx1 - 1  ' cycle thru number of records allowed
                            ItemNums(i) = CAInvoiceNoAR(Ndx)
                            Ndx = Ndx + 1
                            If Ndx >= UBound(CAInvoiceNoAR) Then Exit For
                        Next
                    End If
                End If
                ' For the current batch, page numbers 1 to FileNdx are requested. PageCnt counts
                ' pages across all batches for the messages and the record estimate.
                For TotalOrders = 1 To FileNdx
                    PageCnt = PageCnt + 1
                    PageNum = CStr(TotalOrders)
                    ' Only the text before the first ";" in the limit box is used as the page
                    ' size.
                    sAR = Split(.txtLimitRecords(ThisStoreNdx).Text, ";")
                    sarCnt = UBound(sAR)
                    s2 = .txtLimitRecords(ThisStoreNdx).Text
                    If sarCnt >= 0 Then s2 = sAR(0)
                    ' The page size is capped by the detail level, with 20 as the default. For
                    ' example, limit "150;x" with "Medium" gives L = 100, and 150 > 100, so s2 =
                    ' 100. Limit "30" with "Medium" stays 30, and a blank limit gives L.
                    L = 20
                    If frmSettings.cboCADetailLevel.Text = "Complete" Then
                        L = 20
                    ElseIf frmSettings.cboCADetailLevel.Text = "High" Then
                        L = 50
                    ElseIf frmSettings.cboCADetailLevel.Text = "Medium" Then
                        L = 100
                    ElseIf frmSettings.cboCADetailLevel.Text = "Low" Then
                        L = 200
                    End If
                    If Val(s2) = 0 Or Val(s2) > L Then s2 = L
                    i = i
                    S2 = CAXMLSoapBuildRequest(UseCAWhereDates, CADoingStatus, True, s2, PageNum, ItemNums, CAShippingStatus,
                                               CACheckOutStatus, CAPaymentStatus, CADatesAR, CADatesAR,
                                               CADoingStatuesUpdateDate, pOutReason)
                    ' An empty request aborts the batch and sets the flag that sends the run to
                    ' the error branch.
                    If S2 = "" Then
                        dOutput = True
                        FileControlCard = "XML Soap Build Failed"
                        GoTo EndPointProcessing
                    End If

' Blank replies jump back here, so the same request text S2 is sent again unchanged.
ReTryThis:
                    ' The web delay box goes through Val before CInt, so text that is not a number
                    ' gives a delay of 0. On failure, status-date mode leaves the page loop
                    ' entirely; otherwise EndPointProcessing ends this batch and the Do condition
                    ' is tested again.
                    If Not XMLSoapDoRequest(
                           S2,
                           S1,
                           "",
                           KillLoop,
                           "",
                           "OrderService.asmx",
                           "",
                           True,
                           True,
                           Nothing,
                           -5,
                           0, 0, 0,
                           CInt(Val(FormSettings.txtWebDelay.Text)),
                           "", True, False,
                           pOutReason) Then
                        dOutput = True
                        .lblMsg.Text = "Download Failure"
                        FileControlCard = .lblMsg.Text
                        If retB = 2 Then GoTo DoneNow
                        If CADoingStatuesUpdateDate Then GoTo EndSubRoutine
                        GoTo EndPointProcessing
                    End If
                    XMLResponse = S1


                    ' This is a plain text search on the reply, so a failure status anywhere in
                    ' the envelope counts.
                    If InStr(S1, "<Status>Failure</Status>") > 0 Then
                        dOutput = True
                        Msg = "Failure getting XML Page " & PageNum
                        frmMain.lblMsg.Text = .lblMsg.Text
                        S = "Channel Advisors SOAP Processing, XML " & Msg
                        fnDebug(S, 5, False, True, True, False, False, 100000, 10000000)
                        If CADoingStatuesUpdateDate Then GoTo EndSubRoutine
                        GoTo EndPointProcessing
                    End If
                    ' This check comes after the failure test; InStr on an empty string returns 0,
                    ' so blank replies always reach this point.
                    If XMLResponse = "" Then
                        ' retriedCnt is never reset inside this call. The first three blank
                        ' replies of the whole run sleep 5000 ms and retry; the fourth prompts the
                        ' user.
                        retriedCnt = retriedCnt + 1
                        Msg = "Blank response returned from Channel Advisor "
                        .lblMsg.Text = Msg & " Sleep 5 seconds then will retry, retry cnt=" & retriedCnt
                        .lblMsg.Refresh()
                        frmMain.lblMsg.Text = .lblMsg.Text
                        frmMain.lblMsg.Refresh()
                        If retriedCnt < 4 Then
                            retB = MsgBoxResult.Yes
                            fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
                            Sleep(5000)

                        Else
                            DoErrorsNoReturnCancelStop(Msg, "ERROR" & vbTab & Msg, "Hit YES to Continue, No to Terminate, Cancel to stop process",
                                                       MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                        End If
                        ' The prompt's outcome is read from retB: 6 retries, 2 stops, and anything
                        ' else leaves the page loop for this batch.
                        If retB = MsgBoxResult.Yes Then GoTo ReTryThis
                        If retB = MsgBoxResult.Cancel Then GoTo DoneNow
                        Exit For
                    End If
                    ' A reply with no ResultData ends the Do loop on the next test, because Ndx =
                    ' 9999 and the count is 0 both fail Ndx < CAInvoiceNoCnt.
                    If Not XMLResponse.Contains("<ResultData>") Then
                        fnDebug("Channel Advisors Soap Processing - no <ResultData>" & x & XMLResponse, 5, False, True, True, False, False, 100000, 10000000)
                        Ndx = 9999  'possible probs with xml from CA
                        CAInvoiceNoCnt = 0  'probable error so we know to delete file
                        Exit For
                    End If
                    .lblMsg.Text = "Getting XML Page " & PageCnt & "." & Ndx & " for Interface " & FormMain.cboStoreCurrent.Text
                    frmMain.lblMsg.Text = .lblMsg.Text
                    .Refresh()
                    Application.DoEvents()
                    ' Checked once per page, after the UI has had DoEvents to take a Stop click.
                    ' The flag is cleared so the next run starts fresh.
                    If bStop Then
                        bStop = False
                        On Error Resume Next
                        frmWebDownLoad.lblMsg.Text = "Operation stopped by user"
                        retB = 2
                        FileClose(FN)
                        GoTo DoneNow
                    End If
                    s = ProdPath & "LorveTorDownload" & frmMain.cboStoreCurrent.Text
                    ' For example, store "Main" with Ndx 3 and page 2 gives ProdPath &
                    ' "LorveTorDownloadMain3_2.XML".
                    sFile = s & Ndx & "_" & PageNum & ".XML"
                    ' The path is listed before the write is attempted, so the list file holds it
                    ' even if the write below fails.
                    PrintLine(FN, sFile)
                    S = "Channel Advisors SOAP Processing FFN=" & sFile
                    fnDebug(S, 5, False, True, True, False, False, 100000, 10000000)
                    EnvelopeEnd = "</soap:Envelope>" & x
                    If Right(XMLResponse, Len(EnvelopeEnd)) <> EnvelopeEnd Then
                        i = i
                    End If
                    S3 = XMLResponse
                    ' An empty result is treated only as a possible stop request. If retB is not
                    ' 2, the unmodified reply is written.
                    S4 = CAHandleMultipPromos(XMLResponse, pOutReason)
                    If S4 = "" Then
                        If retB = 2 Then GoTo DoneNow
                    Else
                        If XMLResponse <> S4 Then
                            XMLResponse = S4
                        End If
                    End If

                    ' A write failure stops the run only when retB is 2; otherwise the page loop
                    ' goes on.
                    If Not XMLWriteToFile(XMLResponse, False, "", sFile, True, True, True, False) Then
                        If retB = 2 Then GoTo DoneNow
                    End If
                    If Right(XMLResponse, Len(EnvelopeEnd)) <> EnvelopeEnd Then
                        i = i
                    End If
                    ' When KillLoop is set, the remaining page numbers of this batch are skipped.
                    If KillLoop Then Exit For
                Next
EndPointProcessing:
                ' After a completed For loop TotalOrders is FileNdx + 1, so the logged number is
                ' FileNdx.
                fnDebug("Channel Advisors SOAP Processin pages complete " & TotalOrders - 1, 5, False, True, True, False, False, 100000, 10000000)
            Loop

EndSubRoutine:
            ' The list file is closed before conversion starts.
            If FN > 0 Then FileClose(FN)
            ' dOutput is False only if no batch had a failure setting it.
            If Not dOutput Then
                .lblMsg.Text = "XML Download for orders complete, Pages=" & PageCnt & " now converting files for Interface " & FormMain.cboStoreCurrent.Text
                frmMain.lblMsg.Text = .lblMsg.Text
                fnDebug("Web Down, " & .lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000)

                sFile = DataPath & "LorveTorDownload" & frmMain.cboStoreCurrent.Text & ".XML"
                Dim FileParms1 As String
                FileParms1 = ",,,,,,,,,ChannelAdvisorsTemplate.xml,,,,"
                FileParms1 = FileParms1 & ProdPath
                Dim IsDateStamped As Boolean
                IsDateStamped = frmSettings.chkPutDateTimeInFileName.Checked
                ' Conversion uses the combined file under DataPath with the settings that name
                ' the template, and returns the import file name in FileToImportN0. A failure resets the form controls and exits with
                ' RetBool still False.
                If Not XMLSoap2tdtSub(sFile, -33, FileParms1, "XMLSoap2tdt", "", IsDateStamped, FileToImportN0, "") Then
                    frmWebDownLoad.SetCtls(True)
                    If retB = 2 Then GoTo DoneNow
                    GoTo DoneNow
                End If
                s = DataPath & "LorveTorDownload" & frmMain.cboStoreCurrent.Text
                FileToImport = FileToImportN0
                fnDebug("Web Download XML pages complete File To Import" & FileToImport, 5, False, True, True, False, False, 100000, 10000000)
                frmWebDownLoad.SetCtls(True)
                ' This is an estimate that treats every page but the last as full. For example,
                ' PageCnt 3 with limit 50 gives (3 - 1) * 50 = 100, and no limit assumes 100 per
                ' page.
                If Val(.txtLimitRecords(ThisStoreNdx).Text) > 0 Then
                    OutWebCntLng = (PageCnt - 1) * (Val(.txtLimitRecords(ThisStoreNdx).Text))
                Else
                    OutWebCntLng = (PageCnt - 1) * 100
                End If
                WebHaveSome = True

                ' Product details are fetched only when option 14 of the store is unchecked and
                ' the do-not-get-product-info box is clear. A failure there is logged and shown
                ' but does not change RetBool.
                If Not FormStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(14) Then
                    If Not FormCartDefaults.chkChannelAdvisorDoNotGetProductInfo.Checked Then
                        fnDebug("CASP, Get Inventory for Interface # " & ThisStoreNdx, 5, False, True, True, False, False, 100000, 10000000)
                        If Not GetCAInventoryData(FileToImport, pOutReason) Then
                            fnDebug("CASP, Get Inventory for Interface # " & ThisStoreNdx & " FAILED " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
                            FormWebDownload.lblMsg.Text = "Get Item's info failed item=" & Item & " " & pOutReason
                            FormWebDownload.lblMsg.Refresh()
                            FormMain.lblMsg.Text = FormWebDownload.lblMsg.Text
                            FormMain.lblMsg.Refresh()
                            If retB = 2 Then GoTo DoneNow
                        Else
                            .lblMsg.Text = "Getting Product Info complete File to Import=" & FileToImport
                            frmMain.lblMsg.Text = .lblMsg.Text
                            fnDebug("Web Down, " & .lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000)
                        End If
                    End If
                End If
                RetBool = True
            Else
                ' The message and buttons depend on PageCnt. Only the Yes/No/Cancel path can
                ' turn a partial download into a True result.
                If PageCnt <= 1 Then
                    Msg = FileControlCard
                    DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate",
                                     MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                Else
                    Msg = FileControlCard & x & "Some orders may have been downloaded"
                    DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ",
                                     MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    ' A stop here only resets both forms' controls and shows the message, and
                    ' RetBool stays False.
                    If retB = MsgBoxResult.Cancel Then  'user elected to stop processing but is ok
                        .lblMsg.Text = FileControlCard
                        frmWebDownLoad.SetCtls(True)
                        frmMain.SetCtls(True)
                        frmMain.lblMsg.Text = FileControlCard
                    Else
                        WriteErr("Continuing with partial download", True)
                        RetBool = True
                    End If
                End If
            End If
        End With
DoneNow:
        ' Reached on every exit path, including the ErrHand fallback, so the list file is always
        ' closed once FN has a value above 0.
        If FN > 0 Then FileClose(FN)

        fnDebug("Channel Advsiors Soap Processing Exit " & RetBool & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        Return RetBool

ErrHand:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Channel Advisors SOAP Processing Err=" & Ern & " " & Erd
        ' VB error 70 is Permission denied. Resume re-runs the failing statement, so the user can
        ' release the locked file and try again. If retB is not 6, controls are reset, file
        ' number 5 is closed and the run ends through DoneNow.
        If Ern = 70 Then
            Msg = "Output file is being held by another process. Please free it then hit Yes." & x & Msg & x & TheFN & x
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate",
                             MsgBoxStyle.YesNoCancel, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
            If retB = MsgBoxResult.Yes Then Resume
            frmWebDownLoad.SetCtls(True)
            FileClose(5)
            Resume DoneNow
        End If
        If MyTesting = True Then
            Stop : Resume
        End If
        ' VB error 52 is Bad file name or number. Yes retries the statement, and any other answer
        ' falls through to the checks below.
        If Ern = 52 Then
            Msg = "File processing error - script may not have worked." & x & Msg & x & TheFN & x
            fnDebug("Channel Advisors SOAP Processing " & RegPage, 5, False, True, True, False, False, 100000, 10000000)
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate",
                             MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
            If retB = MsgBoxResult.Yes Then Resume
        End If
        ' Only the OLE Automation date form of error 5 is skipped, by going to the next statement.
        ' Every other error ends the run through DoneNow with RetBool unchanged.
        If Ern = 5 And InStr(LCase(Erd), "not a legal oleaut date") > 0 Then
            Resume Next
        End If
        Resume DoneNow
    End Function


End Module
