Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Indexed by ThisStoreNdx; when the entry is checked, SetTaxStuff picks the tax categories
    ''' from the order's tax total.
    ''' </summary>
    Public optCust1Name As List(Of RadioButton)

    ''' <summary>
    ''' Opens pffn, moves the reader to the header row, leaves the headings in nxtFlds and HdrRec,
    ''' and returns True only when the code reaches DoTheFileOpenHdrFound; every other path returns
    ''' False.
    ''' </summary>
    Private Function DoTheFileOpen(pffn As String, Optional ByRef pOutReason As String = "") As Boolean
        Dim ln As String = ""
        Dim flup As Short = 0

        Dim fldNdx As Short
        Dim flds1 As Short
        Dim flds2 As Short = 0
        Dim flds3 As Short
        Dim TI As Short
        Dim howSettingOptPayType As String = ""
        Dim howSettingOptCardMeth As String = ""
        Dim howSettingBatchDefault As String = ""
        Dim sOut As String = ""
        Dim s As String
        Dim s2 As String


        On Error GoTo DoTheFileOpenErr
        ' AndAlso binds tighter than OrElse, so text reading handles txt, tdt, tsv and log files,
        ' plus csv files only when chkDontUseExcelForCSV is checked.
        If Not (TheFtype <> "txt" AndAlso TheFtype <> "tdt" AndAlso TheFtype <> "tsv" AndAlso TheFtype <> "log") OrElse FormSettings.chkDontUseExcelForCSV.Checked AndAlso TheFtype = "csv" Then
            GenTextStr = SysFileObj.GetFile(pffn).OpenAsTextStream(Scripting.IOMode.ForReading, Scripting.Tristate.TristateFalse)
            On Error GoTo DoTheFileOpenErrNoDtaErr
            ' Tries up to ten reads and stops at the first non-empty line or when retB is 2; retB
            ' of 1 returns False at once.
            For flup = 1 To 10
                ln = GetRec(False, True) 'actually reads the record

                If ln <> "" OrElse retB = 2 Then Exit For

                If retB = 1 Then GoTo DoTheFileOpenErrNoDta
                Continue For

            Next
            flup = flup
            flup = flup

            ' If the reads above leave Dlm empty, the record cannot be split, so the run is ended.
            If Len(Dlm) = 0 Then
                Msg = "No valid delimiter found in first record " & ln

                fnDebug(Msg, 5, False, True, True)

                MyMsgBox(Msg, vbCritical, "VelmeLor")
                CloseEnd()
            End If
        ElseIf TheFtype = "csv" OrElse TheFtype.ToLower.StartsWith("xls") Then

            DoingXLS = True

            lblMsg.Text = "Opening Excel file " & pffn
            lblMsg.Refresh()

            openSS(pffn, WB, WS) 'uses/sets names in global WS

            lblMsg.Text = "Excel file Opened " & pffn
            lblMsg.Refresh()

            ' Builds the used-range address from the column and row counts; with 20 rows it is
            ' "A1:" & ColNames(5) & "20" for five columns.
            s = "A1:" & ColNames(WS.UsedRange.Columns.Count) & WS.UsedRange.Rows.Count
            ' An Excel range's default value over several cells is a 1-based two-dimensional
            ' array, so War(1, n) is the heading row.
            War = WS.Range(s)._Default

            iFlds = UBound(War, 2)

            TI = WS.UsedRange.Columns.Count
            ' Caps the heading count at the last ColNames index so ColNames and nxtFlds stay in
            ' step; nxtFlds(0) is left unset on this path.
            If TI > 300 Then TI = ColNames.Length - 1
            ReDim nxtFlds(TI)
            For fldNdx = 1 To TI
                nxtFlds(fldNdx) = War(1, fldNdx)
            Next
            ln = Join(nxtFlds, vbTab) ' the heading row, as the text path's first record
            fldNdx = fldNdx


            Row = 1  'force at start of new file - first row has headings

            InCnt = 1 'set to the proper value after the Heading is done

            InCntWorkingOn = InCnt

        Else
            Msg = "Unknown file type " & LCase(Strings.Right(pffn, 3))
            DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg)
            GoTo DoTheFileOpenErrNoDta

        End If

        ' A mapping failure releases any open text stream and returns False.
        If Not DoMapHouse("", pOutReason) Then GoTo DoTheFileOpenErrNoDta


        ' Every slot in OthNdxAR is reset to -100 before this file's mapping is used.
        For fldNdx = 0 To UBound(OthNdxAR)
            OthNdxAR(fldNdx) = -100
        Next

        If CartProfile = "osCommerce" OrElse cboCart(ThisStoreNdx).Text = "osCommerce" Then
            ' The osCommerce header is the record whose first or second field is "orders_id";
            ' records are read until it appears.
            Do Until nxtFlds(1) = "orders_id" OrElse nxtFlds(0) = "orders_id"

                ' Running out of data before that header returns False, with a hint about a wrong
                ' store only when more than one store is listed.
                If SysFileNoMoreData Then
                    If cboStoreCurrent.Items.Count > 1 Then
                        Msg = "Input file does not have header - perhaps the wrong store/cart was selected"
                    Else
                        Msg = "Input file does not have header"
                    End If
                    fnDebug(Msg, 5, False, True, True)
                    MyMsgBox(Msg, vbCritical, "VelmeLor")

                    GoTo DoTheFileOpenDone
                End If

                ln = GetRec(True)

                ' More than 10000 records without a header ends the run through CloseWmsg.
                If InCnt > 10000 Then
                    Msg = "GetRec over " & InCnt
                    CloseWmsg(Msg)
                End If

                If ln = "" AndAlso retB = 2 Then GoTo DoTheFileOpenErrNoDta

            Loop

            ' Records where the header was found, for the skipping step below.
            HdrRow = InCnt

        End If

        howSettingOptPayType = ""
        GetSQLRecordsOther(howSettingOptPayType)

        ' Flds gets the same upper bound as the heading array so both can be indexed with the same
        ' field numbers.
        ReDim Flds(UBound(nxtFlds))

        ' A negative HdrRow means the header position is unknown. Records are read up to the 99th,
        ' skipping lines whose joined fields trim to four characters or fewer, until column
        ' HdrRowIDCol, uppercased, equals HdrRowId.
        If HdrRow < 0 Then
            For fldNdx = InCnt To 99
                ln = GetRec(False) 'Altgh reading many records seems not to go past the first record

                If ln = "" AndAlso retB = 2 Then GoTo DoTheFileOpenErrNoDta

                s = Trim(Join(nxtFlds, " "))
                If Len(s) > 4 Then 'sometimeds there is an empty line
                    s2 = UCase(nxtFlds(HdrRowIDCol))

                    If s2 = HdrRowId Then GoTo DoTheFileOpenHdrFound 'found the proper hdr

                End If
            Next
            Msg = "Hdr Row not found"
            DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg)
            GoTo DoTheFileOpenErrNoDta
        End If

        ' With a known header row ahead of the current record, the records before it are read and
        ' discarded. For example, InCnt 1 and HdrRow 4 read three records; this is skipped on a
        ' restart.
        If HdrRow > 0 AndAlso HdrRow > InCnt AndAlso Not bDoingRestart Then
            For fldNdx = InCnt To HdrRow - 1
                ln = GetRec(False)

                If ln = "" AndAlso retB = 2 Then GoTo DoTheFileOpenErrNoDta
            Next
        End If

        ' ln holds the first record read (on the spreadsheet path, the heading row). A marker line
        ' or an empty line causes up to two further reads.
        If Strings.Left(nxtFlds(1), Len("AaaTeXdownload")) = "AaaTeXdownload" OrElse ln = "" Then
            ln = GetRec(True) 'have to read in the first record to make everything start OK

            If ln = "" AndAlso retB = 2 Then GoTo DoTheFileOpenErrNoDta

            If Strings.Left(nxtFlds(1), Len("AaaTeXdownload")) = "AaaTeXdownload" OrElse ln = "" Then
                ln = GetRec(True) 'have to read in the 3rd record to make everything start OK

                If ln = "" AndAlso retB = 2 Then GoTo DoTheFileOpenErrNoDta
            End If

        End If

        ' A first field starting with "SELECT " in any case is skipped for one more record, so the
        ' headings come from the next record.
        If Strings.Left(UCase(nxtFlds(1)), Len("SELECT ")) = "SELECT " Then

            ln = GetRec(True) 'have to read in the 2nd record to make good prompts
            If ln = "" AndAlso retB = 2 Then GoTo DoTheFileOpenErrNoDta

        End If

DoTheFileOpenHdrFound:
        ' On success GenTextStr is left open so later reads continue from this point.
        HdrRec = Join(nxtFlds, vbTab) 'salvage the file hdr

        DoTheFileOpen = True
        Exit Function

DoTheFileOpenDone:
        ' Errors are ignored here so closing a stream that is already broken cannot send control
        ' back into an error handler.
        On Error Resume Next
        If Not GenTextStr Is Nothing Then
            GenTextStr.Close()
            GenTextStr = Nothing
        End If

        Exit Function

DoTheFileOpenErrNoDta:

        On Error Resume Next
        If Not GenTextStr Is Nothing Then
            GenTextStr.Close()
            GenTextStr = Nothing
        End If

        Exit Function

DoTheFileOpenErrNoDtaErr:
        Ern = Err.Number
        Erd = Err.Description

        Msg = "Do It No Data Err=" & Ern & " " & Erd

        ' Error 62 is reported as an empty file at INFO level, then the stream is closed.
        If Ern = 62 Then
            Msg = "There was nothing in that file "
            fnDebug(Msg, 5, False, True, True)
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & vbTab & vbTab & Msg)

            ' Under MyTesting, execution breaks and Resume retries the failing statement in the
            ' debugger.
            If MyTesting Then
                Stop
                Resume
            End If

            Resume DoTheFileOpenDone
        End If

        If MyTesting Then
            Stop
            Resume
        End If

        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & vbTab & vbTab & Msg)

        Resume DoTheFileOpenDone

DoTheFileOpenErr:

        Ern = Err.Number
        Erd = Err.Description

        Msg = "Do The File Open Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If

        ' After logging, control resumes at DoTheFileOpenDone, which closes the stream and returns
        ' False.
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg)

        Resume DoTheFileOpenDone

    End Function
    Public Function GetTransType() As Boolean
        WhereAT = "Get Trans Type "
        SetUpOptTempFromOpts()

        WhereAT = "Get Trans Type 2222 "

        ' Both strings are cleared first, so the error case below leaves them empty.
        DoingTrns = ""
        DoingTrnsFormChar = ""
        ' "Sales receipt if paid" is recorded as an Invoice with index 0 and form character "i".
        If optTempSalesReceiptIfPaid.Checked Then
            DoingTrns = "Invoice"
            DoingTrnsNdx = 0
            DoingTrnsFormChar = "i"
        ElseIf optTempEstimate.Checked Then

            ' Estimate gets index 3 and keeps an empty form character.
            DoingTrns = "Estimate"
            DoingTrnsNdx = 3

        ElseIf optTempSalesOrder.Checked Then

            DoingTrns = "SalesOrder"
            DoingTrnsNdx = 2
            DoingTrnsFormChar = "s"

        ElseIf optTempSalesReceipt.Checked Then

            DoingTrns = "SalesReceipt"
            DoingTrnsNdx = 1
            DoingTrnsFormChar = "r"

        ElseIf optTempPurchaseOrder.Checked Then

            DoingTrns = "PurchaseOrder"
            DoingTrnsNdx = 4
            DoingTrnsFormChar = "" 'no costing for purchase order

        Else
            Msg = "Unknown trans Temp type "
            DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg)
            Exit Function

        End If
        GetTransType = True
    End Function

    Public Function SetTaxStuff(pWhere As String, Optional ByRef pOutReason As String = "") As Boolean
        Dim s As String
        Dim s2 As String
        Dim fldNdx As Short
        Dim flds1 As Short
        Dim flds2 As Short
        Dim flds3 As Short
        Dim TI As Short

        On Error GoTo SetTaxStuffErr

        ' retB and pOutReason are cleared first so callers do not see values left by earlier
        ' calls.
        retB = 0
        pOutReason = ""

        fnDebug("Set Tax Stuff Entered setting / Use Tax Category=" & UseTaxCategory & " use Cust Tax Category=" & useCustTaxCategory &
                " Cust Tax Category=" & CustTaxCategory,
                5, False, True, True)

        ' Both categories start from the customer's category and change only if the cases below
        ' apply.
        UseTaxCategory = CustTaxCategory
        useCustTaxCategory = CustTaxCategory

        If optCust1Name(ThisStoreNdx).Checked Then

            ' A non-zero tax total uses the taxable category for items. The customer category is
            ' switched to it only when it was the non-tax value; for example, a customer set to
            ' the non-tax value becomes cboTaxCategory. A zero total makes the customer non-taxed.
            If dTotalTaxSetIn4Line <> 0 Then

                UseTaxCategory = FormSettings.cboTaxCategory.Text
                If CustTaxCategory = FormSettings.cboNonTaxItem.Text Then
                    useCustTaxCategory = FormSettings.cboTaxCategory.Text
                End If

            Else
                useCustTaxCategory = FormSettings.cboNonTaxItem.Text

            End If

        Else

            fldNdx = fldNdx

        End If

        ' A non-empty tax location field in the order overrides both categories, whatever the
        ' choice made above.
        GetFldIfThere(s, pgmFTaxLocation)

        If s <> "" Then
            fnDebug("Set Tax Stuff Changing / Use Tax Category to " & s, 5, False, True, True)

            UseTaxCategory = s
            useCustTaxCategory = s
            UseTaxCategory = s

        End If

        SetTaxStuff = True
SetTaxStuffExit:

        fnDebug("Set Tax Stuff Exit " _
                    & SetTaxStuff & " " & pOutReason _
                    & " Location/Code=" & useCustTaxCategory & "/",
                5, False, True, True)

        Exit Function


SetTaxStuffErr:
        Ern = Err.Number
        Erd = Err.Description

        Msg = "Set Tax Stuff Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If

        ' On failure the message goes back through pOutReason, and the exit log still runs with
        ' the function returning False.
        pOutReason = Msg

        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg)

        Resume SetTaxStuffExit

    End Function

End Class
