' DoIt imports one order file from start to finish. It resets per-run state, works out the file
' name, path, type and delimiter from the full path, and opens the file. It then reads the header
' record to build the field-index maps, can skip forward to a resume record number or order ID,
' and checks that the store's customer-name fields are mapped. Next it zeroes the running totals
' and hands the records to ProcessIt. After that it runs the follow-up steps, writes the done
' array and closes shipper files. For one cart profile it also compares the requested invoice
' numbers against the imported order IDs.
Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The result is DoItWorthBol. It becomes True only when ProcessIt succeeds or the version 2
    ''' settlement processing succeeds. Every other path, including cancels and errors, returns
    ''' False.
    ''' </summary>
    Private Function DoIt(ByRef pFFn As String, Optional ByRef pOutReason As String = "") As Boolean 'aka process file
        Dim I As Short
        Dim J As Short
        Dim M As Short
        Dim O As Short     'o Is index for to skip the first n rows in a csv file for if the header row is something other than 1
        Dim W As Short

        Dim sDR As String
        Dim OrderStr As String
        Dim DoItWorthBol As Boolean

        Dim ShipAddress1 As String
        Dim ShipAddress2 As String
        Dim ShipAddress3 As String
        Dim ShipAddress4 As String
        Dim ShipAddress5 As String
        Dim ShipCity As String
        Dim ShipState As String
        Dim ShipOrderNo As Object
        Dim ShipZIP As String

        ' Any runtime error goes to DetErr, which reports it and resumes at NormExit. That way the
        ' done array is still written and the files are still closed after a failure.
        On Error GoTo DetErr

        SkipOrder = "" ' (from date order skip - going through the store)

        Dlm = ""
        FirstTimePerStoreSyncBol = True
        bClipBoardDisabled = FormSettings.chkClipboardDisabled.Checked OrElse optStopOnNone.Checked
        ThisCustomerListID = ""
        ThisCustomerEditSequence = ""
        ThisCustomerQueriedBol = False
        ThisTxnID = ""
        ThisCustomerNdx = -7

        Dim GoingOn As Boolean

        fnDebug("do it file=" & pFFn & " " & chkArchiveOrders.CheckState)
        ' A failed tax-code table load does not stop the import; processing goes on either way.
        If Not Taxes.GetTaxCodeTable() Then
            W = W
        End If
        TheFFN = pFFn
        TotCnt = 0
        InCnt = 0
        ReDim Flds(FldsMax)
        ReDim nxtFlds(FldsMax)
        DoingXLS = False

        ' The delimiter starts as the store setting, with the text {TAB} in any case turned into a
        ' real tab character. It can still be replaced below for csv and tdt files.
        Dlm = Replace(UCase(FormStoresAdvanced.txtS(ThisStoreNdx).Text), UCase("{TAB}"), vbTab)
        If Not GetReplacementFiles() Then
            ' A Cancel answer (retB 2) from the replacement-file step re-enables the controls and
            ' ends the run. Any other failure carries on.
            If retB = 2 Then
                SetCtls(True)
                GoTo NormExit
            End If
        End If

        InCnt = 0
        ' Splitting on backslashes and blanking the last element before Join keeps a trailing
        ' separator. For example, C:\in\orders.csv gives TheFN orders.csv and ThePath C:\in\.
        sAR = Split(pFFn, "\")
        I = UBound(sAR)
        If I >= 0 Then
            TheFN = sAR(I)
            sAR(I) = ""
            ThePath = Join(sAR, "\")
        End If
        If I < 0 Then
            ReDim sAR(0)
            sAR(0) = pFFn
            I = 0
        End If

        ' A file whose name starts with ErrRedo in any case and ends in .log switches on restart
        ' mode.
        If LCase(Strings.Left(TheFN, 7)) = LCase("ErrRedo") Then
            If LCase(TheFN).EndsWith(".log") Then
                bDoingRestart = True
                fnDebug("Do It - Setting Redo " & pFFn)
            End If
        End If

        TheFtype = ""
        ' The type is the text after the last dot, lowercased, so orders.CSV gives csv. A name
        ' with no dot gives the whole name as the type.
        If TheFtype = "" Then
            sAR2 = Split(TheFN, ".")
            sar2Cnt = UBound(sAR2)
            TheFtype = LCase(sAR2(sar2Cnt))
            fType = TheFtype
        End If

        SysFileDLM = ""

        TheFFN = pFFn 'from excel this is full folder name - hopefull a file
        ' Only csv and tdt files override the store delimiter. Every other type keeps the value
        ' set above.
        If TheFtype = "csv" Then
            Dlm = ","
        ElseIf TheFtype = "tdt" Then
            Dlm = vbTab
        End If
        If DoTheFileOpen(TheFFN, "") = False Then
            pOutReason = pOutReason & "Do the file open failed "
            GoTo NormExit
        End If

        ' nxtFlds was emptied above, so a non-empty join means DoTheFileOpen already loaded the
        ' first record. Only otherwise is a record read here to act as the header.
        sDR = Join(nxtFlds, "")

        If sDR = "" Then
            sDR = GetRec()
            HdrRec = Join(nxtFlds, vbTab)
            If sDR = "" Then
                If retB = 2 Then GoTo NoData
            End If
        End If

        ' The header fields are copied before nxtFlds can grow. When a header row exists, the map
        ' names are matched against it, and a failed match closes file 1 and clears FileToImport.
        HdrFlds = VB6CopyArray(nxtFlds)
        If HdrRow > 0 Then
            If Not FillNameFldNdxArray(OthNdxAR, MapMax, nxtFlds, othMapNmAR, OthNamesAR, OthNamesCntAR, "") Then
                FileClose(1)
                FileToImport = ""
                pOutReason = pOutReason & " Fill Name Fld failed "
                GoTo ExitIt
            End If
        End If

        ' When a default item name is chosen (one not starting with --) and the item field is
        ' unmapped, nxtFlds gains one slot and the item index is set to iFlds - 1. For example,
        ' UBound 9 becomes 10 and the index becomes 9.
        If Not cboItemNameIf.Item(0).Text.StartsWith("--") AndAlso
            (cboItemNameIf.Item(0).Text <> "" OrElse cboItemNameIf.Item(0).Text <> "") AndAlso TheNdxAR(pgmFInvItem) < 0 AndAlso TheNdxAR(pgmFInvItem) <> TheLitNdxCon Then
            ReDim Preserve nxtFlds(UBound(nxtFlds) + 1)
            iFlds = UBound(nxtFlds)
            TheNdxAR(pgmFInvItem) = iFlds - 1
        End If

        ' With a header row, this read fetches the first data record.
        If HdrRow > 0 Then
            sDR = GetRec()
            If sDR = "" Then
                If retB = 2 Then GoTo NoData
            End If
        End If

        UpdateStatus()

        ' Records are read until InCnt - 1 is at least I - 1. For example, a resume number of 5
        ' stops the loop once InCnt reaches 5.
        I = Val(txtResumeRecNo.Text)
        If I > 0 Then
            fnDebug("Do It, Resuming at " & I)
            Do While InCnt - 1 < I - 1  'dont skip the one you want to start with
                sDR = GetRec()
                If sDR = "" Then
                    If retB = 2 Then GoTo NoData
                End If
            Loop
            fnDebug("Do It, Resumed at " & InCnt)
        End If

        If txtResumeOrder.Text <> "" Then
            fnDebug("Do It, Resuming order at " & txtResumeOrder.Text)
            ' Each record's order ID is compared with the resume text, with DocNum used when
            ' OrderID is not mapped. If neither field is mapped, the run ends at the first record
            ' read.
            Do While InCnt - 1 < 999999 'dont skip the one you want to start with
                sDR = GetRec()
                GetFldIfThere(OrderStr, pgmFOrderID, , , B)
                If Not B Then
                    GetFldIfThere(OrderStr, pgmFDocNum, , , B1)
                End If

                If Not B And Not B1 Then
                    lblMsg.Text = "Order Resume specified and neither OrderID nor DocNum specified in the map file"
                    pOutReason = pOutReason & lblMsg.Text & " "
                    DoErrorsNoReturn(lblMsg.Text, "ERROR" & vbTab & vbTab & vbTab & vbTab & vbTab & lblMsg.Text, "Click YES to continue, NO to terminate")
                    GoTo NormExit
                End If
                If OrderStr <> "" Then
                    If OrderStr = txtResumeOrder.Text Then
                        Exit Do
                    End If
                End If
            Loop
            fnDebug("Do It, Resumed order at " & InCnt)
        End If
        Cust1Name = cboCustNoName(aaaBase.ThisStoreNdx).Text
        ' The single-name customer option needs a name. Without one, the store's tab and name box
        ' get focus and the run ends.
        If optCust1Name(ThisStoreNdx).Checked AndAlso Len(cboCustNoName(aaaBase.ThisStoreNdx).Text) = 0 Then
            Msg = "Cust name required"
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", , , True)
            Cursor.Current = Cursors.Default
            SSTab1.SelectedIndex = TabWebEn + ThisStoreNdx
            cboCustNoName(aaaBase.ThisStoreNdx).Focus()
            pOutReason = pOutReason & " " & Msg
            GoTo NormExit
        Else
            Msg = ""
        End If
        ' GoingOn is still False here, so the mapping checks run on every call except items-only
        ' downloads.
        If Not bDownloadItemsOnly AndAlso Not GoingOn Then
            If optNameEmail(ThisStoreNdx).Checked Then
                If TheNdxAR(pgmFEMAIL) < 0 Then
                    Msg = "Customer eMail (QB Name) not defined"
                End If
            ElseIf Not optCust1Name(ThisStoreNdx).Checked Then
                If optCustFLName(ThisStoreNdx).Checked OrElse optCustFLNamePhone(ThisStoreNdx).Checked OrElse optCustLFName(ThisStoreNdx).Checked Then
                    If TheNdxAR(pgmFFname) < 0 OrElse TheNdxAR(pgmFLname) < 0 Then
                        Msg = "Customer First ANDALSO Last name not in map ANDALSO/or file"
                    End If
                ElseIf optCustNameOnly(ThisStoreNdx).Checked OrElse optCustNamePhone(ThisStoreNdx).Checked Then
                    If TheNdxAR(pgmFName) < 0 Then
                        Msg = "Customer Name not in map and/or file"
                    End If
                End If
            End If
        End If
        ' A missing mapping only warns. The user may go on, and only a Cancel answer ends the run.
        If Len(Msg) > 0 Then
            GoingOn = True
            Msg = Msg & vbNewLine & "You may try to continue without it but the orders will probably get errors"
            Cursor.Current = Cursors.Default
            DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, , True)
            If retB = MsgBoxResult.Cancel Then
                pOutReason = pOutReason & Msg
                GoTo NormExit
            End If
        End If
        If CartProfile = "osCommerce" Then
            ' When the count of order-total fields is unmapped, it is derived from the first and
            ' last total fields. For example, ID at index 20 and Last at index 24 gives 5. If Last
            ' is also unmapped, the run ends.
            If TheNdxAR(pgmFOTNoOf) < 0 Then
                If TheNdxAR(pgmFOTLast) < 0 Then
                    Msg = "Do It osCommerce pgmFO TLast No Of not set - The no of orders_totals fields not set"
                    DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate")
                    pOutReason = pOutReason & Msg
                    GoTo NormExit
                Else
                    TheNdxAR(pgmFOTNoOf) = TheNdxAR(pgmFOTLast) - TheNdxAR(pgmFOTID) + 1
                End If
            End If
        Else
            ' For other profiles, rows before the header row are skipped so that reading starts
            ' where the header expects.
            If HdrRow > 0 Then
                For O = InCnt To HdrRow - 2  'if number of current is 3 and hdrrow is 5 you want 3 and 4 so the last one wld be hdr row - 2
                    sDR = GetRec()
                    If sDR = "" Then
                        If retB = 2 Then GoTo NoData
                    End If
                Next
            End If
        End If

        Dim OrderTotalsWorthBol As Boolean
        CollectionClear(SalesOrderItemCollection)
        CollectionClear(SalesReceiptLineCollection)
        GetTransType()

        ' The totals are zeroed before ProcessIt, so amounts from an earlier file never carry into
        ' this one.
        dTotalOrderAmt = 0
        dTotalShipping = 0
        dTotalTaxSetIn4Line = 0
        dTotalDiscount = 0
        dTotalOther = 0
        dTotalHandling = 0
        dTotalFees = 0
        StoreCreditDbl = 0
        dTotalAnother = 0
        dTotalOrderAmtThisRun = 0 '(for total orders in the batch - in JE, count in qb, deposit in bank)

        EofSwt = False
        ReDim Flds(UBound(nxtFlds))
        UseClassListIDNotUsed = ""
        UseClass = cboClass(ThisStoreNdx).Text

        OrderTotalsWorthBol = False
        If CartProfile = "Americart" Then
            OrderTotalsWorthBol = True
        End If
        ' This assignment sets the flag's value from store option 16 or the cart profile.
        OrderTotalsWorthBol = (FormStoresAdvanced.lstOptsStore.Item(ThisStoreNdx).GetItemChecked(16) OrElse CartProfile = "Americart") OrElse CartProfile = "AmericartNotUsed"
        ' The exchange rate to the base currency comes from the store; any reason it gives is kept
        ' in pOutReason.
        ThisXRateToBaseDbl = MCGetXRateFromStore(pOutReason)
        If QBCompanyName <> "" Then
            ' For one company, a blank discount item or an unusable stores-to-sites setup asks
            ' Yes/No. Only a No answer stops the run.
            If QBCompanyName.ToUpper.Contains("DESIGNER STUDIO") Then
                If Trim(cboDiscountItem.Text = "") Then
                    pOutReason = "Discount item is blank for store=" & cboStoreCurrent.Text & " Continue?"
                    'Do you want to continue
                    DoErrorsNoReturn(pOutReason, "WARNING" & vbTab & vbTab & vbTab & pOutReason, "Yes - to continue, No to stop", MsgBoxStyle.YesNo, -MsgBoxResult.Retry, True)
                    If retB = MsgBoxResult.No Then
                        GoTo NormExit
                    End If
                End If
                If FormQBPOSStoresToSites Is Nothing OrElse (Not FormQBPOSStoresToSites.chkPOSStoresToSiteActive.Checked OrElse FormQBPOSStoresToSites.cboStore(0).Text = "") Then
                    pOutReason = "QB POS Stores to sites is invalid Continue?"
                    If FormQBPOSStoresToSites Is Nothing Then
                        pOutReason = pOutReason & " form is nothing "
                    ElseIf FormQBPOSStoresToSites.cboStore(0).Text = "" Then
                        pOutReason = pOutReason & " first store is blank "
                    End If
                    DoErrorsNoReturn(pOutReason, "WARNING" & vbTab & vbTab & vbTab & pOutReason, "Yes - to continue, No to stop", MsgBoxStyle.YesNo, -MsgBoxResult.Retry, True)
                    If retB = MsgBoxResult.No Then
                        GoTo NormExit
                    End If
                End If
            End If
        End If

        ' Version 2 settlements are handled wholly by AmazonNewSettlementProcess. Store option 16
        ' is cleared, ProcessIt is skipped, and control jumps to NormExit.
        If CartProfile = "AmazonSettlement" AndAlso ThisStoreVersion = "2" Then
            FileToImport = pFFn
            TheFFN = pFFn
            OrderTotalsWorthBol = False
            FormStoresAdvanced.lstOptsStore.Item(ThisStoreNdx).SetItemChecked(16, False)
            If FormCartDefaults.chkCartAmaSetMixed.Checked OrElse FormCartDefaults.chkCartAmaSetOnly.Checked Then
                FormMain.lblMsg.Text = "Doing Amazon Settlement V" & ThisStoreVersion
                FormMain.lblMsg.Refresh()
                If Not AmazonNewSettlementProcess(TheFFN, , True, pOutReason) Then
                    W = W
                    pOutReason = "Failed to process settlement report " & pOutReason
                    FormMain.lblMsg.Text = pOutReason
                    DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate")
                Else
                    FormMain.lblMsg.Text = "Doing Amazon Settlement V" & ThisStoreVersion & " complete"
                    DoItWorthBol = True
                End If
                GoTo NormExit
            End If
        End If
        WhereAT = "DoIt 111111133 ZCD"
        ThisStoreRelatedToNdx = -39

        If CartProfile = "AmazonSettlement" Then
            For I = ThisStoreNdx - 1 To 0 Step -1
                If FormStores.cboCart.Item(I).Text.StartsWith("Amazon") Then
                    Exit For
                End If
            Next
            If I < 0 Then
                pOutReason = "Could not find previous Amazon store for order=" & OrderIDStr
            End If
            ThisStoreRelatedToNdx = I
            ' The done arrays for this store and the related store are loaded only when they are
            ' not already present.
            If OrderDoneCtlAR Is Nothing Then
                GetDoneArrayForThisStore(-4, "", pOutReason)
            End If
            If xOrderDoneCtlAR Is Nothing Then
                GetDoneArrayForThisStore(ThisStoreRelatedToNdx, "X", pOutReason)
            End If
            W = W
        End If

        ' A pending stop request ends the run before any record is processed, and it sets retB to
        ' 2.
        If bStop Then
            bStopIgnore = False
            retB = 2
            GoTo NormExit
        End If
        ' ProcessIt does the per-record work. The skip-range settings are cleared on both outcomes
        ' so they never reach the next file.
        If Not ProcessIt(OrderTotalsWorthBol, "") Then
            DoItWorthBol = False
            bStop = False
            SkipOrderNoTo = ""
            SkipOrderNoFrom = ""
            SkipOrderFromDate = Nothing
            SkipOrderToDate = Nothing
            If retB = 2 Then
                pOutReason = pOutReason & " canceled  "
                GoTo NormExit
            End If
        Else
            DoItWorthBol = True
            SkipOrderNoTo = ""
            SkipOrderNoFrom = ""
            SkipOrderFromDate = Nothing
            SkipOrderToDate = Nothing
            ' Purchase-order and shipping follow-up run only when a transaction was returned. The
            ' Ship* locals are passed in without ever being set here.
            If ThisTransRet IsNot Nothing Then
                frmPurchases.DoPurchaseOrderBreak(True, False)
                frmShipping.DoTheShipping(ThisTransRet, CustomerRet, ShipAddress1, ShipAddress2, ShipAddress3, ShipAddress4, ShipAddress5, ShipCity, ShipState, ShipOrderNo, ShipZIP, False, True, False, "O")
            End If
            If DoingXLS Then
                CloseSSBook(WB, False, "")
            End If
            If FormSettings.optPickDoAfterEachStoreImport.Checked Then
                FormSettings.PickTicketsWrite()
            End If
            If chkArchiveOrders.Checked Then
                ' Errors from closing the archive connection are ignored, and then the DetErr
                ' handler is restored.
                On Error Resume Next
                Conn.Close()
                ArchiveOpened = False

                On Error GoTo DetErr
            End If

            closeSS()
            bDownloadItemsOnly = False
            useMapName = ""
        End If
' Success, most failures and DetErr all arrive here. The skip settings are cleared again, the done
' array is written, and any open shipper files are closed.
NormExit:
        SkipOrderNoTo = ""
        SkipOrderNoFrom = ""
        SkipOrderFromDate = Nothing
        SkipOrderToDate = Nothing
        FileClose(1)
        WhereAT = "DIT, Write Done Array For This Interface "
        If Not WriteDoneArrayForThisStore("", Nothing, "OLD", -4, pOutReason) Then
            W = W
        End If
        ' From this point, errors are skipped for the rest of the function, so DetErr no longer
        ' catches them.
        On Error Resume Next
        For W = 0 To UBound(ShipperFileNosAR)
            If ShipperFileNosAR(W) > 0 Then
                W = W
                FileClose(ShipperFileNosAR(W))
            End If
        Next
        Msg = ""
        Dim NotFoundStr As String = ""
        Dim NotImportedStr As String = ""
        Dim SkipBol As Boolean = False
        ' For a FILE: order range, each requested invoice number is compared with the downloaded
        ' order IDs. A number with no matching ID goes to NotFoundStr, and one that matches an
        ' order not imported goes to NotImportedStr.
        If CartProfile = "ChannelAdvisors" Then
            If frmWebDownLoad.optOrderRange(ThisStoreNdx).Checked Then
                If UCase(frmWebDownLoad.txtFromOrder.Item(ThisStoreNdx).Text) = UCase("FILE:") Then '#274 Add File Name to run a specific file
                    For J = 0 To CAInvoiceNoCnt - 1
                        SkipBol = False
                        For M = 0 To OrderIDCnt - 1
                            If CAInvoiceNoAR(J) = OrderIDAR(M) Then
                                SkipBol = True
                                If OrderIDImportedAR(M) Then
                                    Exit For
                                Else
                                    NotImportedStr = NotImportedStr & OrderIDAR(M) & " "
                                End If
                            End If
                        Next
                        If Not SkipBol Then
                            NotFoundStr = NotFoundStr & CAInvoiceNoAR(J) & " "
                        End If
                    Next
                End If
            End If
        End If
        ' Each list is shown with Yes/No/Cancel. Cancel re-enables the controls and exits, while
        ' any other answer goes on.
        If NotFoundStr <> "" Then
            Msg = "The foundings orders were not found in the download" & vbNewLine & NotFoundStr

            DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel)
            If retB = MsgBoxResult.Cancel Then
                lblMsg.Text = "Importation terminated (CA232)"
                SetCtls(True)
                pOutReason = pOutReason & lblMsg.Text
                GoTo ExitIt
            End If
        End If
        If NotImportedStr <> "" Then
            Msg = "The foundings orders were not imported successfully from the download" & vbNewLine & NotImportedStr

            DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel)
            If retB = MsgBoxResult.Cancel Then
                lblMsg.Text = "Importation terminated (CA232B)"
                SetCtls(True)
                pOutReason = pOutReason & lblMsg.Text
                GoTo ExitIt
            End If
        End If
        GoTo ExitIt
' NoData is reached when the file runs out of records after a Cancel (retB 2), and DoIt returns
' False.
NoData:
        DoItWorthBol = False

' This is the common exit: it logs the result, closes file 1 and re-enables the controls.
ExitIt:
        fnDebug("Do It Exiting " & CStr(DoItWorthBol) & " " & pOutReason)
        CloseFileNo(1, True)
        SetCtls(True)
        Return DoItWorthBol

Err_Renamed:

        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do It No Data Err=" & Ern & " " & Erd
        If Err.Number = 62 Then
            Msg = "There was nothing in that file "
            fnDebug(Msg)
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate")
            FileClose(1)
            If MyTesting Then Stop : Resume
            Resume NormExit
        Else
            If MyTesting Then Stop : Resume
            DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate")
            FileClose(1)
            CloseFileNo(1, True)
        End If
        Return False

' DetErr records the error number and text. In testing it stops and retries the failing line;
' otherwise it reports the error and resumes at NormExit, so DoIt returns False.
DetErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do It Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate")
        Resume NormExit
    End Function

End Class
