Imports VelmeLor.CommonM

Partial Module awsFreshBooksStuff
    'Sub-system specific

    Private Const XMLGenTagShippingStatusFilterEn As Integer = 23

    Private Const FBTransTypeKW As String = "%transtype%"
    Private Const FBEstimate As String = "estimate"

    ''' <summary>
    ''' Returns True only when the fetch succeeded and rows were processed; any runtime error jumps
    ''' to ErrorHandler, and Exit Function there returns the Boolean default, False.
    ''' </summary>
    Private Function DoFBEstimates(ByVal pXML As String, Optional pDoingDownload As Boolean = True) As Boolean
        On Error GoTo ErrorHandler
        Dim NotEOF As Boolean, sNum As String = ""
        Dim cntr2 As Int16, i As Short, j As Short, ndx As Short, strt As Int16, n As Short, p As Short
        Dim str As String, s2 As String

        FBTable = FBEstimate
        frmWebDownLoad.lblMsg.Text = "Downloading estimate"
        DoingTransDetailsRequest = Replace(FBTransGetXML, FBTransTypeKW, FBEstimate)
        DoingType = FBEstimate
        ' The invoice header, data, list and invoice number arrays and counters are all handed to
        ' this call; the remaining steps read them, so a False result must stop processing before
        ' they are used.
        NotEOF = SetupXMLAndGetAllPerType(FBEstimate, FBXMLInvoiceDetTagHdrNdx, FBXMLInvoiceDetTagHdrAR, FBXMLInvoiceDetTagDataAR,
                                        FBInvoiceNoCnt, FBInvoiceNoAR,
                                        FBXMLInvoiceListTagNdx, FBXMLInvoiceListFndTagsAR, FBXMLInvoiceListTagDataAR,
                                        ThisFBXMLInvoiceDetTagNdx, FBInvoiceDetTagRows, pXML,
                                        pDoingDownload)
        If Not NotEOF Then
            Msg = "Download invoices  "
            frmWebDownLoad.lblMsg.Text = Msg
            DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, _
                  "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            Return False
        End If

        PayInvIDPtr = -3 : InvIDPtr = -3

        ' The payment header is saved as one tab-joined string here and split back into sAR when
        ' the combined header is rebuilt.
        s2 = Join(FBXMLPaymentDetTagHdrAR, vbTab)

        ' Only the first HdrNdx entries are searched, so a matching tag placed beyond the filled
        ' count is never found.
        For i = 0 To FBXMLInvoiceDetTagHdrNdx - 1
            If Not FBXMLInvoiceDetTagHdrAR(i) = "" And FBXMLInvoiceDetTagHdrAR(i) = "invoice:invoice_id" Then
                InvIDPtr = i
                Exit For
            End If
        Next i
        For i = 0 To FBXMLPaymentDetTagHdrNdx - 1
            If Not FBXMLPaymentDetTagHdrAR(i) = "" And FBXMLPaymentDetTagHdrAR(i) = "payment:invoice_id" Then
                PayInvIDPtr = i
                Exit For
            End If
        Next i

        cntr2 = 0
        '-- create an array large enough to hold all
        ' the dimension of the tag header array =
        ' dimension of the invoice tag + the dimension of the payment tag
        ' array size = invoices + payments
        Dim FBCombinedDetTagHdrAA() As String = FBCombinedDetTagHdrAR
        Dim FBCombinedDetTagHdrAB() As String, PFBCombinedDetTagHdrAC() As Short, FBCombinedDetTagHdrAD() As String

        ' the dimension of the tag header array =
        ' dimension of the invoice tag + the dimension of the payment tag
        ' array size = invoices + payments
        i = UBound(FBXMLInvoiceDetTagHdrAR) + UBound(FBXMLPaymentDetTagHdrAR)
        ' the second dimension = the number of invoice tags + number of payment tags
        '  array size = number of invoice tags + number of payment tags
        j = FBXMLInvoiceDetTagHdrNdx + FBXMLPaymentDetTagHdrNdx
        ' Repeat dimension size of invoice transactions + size of payment transactions
        '  array size = invoice tags + payment tags
        ndx = UBound(FBXMLInvoiceDetTagDataAR, 2) + UBound(FBXMLPaymentDetTagDataAR, 2)

        '+++++++++++++++++++++++++++++++++++++++++++++
        ReDim FBCombinedDetTagHdrAA(i)            ' array size = invoices + payments
        ' Each array gets the combined upper bound; for example, invoice header UBound 9 plus
        ' payment UBound 4 gives i = 13, so 14 slots.
        ReDim FBCombinedDetTagHdrAD(i)            ' array size = invoices + payments
        ReDim PFBCombinedDetTagHdrAC(i)
        ReDim FBCombinedDetTagHdrAB(i)

        ' -- we now reset the PFBCombinedDetTagHdrAC array to have -33 in every element
        '    indicating it has been filled in yet or not
        For n = 0 To UBound(PFBCombinedDetTagHdrAC)
            ' -33 marks a column with no match in the previous header; the placement loop treats
            ' any value of zero or below as no match.
            PFBCombinedDetTagHdrAC(n) = -33
        Next n
        '-- populate the second array (...AB) with only the "pure" tag header fields of
        '   the combined header array by removing the source AR.record designation
        For n = 0 To i

            ' The previous combined header must hold at least i + 1 entries, or the index error
            ' goes to ErrorHandler.
            FBCombinedDetTagHdrAB(n) = FBCombinedDetTagHdrAR(n)
            p = InStr(FBCombinedDetTagHdrAB(n), ":")
            If p > 0 Then
                ' Strips the source prefix, so "invoice:invoice_id" (colon at position 8) becomes
                ' "invoice_id", letting payment and invoice names compare by field alone.
                FBCombinedDetTagHdrAB(n) = Mid(FBCombinedDetTagHdrAB(n), p + 1)
            End If
        Next

        ' if the combined header is empty leave it, otherwise rebuild it
        ' from the payment and invoice header fields

        If FBCombinedDetTagHdrAR(0) = "" Then
            i = i
        Else
            ' The record dimension ndx is the sum of both sources' record upper bounds; ReDim
            ' without Preserve discards any data already in the combined arrays.
            j = UBound(FBCombinedDetTagDataAR, 1)
            ReDim FBCombinedDetTagHdrAR(i)
            ReDim FBCombinedDetTagDataAR(0 To j, 0 To ndx)

            sAR = Split(s2, vbTab)
            sarCnt = UBound(sAR)

            ' store the payment tag header fields in the FBcombinedDetTagHdr array
            For i = 0 To FBXMLPaymentDetTagHdrNdx
                ' Payment fields fill positions 0 through FBXMLPaymentDetTagHdrNdx, and invoice
                ' field 0 is then written at FBXMLPaymentDetTagHdrNdx, replacing the payment entry
                ' stored there.
                FBCombinedDetTagHdrAR(i) = sAR(i)
            Next i

            ' we now add the invoice header fields onto the end of the FBCombinedHdr array
            For i = 0 To FBXMLInvoiceDetTagHdrNdx
                FBCombinedDetTagHdrAR(i + FBXMLPaymentDetTagHdrNdx) = FBXMLInvoiceDetTagHdrAR(i)
            Next i
        End If
        i = i

        For n = 0 To UBound(FBCombinedDetTagHdrAR)
            FBCombinedDetTagHdrAD(n) = FBCombinedDetTagHdrAR(n)
            p = InStr(FBCombinedDetTagHdrAD(n), ":")
            If p > 0 Then
                FBCombinedDetTagHdrAD(n) = Mid(FBCombinedDetTagHdrAD(n), p + 1)
            End If
        Next

        i = i

        ' -- now we search for the del/lines data array position in the standard header array
        '    to get the position of the concatinated data in the extracted data from the database
        For n = 0 To UBound(FBCombinedDetTagHdrAD)

            ' Scans the previous stripped header until its first empty name; because the loop
            ' never exits on a match, the last matching position wins.
            For ndx = 0 To UBound(FBCombinedDetTagHdrAB)
                If FBCombinedDetTagHdrAB(ndx) = "" Then Exit For
                If FBCombinedDetTagHdrAD(n) = FBCombinedDetTagHdrAB(ndx) Then
                    PFBCombinedDetTagHdrAC(n) = ndx
                    If ndx = 400 Then i = i
                End If
            Next ndx

            ' Names after the first empty one keep -33 and fall back to the default position.
            If FBCombinedDetTagHdrAD(n) = "" Then Exit For
        Next n

        i = i
        ' Position 0 always maps to itself.
        PFBCombinedDetTagHdrAC(0) = 0
        If InvIDPtr < 0 Then
            i = i
        End If

        Dim invNdx As Short
        ' The second dimension of the invoice data is the record, so each pass copies one estimate
        ' into the same record slot of the combined data.
        For invNdx = 0 To UBound(FBXMLInvoiceDetTagDataAR, 2)
            sNum = ""
            If InvIDPtr > -1 Then
                sNum = UCase(FBXMLInvoiceDetTagDataAR(InvIDPtr, invNdx))
            End If
            ' move the invoice lines items to the new array
            ndx = FBXMLPaymentDetTagHdrNdx
            For j = 0 To UBound(FBXMLInvoiceDetTagDataAR, 1)
                ' The default target is after the payment fields; with FBXMLPaymentDetTagHdrNdx =
                ' 4 and j = 2 it is 6, unless the map for column 2 holds a positive position such
                ' as 7, which is then used.
                strt = ndx + j
                p = strt
                If Not j < XMLGenTagShippingStatusFilterEn Then i = i
                If PFBCombinedDetTagHdrAC(j) > 0 Then strt = PFBCombinedDetTagHdrAC(j)
                If Not p = strt Then i = i
                ' Copying of this record stops once the default position passes the last column of
                ' the combined data.
                If p > UBound(FBCombinedDetTagDataAR, 1) Then Exit For
                If Not FBCombinedDetTagDataAR(strt, invNdx) = "" Then
                    i = i
                End If
                FBCombinedDetTagDataAR(strt, invNdx) = FBXMLInvoiceDetTagDataAR(j, invNdx)
                i = i
            Next j
            i = i
        Next invNdx
        i = i

        ' The output file is opened and the header written only while OutCnt is zero; otherwise
        ' rows go to file number 102 as already opened.
        If OutCnt = 0 Then
            str = frmMain.txtStoreName(ThisStoreNdx).Text
            s2 = ""
            ' The timestamp suffix is added only when the store name box is empty and the combo
            ' box text is used instead.
            If (MyTesting = False) And frmSettings.chkPutDateTimeInFileName.Checked = True Then s2 = "_" & GetDateTimeString()

            If str = "" Then
                str = frmMain.cboStoreCurrent.Text & s2
            End If

            FileToImport = Pth & "LorveTorDownload" & str & ".tdt"
            FileOpen(102, FileToImport, OpenMode.Output)

            str = ""
            For i = 0 To UBound(FBCombinedDetTagHdrAR)
                str &= FBCombinedDetTagHdrAR(i) & vbTab
            Next i
            ' The header line is skipped when every header entry is empty, leaving OutCnt at zero.
            If Not str = "" And Not Join(FBCombinedDetTagHdrAR, "") = "" Then
                ' str already ends with a tab, so an empty column precedes the trailing "Table".
                PrintLine(102, "LorveTorStatus" & vbTab & "Table" & vbTab & "Email" & vbTab & "UserName" & vbTab & str & vbTab & "Table")
                OutCnt = OutCnt + 1
            End If
        End If

        strt = 0
        For j = 0 To UBound(FBCombinedDetTagDataAR, 2)

            str = ""
            For i = 0 To UBound(FBCombinedDetTagDataAR, 1)
                str &= FBCombinedDetTagDataAR(i, j) & vbTab
            Next i
            ndx = FBInvoiceDetTagRows + FBPaymentDetTagRows
            ' A row is skipped when its first ten columns are empty or when it starts with (total
            ' rows \ 2) tabs; with 6 rows that is 3 tabs, and with 0 rows both sides are empty
            ' strings, so no row is written.
            If Not str = "" And Not Left(str, XMLGenTagDetailLevEn) = vbTab & vbTab & _
                                       vbTab & vbTab & _
                                       vbTab & vbTab & _
                                       vbTab & vbTab & _
                                       vbTab & vbTab And
                                   Not Left(str, ndx \ 2) = New String(vbTab, ndx \ 2) Then
                ' Rows with an empty first column are also left out.
                If Not FBCombinedDetTagDataAR(0, j) = "" Then
                    i = i
                    ' The leading tab leaves the LorveTorStatus column empty for data rows.
                    PrintLine(102, vbTab & FBTable & vbTab & FBEmail & vbTab & FBUserName & vbTab & str)
                    OutCnt = OutCnt + 1
                End If
            Else
                i = i
            End If
        Next j

SkipEstimates:
        ' NotEOF is True here, because a False result already returned earlier.
        Return NotEOF

ErrorHandler:
        Ern = Err.Number : Erd = Err.Description
        Msg = "Do FB Estimates Err=" & Ern & " hex(" & Hex(Ern) & ") " & Erd
        If MyTesting Then
            ' In testing, Stop breaks into the debugger and Resume retries the statement that
            ' failed.
            Stop : Resume
        End If
        ' Outside testing the error is reported as CRITICAL and the function returns False.
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, _
              "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Exit Function

    End Function


End Module
