Partial Module aaaBase

    ''' <summary>
    ''' Resets the module's working lists to empty starting sizes and reloads defaults, program
    ''' field names and character-replacement tables, so it must run before any import uses these
    ''' arrays.
    ''' </summary>
    Public Sub HouseKeeper()
        fnDebug("House Keeper Entered ", 5, False, True, True, False, False, 100000, 10000000L)
        iThreshIsErr = 9

        Dim i As Object
        DBAliasNdx = 0
        ' ReDim without Preserve discards any earlier entries, leaving six empty slots (0 through
        ' 5) for each list.
        ReDim DBsNamesAR(DBAliasNdx + 5)
        ReDim DBsAliasAR(DBAliasNdx + 5)
        DoColNames()
        POVNdx = 0
        ' The four purchase-order lists are kept the same size, two slots each, so one POVNdx
        ' index addresses matching entries in all of them.
        ReDim POVendorsAR(POVNdx + 1)
        ReDim RequestMsgSetPOAR(POVNdx + 1)
        ReDim ResponseMsgSetPOAR(POVNdx + 1)
        ReDim PurchaseOrderAddAR(POVNdx + 1)
        SetupDefaultIniValues()
        i = 3
        '*****************************
        ' IgnoreKeyWords - for saving
        ' Key words above are actually ini lines and are here
        ' to prevent the ini from being changed at all
        ' future changes in this form will also take effect
        ' If not on the IgnoreKeyWord list, the ini line will be modified
        ' so that is stays "standard"


        ReDim IniIgnoreKWAR(i)
        ' All seven ini lists are sized together to indexes 0 through 3 so that the same i
        ' addresses related entries across them.
        ReDim IniIgnoreKWFormAR(i)
        ReDim IniRepKWAR(i)
        ReDim IniRepKWFormAR(i)
        ReDim IniIgnoreKWValAR(i)
        ReDim IniFndValAR(i)
        ReDim IniRepValAR(i)

        ' Entry 0 pairs an ini key to keep unchanged with a replacement key and the forms they
        ' belong to.
        i = 0
        IniIgnoreKWAR(i) = "chkMultiSendSyncs"
        IniIgnoreKWFormAR(i) = "frmSettingsBase"
        IniRepKWAR(i) = "chkCAMultiSendSyncs"
        IniRepKWFormAR(i) = "frmSettings"


        i += 1
        IniIgnoreKWAR(i) = "txtDebugLevel"
        IniIgnoreKWFormAR(i) = "frmSpecial"

        IniRepKWFormAR(i) = "frmSettingsBase"

        i += 1

        ' i is 2 after the last increment, so stepping back to 1 makes the Preserve resizes below
        ' keep exactly entries 0 and 1 and drop the unused slots 2 and 3.
        i -= 1
        ReDim Preserve IniIgnoreKWAR(i)
        ReDim Preserve IniIgnoreKWFormAR(i)
        ReDim Preserve IniRepKWAR(i)
        ReDim Preserve IniRepKWFormAR(i)
        ReDim Preserve IniIgnoreKWValAR(i)
        ReDim Preserve IniFndValAR(i)
        ReDim Preserve IniRepValAR(i)
        ' PgmNamesAR must be sized to FldsMax before LoadPgmNamesNew runs, since that call fills
        ' it.
        ReDim PgmNamesAR(FldsMax)
        LoadPgmNamesNew()
        ' The three loader results are tested but neither branch acts on them, so a failed load
        ' does not stop HouseKeeper.
        If LoadReplaceCharsDat() = False Then
        End If
        If LoadPgmReplaceChars() = False Then
        End If
        If LoadHtmlReplaceChars() = False Then
        End If
    End Sub

    ''' <summary>
    ''' Fills the keyword tables for each store type; the keywords are the names used for date,
    ''' time, order-number and order-ID ranges, plus the line-break marker and file type where a
    ''' store has them.
    ''' </summary>
    Public Sub SetUpVariablesFromCart()
        On Error GoTo ErrHandler

        ' When thisPV is 1 the tables are left exactly as they were.
        If thisPV = 1 Then Exit Sub


        KWSFromDateAR(ccosCommerce) = "FromDate"
        KWSToDateAR(ccosCommerce) = "ToDate"
        KWSFromOrderAR(ccosCommerce) = "FromOrder"
        KWSToOrderAR(ccosCommerce) = "ToOrder"
        KWSLastOrderAR(ccosCommerce) = "FromLastOrder"
        KWSFromOrderIDAR(ccosCommerce) = "FromOrderID"
        KWSToOrderIDAR(ccosCommerce) = "ToOrderID"
        KWSCartCRLFar(ccosCommerce) = "^crlf^"

        KWSFromDateAR(ccDiamond) = "fromDate"
        KWSToDateAR(ccDiamond) = "toDate"
        KWSFromOrderAR(ccDiamond) = "fromOrder"
        KWSToOrderAR(ccDiamond) = "toOrder"
        KWSLastOrderAR(ccDiamond) = "lastOrder"
        KWSFromOrderIDAR(ccDiamond) = "FromOrderID"
        KWSToOrderIDAR(ccDiamond) = "ToOrderID"
        KWSCartCRLFar(ccDiamond) = "^crlf^"

        ' This store type reuses one column name for both ends of a range, so the same keyword
        ' serves as its from and to value, and no line-break marker is set for it.
        KWSFromDateAR(ccosCommerceODBC) = "order_date"
        KWSToDateAR(ccosCommerceODBC) = "order_date"
        KWSFromOrderAR(ccosCommerceODBC) = "order_number"
        KWSToOrderAR(ccosCommerceODBC) = "order_number"
        KWSLastOrderAR(ccosCommerceODBC) = "order_number"
        KWSFromOrderIDAR(ccosCommerceODBC) = "FromOrderID"
        KWSToOrderIDAR(ccosCommerceODBC) = "ToOrderID"

        KWSFromDateAR(ccCustomCartDownload) = "FromDate"
        KWSToDateAR(ccCustomCartDownload) = "ToDate"
        KWSFromOrderAR(ccCustomCartDownload) = "FromOrder"
        KWSToOrderAR(ccCustomCartDownload) = "ToOrder"
        KWSLastOrderAR(ccCustomCartDownload) = "FromLastOrder"
        KWSFromOrderIDAR(ccCustomCartDownload) = "FromOrderID"
        KWSToOrderIDAR(ccCustomCartDownload) = "ToOrderID"
        KWSCartCRLFar(ccCustomCartDownload) = "^crlf^"

        KWSFromDateAR(ccECommerceTemplatesDownload) = "FromDate"
        KWSToDateAR(ccECommerceTemplatesDownload) = "ToDate"
        KWSFromOrderAR(ccECommerceTemplatesDownload) = "FromOrder"
        KWSToOrderAR(ccECommerceTemplatesDownload) = "ToOrder"
        KWSLastOrderAR(ccECommerceTemplatesDownload) = "FromLastOrder"
        KWSFromOrderIDAR(ccECommerceTemplatesDownload) = "FromOrderID"
        KWSToOrderIDAR(ccECommerceTemplatesDownload) = "ToOrderID"
        KWSCartCRLFar(ccECommerceTemplatesDownload) = "^crlf^"

        KWSFromDateAR(ccCartKeeper) = "FromDate"
        KWSToDateAR(ccCartKeeper) = "ToDate"
        KWSFromOrderAR(ccCartKeeper) = "FromOrder"
        KWSToOrderAR(ccCartKeeper) = "ToOrder"
        KWSLastOrderAR(ccCartKeeper) = "FromLastOrder"
        KWSFromOrderIDAR(ccCartKeeper) = "FromOrderID"
        KWSToOrderIDAR(ccCartKeeper) = "ToOrderID"
        KWSCartCRLFar(ccCartKeeper) = "^crlf^"

        KWSFromDateAR(ccPDGCart) = "FromDate"
        KWSToDateAR(ccPDGCart) = "ToDate"
        KWSFromOrderAR(ccPDGCart) = "FromOrder"
        KWSToOrderAR(ccPDGCart) = "ToOrder"
        KWSLastOrderAR(ccPDGCart) = "FromLastOrder"
        KWSFromOrderIDAR(ccPDGCart) = "FromOrderID"
        KWSToOrderIDAR(ccPDGCart) = "ToOrderID"
        KWSCartCRLFar(ccPDGCart) = "^crlf^"
        ' Only this store type and ccAllCarts get a file type; the others leave KWSCartFTypeAR
        ' untouched.
        KWSCartFTypeAR(ccPDGCart) = "csv"


        ' ccAllCarts is the only type that also sets the time-range, last-date, last-time,
        ' last-order-ID and last-imported keywords.
        KWSFromDateAR(ccAllCarts) = "FromDate"
        KWSToDateAR(ccAllCarts) = "ToDate"
        KWSFromTimeAR(ccAllCarts) = "FromTime"
        KWSToTimeAR(ccAllCarts) = "ToTime"
        KWSLastDateAR(ccAllCarts) = "LastOrderDate"
        KWSLastTimeAR(ccAllCarts) = "LastOrderTime"
        KWSFromOrderAR(ccAllCarts) = "FromOrder"
        KWSToOrderAR(ccAllCarts) = "ToOrder"
        KWSLastOrderAR(ccAllCarts) = "FromLastOrder"
        KWSFromOrderIDAR(ccAllCarts) = "FromOrderID"
        KWSToOrderIDAR(ccAllCarts) = "ToOrderID"
        KWSLastOrderIDAR(ccAllCarts) = "LastOrderID"
        KWSLastImporterOrderIDAR(ccAllCarts) = "LastImportedOrderID"
        KWSLastImporterOrderAR(ccAllCarts) = "LastImportedOrder"
        KWSCartCRLFar(ccAllCarts) = "^crlf^"
        KWSCartFTypeAR(ccAllCarts) = "txt"


        Exit Sub

ErrHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Set UP Variables From Cart Err=" & Ern & " " & Erd
        ' This one error number resumes at the statement after the failure, so the remaining
        ' keyword assignments still run.
        If Ern = -2147220725 Then
            Resume Next
        End If
        If MyTesting Then
            ' In testing mode the debugger breaks and Resume retries the failing statement.
            Stop
            Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Sub

    ''' <summary>
    ''' Looks up the program field pDat in the current order's Flds through TheNdxAR, shortens it to
    ''' the request object's maximum length, optionally runs it through ParseInput, and passes the
    ''' result to QBPOSSetVal.
    ''' </summary>
    Public Sub QBPOSSetValNdx(pObj As Object, ByRef pDat As Short, Optional ByRef pBlanksOK As Boolean = False, Optional ByRef pOffSet As Integer = 0, Optional ByVal pDoParseInput As Boolean = True)
        Dim DataWObj As Object
        Dim SavDataWObj As Object
        Dim MaxLen As Object
        DataWObj = 0
        On Error GoTo ErrHandler

        ' A negative TheNdxAR entry means the field is not mapped for this order, so nothing is
        ' written to pObj.
        If TheNdxAR(pDat) < 0 Then
            Exit Sub
        End If
        DataWObj = Flds(TheNdxAR(pDat) + pOffSet)
        ' The blank test reads the column shifted by pOffSet; an empty value is skipped unless
        ' pBlanksOK is True.
        If Len(Flds(TheNdxAR(pDat) + pOffSet)) = 0 Then
            If pBlanksOK = False Then
                Exit Sub
            End If
        End If
        ' Resume Next here means a failure while reading the maximum length or shortening is
        ' passed over, and the value carries on unshortened.
        On Error Resume Next
        MaxLen = pObj.GetMaxLength

        SavDataWObj = Flds(TheNdxAR(pDat) + pOffSet)
        If Len(Flds(TheNdxAR(pDat) + pOffSet)) > Val(MaxLen) Then
            ' A maximum of zero or less leaves the value whole; otherwise, for example with a
            ' maximum of 30 and a 40-character field, Left keeps the first 30 characters of the
            ' offset column and a debug line is logged.
            If Val(MaxLen) > 0 Then
                Msg = "Length Exceeded Maximum - truncating " & Flds(TheNdxAR(pDat) + pOffSet)
                fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
                DataWObj = Left(Flds(TheNdxAR(pDat) + pOffSet), MaxLen)
            End If
        End If

        On Error GoTo ErrHandler

        ' ParseInput works on the value after shortening, so whatever it returns is not
        ' length-checked again before QBPOSSetVal.
        If pDoParseInput Then DataWObj = ParseInput(DataWObj, "", pDat, pOffSet, False, "")
        QBPOSSetVal(pObj, DataWObj, pBlanksOK, "", Nothing, 0, True)
        DataWObj = SavDataWObj
        Exit Sub

ErrHandler:

        Ern = Err.Number
        Erd = Err.Description
        Msg = "QB Set Val Ndx Err=" & Ern & " " & Erd & ControlChars.NewLine & "Data=" & SavDataWObj
        If MyTesting Then
            Stop
            Exit Sub
            Resume
        End If
        Msg = "Bad data received" & ControlChars.NewLine & Msg
        ' Outside testing mode the error is reported together with the data that failed.
        DoErrorsNoReturnStd(Msg, ErrorToString(), "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Sub

    ''' <summary>
    ''' When the name-conform option on frmMain is checked, passes the billing and shipping names
    ''' and first address lines of pFlds through NameConform, writing the results back into the
    ''' caller's array in place.
    ''' </summary>
    Public Sub DoNamesConform(ByRef pFlds As Object)
        On Error GoTo ErrHandler
        fnDebug("Do Names Conform ", 5, False, True, True, False, False, 100000, 10000000L)
        With frmMain

            If .chkNameConform.Checked Then

                ' Each field is changed only when its TheNdxAR entry is at least 0 and below
                ' UBound(pFlds); unmapped fields and indexes at or past UBound are left as they
                ' are.
                If (TheNdxAR(pgmFName) > -1) AndAlso (TheNdxAR(pgmFName) < UBound(pFlds)) Then
                    pFlds(TheNdxAR(pgmFName)) = NameConform(pFlds(TheNdxAR(pgmFName)))
                End If
                If (TheNdxAR(pgmFBADDR1) > -1) AndAlso (TheNdxAR(pgmFBADDR1) < UBound(pFlds)) Then
                    pFlds(TheNdxAR(pgmFBADDR1)) = NameConform(pFlds(TheNdxAR(pgmFBADDR1)))
                End If
                If (TheNdxAR(pgmFSADDR1) > -1) AndAlso (TheNdxAR(pgmFSADDR1) < UBound(pFlds)) Then
                    pFlds(TheNdxAR(pgmFSADDR1)) = NameConform(pFlds(TheNdxAR(pgmFSADDR1)))
                End If

                If (TheNdxAR(pgmFFname) > -1) AndAlso (TheNdxAR(pgmFFname) < UBound(pFlds)) Then
                    pFlds(TheNdxAR(pgmFFname)) = NameConform(pFlds(TheNdxAR(pgmFFname)))
                End If
                If (TheNdxAR(pgmFLname) > -1) AndAlso (TheNdxAR(pgmFLname) < UBound(pFlds)) Then
                    pFlds(TheNdxAR(pgmFLname)) = NameConform(pFlds(TheNdxAR(pgmFLname)))
                End If

                If (TheNdxAR(pgmFSFName) > -1) AndAlso (TheNdxAR(pgmFSFName) < UBound(pFlds)) Then
                    pFlds(TheNdxAR(pgmFSFName)) = NameConform(pFlds(TheNdxAR(pgmFSFName)))
                End If
                If (TheNdxAR(pgmFSLName) > -1) AndAlso (TheNdxAR(pgmFSLName) < UBound(pFlds)) Then
                    pFlds(TheNdxAR(pgmFSLName)) = NameConform(pFlds(TheNdxAR(pgmFSLName)))
                End If
            End If
        End With
        Exit Sub

ErrHandler:

        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Name Conform Err=" & Ern & " " & Erd & ControlChars.NewLine & "Data="
        If MyTesting Then
            Stop
            Exit Sub
            Resume
        End If
        ' Unchecking the option makes later calls skip all conforming after the first failure.
        frmMain.chkNameConform.Checked = False
        Msg = "Could not conform the name - function being turned off" & ControlChars.NewLine & Msg
        DoErrorsNoReturnStd(Msg, ErrorToString(), "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Sub
End Module
