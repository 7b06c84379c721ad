Module CustomerSpecific

    ''' <summary>
    ''' Parses store order HTML in pIn into pOutAR. Each item line is four table cells joined with
    ''' tabs, followed by one line each for a discount, tax or shipping amount. Returns True once
    ''' parsing finishes.
    ''' </summary>
    Public Function ItemParseEIS(ByRef pIn As Object, ByRef pOutAR As Object) As Boolean
        Dim RET As Object
        Dim VP As Object
        Dim sAR As Object
        Dim VP3 As Object
        Dim VP4 As Object

        Dim L As Short
        Dim Util As Object
        Dim v1 As Object
        Dim v2 As Object
        Dim SkyPrice As Object
        Dim sOut As Object
        Dim iFlds As Object
        Dim Nt As Object
        On Error GoTo ItemParseEdi_Err
        RET = False
        ItemParseEIS = RET
        ' pOutAR starts with two slots and grows on demand; L counts the lines written.
        ReDim pOutAR(1)
        Util = pIn
        ' replace all the CtrlChars with spaces
        Util = Replace(Util, vbTab, "")
        Util = Replace(Util, Chr(13), "")
        Util = Replace(Util, Chr(10), "")
        ' Cell and table starts become bracket markers placed before the tag, so they survive when
        ' every tag is stripped next.
        Util = Replace(Util, "<td", "[td]<")
        Util = Replace(Util, "<table", "[TBL]<")
        v1 = 1
        ' Removes each "<...>" tag, resuming the search at the same position because the text
        ' after the tag shifts left.
        Do Until v1 = 0
            v1 = InStr(v1, Util, "<")
            If v1 > 0 Then
                v2 = InStr(v1, Util, ">")
                If v2 > 0 Then
                    Util = Left(Util, v1 - 1) & Mid(Util, v2 + 1)
                Else
                    v1 = 0
                End If
            End If
        Loop
        ' Collapsing runs of markers removes empty cells, e.g. "[td][td][td]x" becomes "[td]x".
        Util = Replace(Util, "[td][td][td]", "[td]")
        Util = Replace(Util, "[td][td]", "[td]")
        v1 = 1
        Do Until v1 = 0
            v1 = InStr(v1, Util, "[td]")
            If v1 > 0 Then
                v1 = v1 + Len("[td]")
                v2 = v1
                System.Windows.Forms.Application.DoEvents()
                ' A cell holding only spaces is deleted by cutting from just after its marker up
                ' to the next marker. v1 is then moved back, so the merged text is scanned again.
                If Mid(Util, v1, 1) = " " Then
                    For v1 = v1 To Len(Util)
                        If Mid(Util, v1, 1) <> " " Then Exit For
                    Next v1
                    If Mid(Util, v1, Len("[td]")) = "[td]" Then
                        VP = Left(Util, v2 - 1) & Mid(Util, v1)
                        Util = VP
                        v1 = v2
                    End If
                End If
            End If
        Loop
        'Skip the first HTML Table
        'Now Start at the 2nd TABLE
        Util = Replace(Util, "[td][td]", "[td]")
        VP = Util
        v1 = InStr(Util, "[td]")
        VP3 = Split(Util, "[TBL]")
        ' VP3(1) is the text after the first table marker up to the second; content before the
        ' first table is not used. Index 0 of sAR, the text ahead of the first cell, is skipped by
        ' the loops below.
        sAR = Split(VP3(1), "[td]")
        v2 = UBound(sAR)
        If v2 > 0 Then
            For v1 = 0 To v2
                sAR(v1) = Trim(sAR(v1))
            Next v1
        End If
        'we always delete the sub-total line!
        Dim BadLineAR(6)
        v1 = 0
        BadLineAR(v1) = UCase("Sub-total")
        v1 = v1 + 1
        BadLineAR(v1) = UCase("Total")
        v1 = v1 + 1
        BadLineAR(v1) = UCase("Shipping")
        v1 = v1 + 1
        BadLineAR(v1) = UCase("Tax")
        v1 = v1 + 1
        BadLineAR(v1) = UCase("Discount")
        v1 = v1 + 1
        Dim oneITem As Object
        SkyPrice = ""
        iFlds = 0
        For v1 = 1 To v2
            For Nt = 0 To UBound(BadLineAR) - 1
                ' A case-insensitive prefix match on any label ends the item section and leaves v1
                ' on that label's cell.
                If UCase(Left(sAR(v1), Len(BadLineAR(Nt)))) = BadLineAR(Nt) And Len(BadLineAR(Nt)) > 0 Then
                    GoTo contit
                End If
            Next Nt
            ' Cells are grouped in fours: with cells A to E, cells A to D are joined with tabs and
            ' written as one line when E arrives, and E starts the next group.
            If iFlds > 3 Then
                iFlds = 0
                If L >= UBound(pOutAR) Then ReDim Preserve pOutAR(L + 1)
                pOutAR(L) = SkyPrice
                L = L + 1
                SkyPrice = ""
            End If
            SkyPrice = SkyPrice & sAR(v1) & vbTab
            iFlds = iFlds + 1
        Next v1
contit:
        ' Only a full group of four is written; a shorter remainder is dropped.
        If iFlds > 3 Then
            If L >= UBound(pOutAR) Then ReDim Preserve pOutAR(L + 1)
            pOutAR(L) = SkyPrice
            L = L + 1
            SkyPrice = ""
        End If

        ' Reserves five more slots past the item lines and trims any unused ones. If no label was
        ' found, v1 is already past v2 and no total lines are added.
        ReDim Preserve pOutAR(L + 4)
        ' Totals are read as label/value pairs. Amounts are taken as absolute values and those
        ' under 0.01 are skipped, as are Sub-total and Total, which have no branch.
        For v1 = v1 To v2 - 1 Step 2
            Nt = Math.Abs(FixVal(sAR(v1 + 1), False, True))
            If Nt < 0.01 Then Continue For
            v2 = InStr(sAR(v1), ":")
            If v2 > 0 Then sOut = Trim(Mid(sAR(v1), v1 + 1))
            If UCase(Left(sAR(v1), Len("Discount"))) = UCase("Discount") Then
                ' A discount line is named by the checkbox state, "True" or "False", followed by
                ' an empty field and the amount.
                sOut = CStr(frmMain.chkItemSale4Cust.Checked)
                pOutAR(L) = sOut & vbTab & vbTab & Nt & vbTab
                L = L + 1
                GoTo contit2
            End If
            If UCase(Left(sAR(v1), Len("Tax"))) = UCase("Tax") Then
                sOut = frmSettings.cboTaxCategory.Text
                pOutAR(L) = sOut & vbTab & vbTab & Nt & vbTab
                L = L + 1
                GoTo contit2
            End If
            If UCase(Left(sAR(v1), Len("Shipping"))) = UCase("Shipping") Then
                sOut = UseShipMethodItem
                pOutAR(L) = sOut & vbTab & vbTab & Nt & vbTab
                L = L + 1
contit2:

            End If
        Next v1

        RET = True
        ItemParseEIS = RET
        Exit Function

ItemParseEdi_Err:

        Ern = Err.Number
        Erd = Err.Description
        Msg = "Item Parse EDI Err=" & Ern & " " & Erd
        If MyTesting = True Then
            Stop
            Resume
        End If
        ErrorLogHandling.CloseWmsg(Msg)
        Exit Function
    End Function

End Module
