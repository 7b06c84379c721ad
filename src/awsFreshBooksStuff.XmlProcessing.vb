Partial Module awsFreshBooksStuff
#Disable Warning BC42105 ' Function 'FBXMLProcessing' doesn't return a value on all code paths. Are you missing a 'Return' statement?
    ''' <summary>
    ''' Returns SetupOK after downloading payments and invoices, merging them and writing the .tdt
    ''' file. The early Exit Function paths never assign the result, so they return the Boolean
    ''' default, False.
    ''' </summary>
    Function FBXMLProcessing(Optional pDoingDownload As Boolean = True, Optional pXML As String = "") As Boolean
        ' Any runtime error jumps to L6, where a file lock can be retried and other errors are
        ' reported.
        On Error GoTo L6
        frmWebDownLoad.lblMsg.Text = "Downloading Payments "
        ' Payments are always requested first, so the payment tables are filled before the invoice
        ' merge reads them.
        DoingTransDetailsRequest = Replace(FBTransGetXML, FBTransTypeKW, FBPayment) 'Set up for Payments 
        DoingType = FBPayment
        FBInvoiceDetTagRows = 0
        FBPaymentDetTagRows = 0
        aaaBase.AaaTeXStatus = ""
        Dim i, n, x As Short
        Dim SetupOK As Boolean
        DoPaidOnly = False
        ' These defaults apply when TheSQLString does not parse.
        DoPayments = True ' We always do payments
        DoInvoices = True ' and Invoices
        DoEstimates = False

        If MyTesting Then
            DoEstimates = True
        End If

        Dim ARName As String() = Nothing
        Dim PropName As String() = Nothing
        Dim ARSearchCriteria As String() = Nothing
        'Parse for what Tables to Download
        If ParseSQLSelect(TheSQLString, ARName, PropName, ARSearchCriteria) Then
            DoPaidOnly = False
            DoPayments = False
            DoInvoices = False
            For i = 0 To UBound(ARName)
                If LCase(ARName(i)) = FBInvoice Then
                    DoInvoices = True
                ElseIf LCase(ARName(i)) = FBPayment Then
                    DoPayments = True
                ElseIf LCase(ARName(i)) = FBEstimate Then
                    DoEstimates = True
                ElseIf LCase(ARName(i)) = FBTimeEntries Then
                    DoTimeEntries = True
                ElseIf LCase(ARName(i)) = FBStaff Then
                    DoStaff = True
                ElseIf LCase(ARName(i)) = FBProjects Then
                    DoProjects = True
                ElseIf LCase(ARName(i)) = FBTasks Then
                    DoTasks = True
                End If
            Next
        End If
        Dim LastStoreName As String = ""
        Dim MsgStr As String = ""
        If Not GetDoneArrayForThisStore(-4, LastStoreName, MsgStr) Then
            i = i
        End If
        ' Status entries cover 201 records, and each detail table holds 101 tags by 201 records,
        ' allocated before the downloads fill them.
        aaaBase.AaaTeXStatusAR = New String(200) {}
        FBXMLInvoiceDetTagDataAR = New String(100, 200) {}
        FBXMLPaymentDetTagDataAR = New String(100, 200) {}
        FBXMLInvoiceDetTagHdrAR = New String(200) {}
        FBXMLPaymentDetTagHdrAR = New String(200) {}
        FBXMLInvoiceDetTagHdrNdx = 0
        FBXMLInvoiceDetTagHdrNdx = 0
        If DoPayments Then
            FBTable = FBPayment
            ' Fills the payment header, data, count and list arrays, with pXML and pDoingDownload
            ' passed straight through.
            SetupOK = SetupXMLAndGetAllPerType(FBPayment, FBXMLPaymentDetTagHdrNdx, FBXMLPaymentDetTagHdrAR, FBXMLPaymentDetTagDataAR, FBPaymentNoCnt, FBPaymentNoAR, FBXMLPaymentListTagNdx, FBXMLPaymentListFndTagsAR, FBXMLPaymentListTagDataAR, ThisFBXMLPaymentDetTagNdx, FBPaymentDetTagRows, pXML, pDoingDownload)
            If Not SetupOK Then
                Msg = "Download payments failed "
                frmWebDownLoad.lblMsg.Text = Msg
                ' A failed payment download stops here, before any invoice is requested or any
                ' file is written.
                DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel)
                Exit Function
            End If
        End If
        ' All merging and file writing happen inside this branch, so with DoInvoices off only the
        ' status messages at the end are set.
        If DoInvoices Then
            FBTable = FBInvoice
            frmWebDownLoad.lblMsg.Text = "Downloading Invoices "
            DoingTransDetailsRequest = Replace(FBTransGetXML, FBTransTypeKW, FBInvoice) 'Set up for Invoices
            DoingType = FBInvoice
            SetupOK = SetupXMLAndGetAllPerType(FBInvoice, FBXMLInvoiceDetTagHdrNdx, FBXMLInvoiceDetTagHdrAR, FBXMLInvoiceDetTagDataAR, FBInvoiceNoCnt, FBInvoiceNoAR, FBXMLInvoiceListTagNdx, FBXMLInvoiceListFndTagsAR, FBXMLInvoiceListTagDataAR, ThisFBXMLInvoiceDetTagNdx, FBInvoiceDetTagRows, pXML, pDoingDownload)
            If Not SetupOK Then
                Msg = "Download invoices  "
                frmWebDownLoad.lblMsg.Text = Msg
                DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNo)
                Exit Function
            End If
            Dim ck As Boolean = True
            PayInvIDPtr = -3
            InvIDPtr = -3
            Dim PayURLString As String = Join(FBXMLPaymentDetTagHdrAR, vbTab)
            ' Both id columns are found by exact tag name, and the search stops at the first hit.
            For i = 0 To (FBXMLInvoiceDetTagHdrNdx - 1)
                If (FBXMLInvoiceDetTagHdrAR(i)) <> "" And (FBXMLInvoiceDetTagHdrAR(i)) = "invoice:invoice_id" Then
                    InvIDPtr = i
                    Exit For
                End If
            Next
            For i = 0 To (FBXMLPaymentDetTagHdrNdx - 1)
                If (FBXMLPaymentDetTagHdrAR(i)) <> "" And (FBXMLPaymentDetTagHdrAR(i)) = "payment:invoice_id" Then
                    PayInvIDPtr = i
                    Exit For
                End If
            Next
            Dim col, ARNDX, PayNdx As Short
            col = 0
            ARNDX = 0
            ' With both header arrays at upper bound 200, ta is 400, so the combined header has
            ' 401 slots.
            Dim ta As Short = UBound(FBXMLInvoiceDetTagHdrAR) + UBound(FBXMLPaymentDetTagHdrAR)
            ' The first dimension is sized by the tags actually used; for example, 30 payment tags
            ' plus 40 invoice tags give slots 0 to 70.
            Dim tv As Short = FBXMLInvoiceDetTagHdrNdx + FBXMLPaymentDetTagHdrNdx
            ' Records get 400 as the upper bound, which leaves room for every invoice record plus
            ' payments that have no invoice.
            Dim call32 As Short = UBound(FBXMLInvoiceDetTagDataAR, 2) + UBound(FBXMLPaymentDetTagDataAR, 2)
            ReDim FBCombinedDetTagHdrAR(ta)
            ReDim FBCombinedDetTagDataAR(tv, call32)
            Dim PayIDVal, InvURLString As String
            'Make combined invoice and payment table 
            Dim s As Short
            ' Payment headers are copied out of the tab-joined string; the invoice loop below then
            ' writes from index FBXMLPaymentDetTagHdrNdx onward, so with 30 payment tags slots
            ' 0–29 are payment tags and slot 30 holds the first invoice tag.
            sAR = Split(PayURLString, vbTab)
            sarCnt = UBound(sAR)
            For i = 0 To FBXMLPaymentDetTagHdrNdx
                FBCombinedDetTagHdrAR(i) = sAR(i)
            Next
            For i = 0 To FBXMLInvoiceDetTagHdrNdx
                FBCombinedDetTagHdrAR(i + FBXMLPaymentDetTagHdrNdx) = FBXMLInvoiceDetTagHdrAR(i)
            Next
            If InvIDPtr < 0 Then
                i = i
            End If
            ' Invoice record k becomes combined column k, and its tags land below the payment tag
            ' rows.
            For ARNDX = 0 To UBound(FBXMLInvoiceDetTagDataAR, 2)
                col = ARNDX
                PayIDVal = ""
                If InvIDPtr > -1 Then
                    PayIDVal = UCase(FBXMLInvoiceDetTagDataAR(InvIDPtr, ARNDX))
                End If
                ' s is the row offset where invoice tags start in the combined table.
                s = (FBXMLPaymentDetTagHdrNdx)
                If Val(PayIDVal) = 116 Then
                    i = i
                End If
                For n = 0 To UBound(FBXMLInvoiceDetTagDataAR)
                    If s <> 0 Then
                        i = i
                    End If
                    x = s + n
                    ' Copying stops once offset plus tag index passes the combined first
                    ' dimension, so extra invoice tags are dropped.
                    If x > UBound(FBCombinedDetTagDataAR) Then 'Bejaysus to big for tha array
                        Exit For
                    End If
                    FBCombinedDetTagDataAR(x, col) = FBXMLInvoiceDetTagDataAR(n, ARNDX)
                Next
                i = i
                ' Searches every payment for one whose invoice id matches this invoice's id,
                ' comparing both upper-cased.
                For PayNdx = 0 To UBound(FBXMLPaymentDetTagDataAR, 2)
                    InvURLString = ""
                    If PayInvIDPtr > -1 Then
                        InvURLString = UCase(FBXMLPaymentDetTagDataAR(PayInvIDPtr, PayNdx))
                    End If
                    If Val(PayIDVal) = 116 Then
                        i = i
                    End If
                    ' An empty invoice id never matches, so an invoice without an id keeps empty
                    ' payment rows.
                    If PayIDVal = InvURLString And PayIDVal <> "" Then
                        For s = 0 To (FBXMLPaymentDetTagHdrNdx - 1)
                            ' The payment fields fill rows 0 to FBXMLPaymentDetTagHdrNdx-1 of the
                            ' invoice's column, so the row carries both payment and invoice data.
                            FBCombinedDetTagDataAR(s, col) = FBXMLPaymentDetTagDataAR(s, PayNdx)  'Combine Pay and Inv data
                        Next
                        'Flag payment taged
                        FBXMLPaymentDetTagDataAR(PayInvIDPtr, PayNdx) = "~" & FBXMLPaymentDetTagDataAR(PayInvIDPtr, PayNdx)  'Flag Invoice tga if used
                        ' Only the first matching payment is merged into each invoice; the jump
                        ' moves on to the next invoice.
                        GoTo L0
                    End If
                    i = i
                Next
                i = i
L0:
            Next
            i = i
            ' Payments not merged with any invoice are appended as columns of their own, starting
            ' from the current col and advancing one column per payment.
            If PayInvIDPtr > -1 Then
                For PayNdx = 0 To UBound(FBXMLPaymentDetTagDataAR, 2) 'Move all unused Payments to the File
                    If Left(FBXMLPaymentDetTagDataAR(PayInvIDPtr, PayNdx), 1) <> "~" And FBXMLPaymentDetTagDataAR(PayInvIDPtr, PayNdx) <> "" Then
                        Dim TheOrderID As String = FBXMLPaymentDetTagDataAR(PayInvIDPtr, PayNdx)
                        Dim OKToWriteOrderFile = False
                        For s = 0 To (FBXMLPaymentDetTagHdrNdx - 1)
                            FBCombinedDetTagDataAR(s, col) = FBXMLPaymentDetTagDataAR(s, PayNdx)  'Combine Pay and Inv data
                        Next
                        col += 1
                    End If
                Next
            End If
            i = i
            ' For each entry in PayIDsAR not marked "~", the payment record with the same index is
            ' copied to column col, and the customer name is then filled in from an invoice row of
            ' the same client.
            For ARNDX = 0 To PayIDsNdx - 1
                If Left(PayIDsAR(ARNDX), 1) <> "~" Then
                    i = i
                    n = UBound(FBCombinedDetTagDataAR, 1)
                    i = i
                    If col >= UBound(FBCombinedDetTagDataAR, 2) Then
                        ReDim Preserve FBCombinedDetTagDataAR(UBound(FBCombinedDetTagDataAR, 1), col + 1)
                    End If
                    For s = 0 To (FBXMLPaymentDetTagHdrNdx - 1)
                        FBCombinedDetTagDataAR(s, col) = FBXMLPaymentDetTagDataAR(s, ARNDX)  'Combine Pay and Inv data
                    Next
                    ' ClientIDCol starts at -4, but the other column variables stay at the Short
                    ' default 0 when their tag is absent, which is why they are tested with > 0.
                    Const NotFound As Integer = -4
                    Dim ClientIDCol, OrgCol, FirstNameCol, LastNameCol, AaaTeXInvCol As Short
                    ClientIDCol = NotFound
                    For s = 0 To UBound(FBCombinedDetTagHdrAR)
                        If FBCombinedDetTagHdrAR(s) = "payment:client_id" Then
                            ClientIDCol = s
                        End If
                        If FBCombinedDetTagHdrAR(s) = "invoice:organization" Then
                            OrgCol = s
                        End If
                        If FBCombinedDetTagHdrAR(s) = "invoice:first_name" Then
                            FirstNameCol = s
                        End If
                        If FBCombinedDetTagHdrAR(s) = "invoice:last_name" Then
                            LastNameCol = s
                        End If
                        If FBCombinedDetTagHdrAR(s) = "invoice:invoice_id" Then
                            AaaTeXInvCol = s
                        End If
                        ' Header slots are filled from the front, so the first empty one ends the
                        ' search.
                        If FBCombinedDetTagHdrAR(s) = "" Then
                            Exit For
                        End If
                    Next
                    ' Needs both the payment client id column and the invoice id column; col
                    ' advances only when both are present.
                    If ClientIDCol >= 0 And AaaTeXInvCol > 0 Then
                        Dim PayClientNameID As String = UCase(FBCombinedDetTagDataAR(ClientIDCol, col))
                        ' Looks for the first column with the same upper-cased client id and a
                        ' non-empty invoice id, meaning a merged invoice row for the same
                        ' customer.
                        For n = 0 To UBound(FBCombinedDetTagDataAR, 2)
                            If PayClientNameID = UCase(FBCombinedDetTagDataAR(ClientIDCol, n)) And FBCombinedDetTagDataAR(AaaTeXInvCol, n) <> "" Then
                                Exit For
                            End If
                        Next
                        ' When n reaches the last column index, the entry counts as having no
                        ' match and no names are copied.
                        If n >= UBound(FBCombinedDetTagDataAR, 2) Then
                            i = i
                        Else

                            ' Copies organization, first name and last name from the matched
                            ' invoice row into this payment-only row.
                            If OrgCol > 0 Then
                                FBCombinedDetTagDataAR(OrgCol, col) = FBCombinedDetTagDataAR(OrgCol, n)
                            End If
                            If FirstNameCol > 0 Then
                                FBCombinedDetTagDataAR(FirstNameCol, col) = FBCombinedDetTagDataAR(FirstNameCol, n)
                            End If
                            If LastNameCol > 0 Then
                                FBCombinedDetTagDataAR(LastNameCol, col) = FBCombinedDetTagDataAR(LastNameCol, n)
                            End If
                        End If
                        col += 1
                    End If
                End If
            Next
            Dim StoreName As String
            StoreName = frmMain.txtStoreName(ThisStoreNdx).Text
            Dim DateTimeStr As String = ""
            ' The date-time suffix is built only outside testing and only when the settings box is
            ' checked.
            If Not MyTesting And frmSettings.chkPutDateTimeInFileName.Checked Then
                DateTimeStr = "_" & GetDateTimeString()
            End If
            If StoreName = "" Then
                ' The store box text takes precedence; the combo text and the date-time suffix are
                ' used only when that box is empty. For example, an empty box, the combo "Main"
                ' and no suffix give Pth & "AaaTeXDownloadMain.tdt".
                StoreName = frmMain.cboStoreCurrent.Text & DateTimeStr
            End If
            FileToImport = Pth & "AaaTeXDownload" & StoreName & ".tdt"
            ' Closes file number 102 in case an earlier run left it open; the error from closing
            ' an unopened file is ignored before normal handling is restored.
            On Error Resume Next
            FileClose(102)
            On Error GoTo L6
            ' TheFFN is recorded so that the file-lock message in L6 can name the file.
            TheFFN = FileToImport
            ' Output mode replaces any existing file of the same name.
            FileOpen(102, FileToImport, OpenMode.Output)
            ' StoreName is reused from here on as the line buffer for each output row.
            StoreName = ""
            For i = 0 To UBound(FBCombinedDetTagHdrAR)
                StoreName = StoreName & FBCombinedDetTagHdrAR(i) & vbTab
            Next
            ' The header line is written only when at least one combined tag name is non-empty,
            ' and it is prefixed by four fixed column names.
            If StoreName <> "" And Join(FBCombinedDetTagHdrAR, "") <> "" Then
                PrintLine(102, "AaaTeXStatus" & vbTab & "Table" & vbTab & "Email" & vbTab & "UserName" & vbTab & StoreName)
                OutCnt += 1
            End If
            ' Each record column becomes one tab-separated line, with a tab after every field.
            For i = 0 To UBound(FBCombinedDetTagDataAR, 2)
                StoreName = ""
                For n = 0 To UBound(FBCombinedDetTagDataAR, 1)
                    StoreName = StoreName & FBCombinedDetTagDataAR(n, i) & vbTab
                Next
                x = FBInvoiceDetTagRows + FBPaymentDetTagRows
                ' Rows whose first ten fields are empty are skipped, which drops unused record
                ' slots in the oversized table.
                If StoreName <> "" And Left(StoreName, XMLGenTagDetailLevEn) <> vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab Then
                    ' With DoPaidOnly set, a row is written only when its first field is
                    ' non-empty.
                    If DoPaidOnly = False Or (DoPaidOnly And FBCombinedDetTagDataAR(0, i) <> "") Then 'First column can be Payment or AmountDue col 
                        ' Each data line starts with its status entry, the table name (invoice at
                        ' this point), the email and the user name, matching the four header
                        ' columns.
                        PrintLine(102, If(i <= UBound(AaaTeXStatusAR), AaaTeXStatusAR(i), "") & vbTab & FBTable & vbTab & FBEmail & vbTab & FBUserName & vbTab & StoreName)
                        OutCnt += 1
                    End If
                Else
                    i = i
                End If
            Next
            AaaTeXStatus = ""
            ' Estimates are handled while file 102 is still open, before it is closed.
            If DoEstimates Then 'THIS IS WHERE TO ADD THE ESTIMATES 
                If Not DoFBEstimates(pXML, True) Then
                    i = i
                End If
            End If
            FileClose(102)
            ' Resetting OutCnt lets the next run count its lines from zero.
            OutCnt = 0
        End If
        frmWebDownLoad.lblMsg.Text = "Complete Last File to import=" & FileToImport
        i = i
        frmMain.lblMsg.Text = frmWebDownLoad.lblMsg.Text
        MsgStr = "FB XML Process " & frmMain.lblMsg.Text & " " & CStr(False)
        fnDebug(MsgStr, 5, False, True, True)
        ' Returns the result of the invoice setup, or the payment setup when invoices were not
        ' requested.
        FBXMLProcessing = SetupOK
        Exit Function
L6:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "FB XML Processing Err=" & Ern & " hex(" & Hex(Ern) & ") " & Erd
        ' Runtime error 70 (permission denied) is treated as another process locking the output
        ' file; when retB holds Yes, Resume retries the statement that failed.
        If Ern = 70 Then
            Msg = "There is a file lock on " & TheFFN & " by another process. Please free the file then hit YES"
            DoErrorsNoReturnCancelStop(Msg, "ERROR" & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel)
            If retB = MsgBoxResult.Yes Then
                Resume
            End If
        End If
        ' In testing mode, the handler breaks into the debugger and then retries the failing
        ' statement.
        If MyTesting Then
            Stop
            Resume
        End If
        ' Other errors are reported; the function then ends without assigning a result, so it
        ' returns False.
        FileClose(102)
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNo)
    End Function
#Enable Warning BC42105 ' Function 'FBXMLProcessing' doesn't return a value on all code paths. Are you missing a 'Return' statement?

End Module
