Module Merge2M


    ''' <summary>
    ''' Returns True only when every step finishes and neither report is canceled. A missing ID
    ''' column, an empty order list, a Cancel or a runtime error all leave the default False. Each
    ''' output line is the raw order line, a tab, then the raw detail line, so each half keeps its
    ''' own pDLM separators.
    ''' </summary>
    Function Merge2File(ByVal pFFnOrder As String, ByVal pIdStrOrder As String,
                        ByVal pFFnDetails As String, ByVal pIDStrDetails As String,
                        ByVal pFFnOut As String, Optional ByVal pSkipIDStrOrder As String = "",
                        Optional ByVal pSkipIDValOrder As String = "",
                        Optional ByVal pSkipIDStrDetail As String = "",
                        Optional ByVal pSkipIDValDetail As String = "",
                        Optional ByVal pOrderDateTimeStr As String = "",
                        Optional ByVal pOrderDateTimeFromVal As String = "",
                        Optional ByVal pOrderDateTimeToVal As String = "",
                        Optional ByVal pDLM As String = ",") As Boolean
        ' Created 04/13/2023 
        ' This routine will read the two file, match up the detail rec with the order rec
        ' Then write out records. There are linrs in the order file that do not have details. 
        ' Thos recordrs, is the unique ID does not match we will drop those rec
        ' pSkipIDStrOrder, pSkipIDValOrder: if the Value of the pSkipIDStrOrder is pSkipIDValOrder, DO NOT MERGE. 
        ' pSkipIDStrDetail, pSkipIDValDetail:  if the value of the pSkipIDStrDetail is pSkipIDValDetail, DO NOT MERGE. 

        ' pOrderDateTimeStr is the column name with attempted order date, sent from an eBay file. 
        ' If this string exist (default is "") That this routine will also filter on attempted Order date

        ' Read the OrderID's, appended "TAB line index" to OrderID and gather into a list.
        ' Then, for each detail record, 
        '   read the line # from the list and then pick up the lines from the order file. 
        ' If the details record match the OrderID, print the Order and Detail 
        '
        'Arguments:
        ' - pFFNOrder: Order file to read
        ' - pIdStrOrder: Unique Order fields name in the Order File
        ' - pFFnDetails: Orders Details file to read. Order is NOT important
        ' - pIDStrDetails: Unique Detail field name in the Order Details FILE
        ' - pIDStrDetails: Order Details RECORD to converted in the Order file. 
        '        The same as pIdStrOrder; however, Details can have Multiple Detail records with the same ID. 
        '        Therefore the Order file is being processed to completion for each unique Order in the Detail file
        '        NOTE: the input files MUST be sorted by the Orders and Details UNIQUE ID fields
        'OUT: 
        ' - The Orders record and Detail record are printed side by side
        ' - The orders record and Multiple Detail records are printed side by side. The Order record printed each time. 
        '
        ' - Using the assumptions of pre-sorted input files makes the results predictable and predecible
        '   ask long as the INPUT FILE are pre-sorted by the UNIQUE ID fields

        On Error GoTo Herr

        Dim OrdID As String
        Dim i As Long, j As Long


        Dim sOrdA As String
        Dim sOrdD As String

        Dim s As String
        Dim sOrdItmA As String
        Dim sOrdItmD As String
        Dim ordIDCol As Integer
        Dim ordItmIDCol As Integer
        Dim s1 As String
        Dim sOrdItmSortKey As String
        Dim sOrdItmNxtKey As String 'ID of the current detail record
        Dim lngOrdCount As Long ' count of order records read
        Dim nxtIdx As Integer 'output file number
        Dim fnOrdItms As Scripting.TextStream
        Dim fnOrd As Scripting.TextStream
        Dim orditmColCnt As Integer
        Dim ordColCnt As Integer
        ' Used only as the starting size of sOrd, which holds order lines rather than columns.
        Const MaxColCnt As Integer = 200
        Dim dlm As String
        Dim aitm As String
        Dim lineNo As Long
        Dim rdOrdLineNo As Long
        Dim ordLineIdx As Long
        Dim OrderskipColIdx As Integer
        Dim OrdersDateTimeColIdx As Integer
        Dim skipOrderitemsColIdx As Integer
        Dim sDate As Date
        Dim eDate As Date
        Dim xDate As Date
        ' Collects order IDs that got no detail line, separated by spaces, for the closing report.
        Dim OrderMisssingItems As String
        ' Collects detail IDs that matched no order, separated by spaces, for the closing report.
        Dim ItemsMissingOrders As String
        Dim lastIdx As Long 'use to force a beginning index after first match, less things to chuck
        ' Holds a detail ID already found to have no order. Later detail lines with that ID are
        ' then passed over without being listed again.
        Dim lastOrdID As String
        Dim sOrdHdr As String
        Dim sOrdItmHdr As String
        Dim sOrdAR() As String
        Dim sOrdItmAR() As String
        ' Raw kept order lines, indexed by the line number stored after the tab in each cboSort
        ' key.
        Dim sOrd() As String

        ' These defaults give an open range, 1990-01-01 up to ten years from today, when no bound
        ' is supplied.
        sDate = "1990-01-01"
        eDate = DateAdd(DateInterval.Year, 10, Today)


        ' Bounds are read only when a date column name is given. A bound that IsDate rejects is
        ' ignored and its default stays.
        If pOrderDateTimeStr <> "" Then 'if = "" Then the do not filter on OrderDateTime
            If pOrderDateTimeFromVal <> "" Then
                If IsDate(pOrderDateTimeFromVal) Then
                    sDate = CDate(pOrderDateTimeFromVal)
                End If
            End If
            If pOrderDateTimeToVal <> "" Then
                If IsDate(pOrderDateTimeToVal) Then
                    eDate = CDate(pOrderDateTimeToVal)
                End If
            End If

        End If


        ' -9 marks a column that was not found. Later tests use < 0 or > -1 to detect it.
        OrdersDateTimeColIdx = -9

        dlm = ","
        dlm = pDLM

        ordIDCol = -9
        ordItmIDCol = -9
        OrderskipColIdx = -9
        skipOrderitemsColIdx = -9

        ' sOrd starts with 201 slots and grows as lines are stored.
        ReDim sOrd(MaxColCnt)

        fnOrd = SysFileObj.GetFile(pFFnOrder).OpenAsTextStream(Scripting.IOMode.ForReading)

        ' The cboSort list on frmSettings serves as the in-memory key list for the whole merge, so
        ' it is cleared before any keys are added.
        With frmSettings
            .cboSort.Items.Clear()

            sOrdHdr = fnOrd.ReadLine()
            ParseCSV(sOrdHdr, sOrdAR, dlm, True, 90, True, 0, -999)
            ordColCnt = UBound(sOrdAR)

            lngOrdCount = 1

            sOrdA = UCase(pIdStrOrder)
            sOrdD = UCase(pSkipIDStrOrder)

            sOrdItmA = UCase(pOrderDateTimeStr)

            ' Header names are matched without regard to case. If a name appears twice, the last
            ' column wins.
            For i = 0 To UBound(sOrdAR)
                If sOrdA = UCase(sOrdAR(i)) Then ' find OrderID colname, get thecolidx for sOrdAR 
                    ordIDCol = i
                End If
                If sOrdD <> "" And sOrdD = UCase(sOrdAR(i)) Then
                    OrderskipColIdx = i 'If skipOrder is true, then skip for processing
                End If
                If sOrdItmA <> "" And sOrdItmA = UCase(sOrdAR(i)) Then
                    OrdersDateTimeColIdx = i 'attempted order date column
                End If
            Next

            ' Without the ID column no key can be built, so the function stops here and returns
            ' False.
            If ordIDCol < 0 Then
                Msg = "OrderID or DetailsID not found " & pIdStrOrder
                Call DoErrorsNoReturn(Msg, "ERROR", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                GoTo Merge2FilesEnd
            End If


            ' Each pass keeps one order line unless it is skipped by flag or by date. A kept line
            ' goes into sOrd and gets one key in cboSort.
            While Not fnOrd.AtEndOfStream

                s = fnOrd.ReadLine()
                ParseCSV(s, sOrdAR, dlm, True, 90, True, 0, -999)
                lngOrdCount = lngOrdCount + 1
                sOrdA = sOrdAR(ordIDCol)

                ' Rows are reshaped to the header's upper bound so later column indexes stay in
                ' range. Only the parsed array changes; the stored line s is untouched.
                If UBound(sOrdAR) <> ordColCnt Then ReDim Preserve sOrdAR(ordColCnt)

                sOrdItmA = UCase(pSkipIDValOrder)
                If OrderskipColIdx > -1 And sOrdItmA <> "" Then

                    ' The flag is compared without regard to case, and a matching row is dropped
                    ' before it gets a key.
                    If UCase(sOrdAR(OrderskipColIdx)) = sOrdItmA Then
                        Continue While
                    End If
                End If

                If OrdersDateTimeColIdx > -1 Then
                    If pOrderDateTimeToVal <> "" Or pOrderDateTimeFromVal <> "" Then
                        s1 = sOrdAR(OrdersDateTimeColIdx)

                        ' The range is inclusive. A value IsDate cannot parse is kept rather than
                        ' filtered out.
                        If IsDate(s1) Then
                            xDate = CDate(s1)
                            If xDate > eDate Or xDate < sDate Then
                                Continue While
                            End If
                        End If
                    End If
                End If
                sOrdItmSortKey = sOrdAR(ordIDCol)
                ' IDs shorter than 14 characters are left-padded with spaces. For example, "12345"
                ' becomes nine spaces plus "12345", so IDs of different lengths line up when the
                ' keys are compared as text.
                If Len(sOrdItmSortKey) < 14 Then

                    sOrdItmSortKey = Space(14 - Len(sOrdItmSortKey)) & sOrdItmSortKey

                End If
                ' The tab and the line number tie the key back to its raw line. For example, "
                ' 12345" & Chr(9) & "7" points to sOrd(7).
                sOrdItmSortKey = sOrdItmSortKey & Chr(9) & lineNo

                .cboSort.Items.Add(sOrdItmSortKey)

                ' When lineNo passes the upper bound, the array grows to lineNo + 200, keeping the
                ' lines already stored.
                If lineNo > UBound(sOrd) Then ReDim Preserve sOrd(lineNo + 200)
                sOrd(lineNo) = s
                lineNo = lineNo + 1

            End While

            fnOrd.Close()
            fnOrd = Nothing
            ' The array is trimmed to the lines actually stored, plus one slot.
            ReDim Preserve sOrd(lineNo)

            fnOrdItms = SysFileObj.GetFile(pFFnDetails).OpenAsTextStream(Scripting.IOMode.ForReading)
            sOrdItmHdr = fnOrdItms.ReadLine()
            ParseCSV(sOrdItmHdr, sOrdItmAR, dlm, True, 90, True, 0, -999)
            orditmColCnt = UBound(sOrdItmAR)
            sOrdItmA = UCase(pIDStrDetails)
            sOrdItmD = UCase(pSkipIDStrDetail)

            ' The detail ID column and the optional detail flag column are located the same way as
            ' in the order header.
            For i = 0 To UBound(sOrdItmAR)
                If sOrdItmA = UCase(sOrdItmAR(i)) Then ' find DetailID colname, get thecolidx for sOrdItmAR 
                    ordItmIDCol = i
                End If
                If sOrdItmD <> "" And sOrdItmD = UCase(sOrdItmAR(i)) Then
                    skipOrderitemsColIdx = i 'If skipOrder is true, then skip for processing
                End If

            Next

            If ordItmIDCol < 0 Then
                Msg = "DetailsID not found " & pIDStrDetails
                Call DoErrorsNoReturn(Msg, "ERROR", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                GoTo Merge2FilesEnd
            End If


            ' lineNo is reused from here on as the cursor into the cboSort keys.
            lineNo = 0
            nxtIdx = FreeFile()
            ' OpenMode.Output creates the output file or overwrites an existing one.
            FileOpen(nxtIdx, pFFnOut, OpenMode.Output)

            If .cboSort.Items.Count = 0 Then
                Msg = "No Orders Records to process "
                Call DoErrorsNoReturn(Msg, "ERROR", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                GoTo Merge2FilesEnd

            End If

            rdOrdLineNo = 1  'used to count lines/records from the orders item file
            ' The header line is the order header, a tab, then the detail header.
            PrintLine(nxtIdx, sOrdHdr & Chr(9) & sOrdItmHdr)
            lastIdx = 0
            sOrdA = ""
            ItemsMissingOrders = ""
            OrderMisssingItems = ""

            ' Each detail line is matched against the kept orders. sOrdA and s carry the last
            ' matched order's ID and line across passes.
            While Not fnOrdItms.AtEndOfStream
                rdOrdLineNo = rdOrdLineNo + 1
                OrdID = .cboSort.Items(Math.Min(lineNo, .cboSort.Items.Count - 1))
                sAR = Split(OrdID, Chr(9))
                aitm = fnOrdItms.ReadLine() ' get file rec into var aitm
                ParseCSV(aitm, sOrdItmAR, dlm, True, 90, True, 0, -999)
                sOrdItmNxtKey = sOrdItmAR(ordItmIDCol)
                If UBound(sOrdItmAR) <> orditmColCnt Then ReDim Preserve sOrdItmAR(orditmColCnt)

                sOrdItmA = UCase(pSkipIDValDetail)
                If skipOrderitemsColIdx > -1 And sOrdItmA <> "" Then
                    If UCase(sOrdItmAR(skipOrderitemsColIdx)) = sOrdItmA Then GoTo SkipDetailReadNext
                End If

                ' An empty body is deliberate: the detail's ID was already logged as having no
                ' order.
                If lastOrdID <> "" And lastOrdID = sOrdItmNxtKey Then
                    ' this detail ID is already known to have no order record
                ElseIf sOrdA = sOrdItmNxtKey Then
                    PrintLine(nxtIdx, s & Chr(9) & aitm)
                Else

                    ' Walks the keys from lastIdx and rebuilds each order line through the line
                    ' number after the tab.
                    For lineNo = lastIdx To .cboSort.Items.Count - 1 ' read the list item for match OrderID

                        OrdID = .cboSort.Items(lineNo) ' this is the Order ID tab line # where all the orders items are sorted from the file
                        sAR = Split(OrdID, Chr(9))
                        ' Val reads the text after the tab. For example, "7" gives 7, which
                        ' selects sOrd(7).
                        ordLineIdx = CLng(Val(sAR(1))) ' the sort value is a line Counter Item # 
                        s = sOrd(ordLineIdx) 'got the index to the original line, get the line inot s, return the original line

                        ParseCSV(s, sOrdAR, dlm, True, 90, True, 0, -999)

                        sOrdA = sOrdAR(ordIDCol)

                        If UBound(sOrdAR) < ordColCnt Then ReDim Preserve sOrdAR(ordColCnt)

                        sOrdItmA = UCase(pSkipIDValDetail)
                        If skipOrderitemsColIdx > -1 And sOrdItmA <> "" Then
                            If UCase(sOrdItmAR(skipOrderitemsColIdx)) = sOrdItmA Then
                                GoTo SkipDetailReadNext
                            End If

                        End If

                        sOrdA = sOrdAR(ordIDCol)

                        ' The three-way text comparison assumes both files ascend by ID. Equal IDs
                        ' print the pair and end the scan.
                        If sOrdA = sOrdItmNxtKey Then

                            lastOrdID = ""
                            lastIdx = lineNo + 1
                            PrintLine(nxtIdx, s & Chr(9) & aitm)
                            Exit For
                        ElseIf sOrdA > sOrdItmNxtKey Then
                            ItemsMissingOrders = ItemsMissingOrders & sOrdItmNxtKey & " "
                            lastOrdID = sOrdItmNxtKey
                            sOrdA = ""
                            GoTo SkipDetailReadNext
                        ElseIf sOrdA < sOrdItmNxtKey Then
                            lastOrdID = ""
                            Msg = "Order  " & sOrdA & " has no detail record "
                            OrderMisssingItems = OrderMisssingItems & sOrdA & " "
                        End If
                        lastIdx = lineNo + 1
                    Next

                End If

SkipDetailReadNext:

            End While

            ' Keys from the cursor to the end of the list never met a detail, so their order IDs
            ' are added to the missing-details list.
            If lastIdx < .cboSort.Items.Count Then
                ' if here we have more order lines to process that Detail record exists for
                ' we have lines in .cboSort that have no detail
                For i = lastIdx To .cboSort.Items.Count - 1 ' read the list item for match OrderID

                    OrdID = .cboSort.Items(i) ' this is the Order ID tab line # where all the orders items are sorted from the file
                    sAR = Split(OrdID, Chr(9))
                    sarCnt = UBound(sAR)
                    ' j is the stored line number taken from the text after the tab, as in the
                    ' main loop.
                    j = CLng(Val(sAR(1))) ' the sort value is a line Counter Item # 
                    s = sOrd(j) 'got the index to the original line, get the line inot s, return the original line

                    ParseCSV(s, sOrdAR, dlm, True, 90, True, 0, -999)

                    sOrdA = sOrdAR(ordIDCol)
                    OrderMisssingItems = OrderMisssingItems & sOrdA & " "

                Next i
            End If

            ' A retB of 2, the MsgBoxResult.Cancel value, jumps past the success assignment, so
            ' the function returns False.
            If OrderMisssingItems <> "" Then
                Msg = "The following orders did not have any detail records " & vbCrLf & OrderMisssingItems

                Call DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                If retB = MsgBoxResult.Cancel Then frmMain.lblMsg.Text = "Canceled (M2F00178)" : GoTo Merge2FilesEnd
            End If
            ' Details whose IDs matched no order are reported the same way, and Cancel again skips
            ' the True result.
            If ItemsMissingOrders <> "" Then
                Msg = "The following detail records did not have any order record " & vbCrLf & ItemsMissingOrders
                Call DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                If retB = MsgBoxResult.Cancel Then frmMain.lblMsg.Text = "Canceled (M2F00183)" : GoTo Merge2FilesEnd
            End If

            ' Reached only when neither report was canceled.
            Merge2File = True
' Both the normal path and the canceled path land here for cleanup.
Merge2FilesEnd:

        End With


        ' Errors during cleanup are ignored so they cannot re-enter Herr.
        On Error Resume Next
        ' nxtIdx stays 0 until FreeFile assigns a number, so this closes only a file that was
        ' opened.
        If nxtIdx > 0 Then FileClose(nxtIdx)
        If Not fnOrd Is Nothing Then fnOrd.Close()
        If Not fnOrdItms Is Nothing Then fnOrdItms.Close()

        fnOrd = Nothing
        fnOrdItms = Nothing

        Exit Function

' The error handler reports the error number in both decimal and hex, along with its description.
Herr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Merge2FIles Err=" & Ern & " hex(" & Hex(Ern) & ") " & Erd

        ' When MyTesting is set, execution halts in the debugger, and Resume re-runs the failing
        ' statement.
        If MyTesting Then Stop : Resume : Resume
        DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

        ' Both flags are cleared before the error path returns False.
        SkipSPLs = False : AnyErrsThisTransBol = False

        If retB = MsgBoxResult.Cancel Then frmMain.lblMsg.Text = "Operation Canceled Web Download (LFL01759)"

        On Error Resume Next
        If nxtIdx > 0 Then FileClose(nxtIdx)
        If Not fnOrd Is Nothing Then fnOrd.Close()
        If Not fnOrdItms Is Nothing Then fnOrdItms.Close()

        Exit Function
    End Function
End Module
