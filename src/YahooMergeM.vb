Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility.VB6
''' <summary>
''' Merges five exported CSV files (orders, custom fields, options, items and products), read either
''' through plain file handles or through Excel workbooks, into one tab-separated file for the
''' point-of-sale import. Every file except Items is first copied row by row into a two-dimensional
''' module-level array (OrdAR, cfAR, OptAR, ProdAR), with its fill count kept in ordNdx, YahooCFndx,
''' optNdx and ProdNdx. The Items file is then streamed last, and each item row is joined with its
''' matching option, product, order and custom-field row into one output line. These arrays and
''' counters live at module level, and YahooMergeHouseKeeper sets the counters back to 0 before it
''' fills the arrays again.
''' </summary>
Module YahooMergeM
    Public yHdrAR() As String
    Public yFldsAR() As Object
    Public Const MapName As String = "Yahoo.Map"
    Dim i3, i As Object
    Dim s As Object
    Dim i2 As Object
    Public OrdAR(,) As Object
    Public cfPtr As Short
    Public YahooCFndx As Short
    Public ordNdx As Short
    Public ordPtr As Short
    Public optPtr As Short
    Public OptAR(,) As Object
    Public optNdx As Object
    Public cfAR(,) As String
    Public ProdAR(,) As String
    Public ProdNdx As Short
    Public ProdPtr As Short
    Public Brows As Short
    Dim Ss As Object
    ''' <summary>
    ''' Runs the merge and then closes the spreadsheet objects whether the merge succeeded or not,
    ''' passing back the merge's result and reason unchanged.
    ''' </summary>
    Function YahooMergeMain(Optional ByRef pPath As String = "", Optional ByRef pOutReason As String = "") As Boolean
        Dim myReturn As Boolean = YahooMergeHouseKeeper(pPath, pOutReason)
        Call closeSS()
        Return myReturn
    End Function
    ''' <summary>
    ''' Returns True only by reaching the normal end. Any runtime error jumps to Err_, which records
    ''' pOutReason and resumes at Ed, so the function then returns False. A Cancel on the
    ''' missing-products warning also leaves it False.
    ''' </summary>
    Function YahooMergeHouseKeeper(ByRef pPath As String, Optional ByRef pOutReason As String = "") As Boolean
        On Error GoTo Err_

        pOutReason = ""
        Call fnDebug("Yahoo Merge House Keeper Entered Path=" & pPath, 5, False)
        Dim rp As String = CommonM.Pth
        Dim cFiles() As String = Split("Orders,CustomFields,Options,Items,Products", ",")
        Dim tr As Short = 0
        Dim MissingItemKeys As String = ""
        Dim Pflddta1, Pflddta2, Pflddta3, Pflddta4, Pflddta_shipzone As Short
        Dim Pth As String
        Dim ln As String
        Dim Captr As Object
        Dim i, col As Short

        ' CommonM.Pth takes precedence, ProdPath is the fallback, and a non-empty pPath overrides
        ' both.
        If Len(rp) = 0 Then rp = ProdPath
        ' Both arrays and the WBar/WSar pairs use the same slot order: 0 Orders, 1 CustomFields, 2
        ' Items, 3 Options, 4 Products. Slot 2 is deliberately filled out of sequence below.
        Dim CntAR(4) As String
        Dim ArchAR(4) As Short

        ReDim yHdrAR(4)
        ReDim yFldsAR(4)

        With frmMain
            If pPath <> "" Then rp = pPath

            ' The suffix is forced to csv on every run, so both the text route and the Excel route
            ' open the .csv exports.
            CartFileSuffix = "csv"

            ' In text mode each export gets its own FreeFile handle, kept both in a named variable
            ' and in ArchAR so the header loop can walk them by index.
            If frmSettings.chkDontUseExcelForYahoo.Checked Then
                Pflddta1 = FreeFile()
                Pth = rp & CartFilePrefix & "Orders." & CartFileSuffix
                FileOpen(Pflddta1, Pth, OpenMode.Input)
                ArchAR(0) = Pflddta1
                Pflddta2 = FreeFile()
                ' Here the prefix is built without rp, and rp is added in the FileOpen call, so
                ' the full path matches the other four files.
                Pth = CartFilePrefix & "CustomFields." & CartFileSuffix
                FileOpen(Pflddta2, rp & Pth, OpenMode.Input)
                ArchAR(1) = Pflddta2
                Pflddta4 = FreeFile()
                Pth = rp & CartFilePrefix & "Options." & CartFileSuffix
                FileOpen(Pflddta4, Pth, OpenMode.Input)
                ArchAR(3) = Pflddta4
                Pflddta_shipzone = FreeFile()
                Pth = rp & CartFilePrefix & "Items." & CartFileSuffix
                FileOpen(Pflddta_shipzone, Pth, OpenMode.Input)
                ArchAR(2) = Pflddta_shipzone
                Pflddta3 = FreeFile()
                Pth = rp & CartFilePrefix & "Products." & CartFileSuffix
                FileOpen(Pflddta3, Pth, OpenMode.Input)
                ArchAR(4) = Pflddta3
            Else
                Pth = rp & CartFilePrefix & "Orders." & CartFileSuffix
                ' In Excel mode each export is opened as a workbook into the WBar/WSar slot of the
                ' same index.
                openSSBook(Pth, WBar(0), WSar(0), 1)
                Pth = rp & CartFilePrefix & "CustomFields." & CartFileSuffix
                openSSBook(Pth, WBar(1), WSar(1), 1)
                Pth = rp & CartFilePrefix & "Options." & CartFileSuffix
                openSSBook(Pth, WBar(3), WSar(3), 1)
                Pth = rp & CartFilePrefix & "Items." & CartFileSuffix
                openSSBook(Pth, WBar(2), WSar(2), 1)
                Pth = rp & CartFilePrefix & "Products." & CartFileSuffix
                openSSBook(Pth, WBar(4), WSar(4), 1)
            End If
        End With
        Pth = ""
        ' Reads each file's header row. In text mode the raw line and a copy of its parsed fields
        ' are saved in yHdrAR/yFldsAR, so each data loop can replay them as its first row; the
        ' handle has already moved past that line.
        For i = 0 To 4
            If frmSettings.chkDontUseExcelForYahoo.Checked Then

                Dim hdr As String = LineInput(ArchAR(i))
                If Not ParseCSV(hdr, CommonM.Flds, pStartNo:=1) Then
                    Call CloseWmsg("Yahoo Merge ParseCSV failed")
                End If
                yHdrAR(i) = hdr
                yFldsAR(i) = CopyArray(CommonM.Flds)

                ReDim War(1, iFlds)
                For C As Int16 = 1 To iFlds
                    War(1, C) = CommonM.Flds(C)
                Next C
                i = i
            Else
                ' In Excel mode the header is read from A1:AZ1, which caps every file at 52
                ' columns.
                War = WSar(i).Range("A1:AZ1").Value
            End If
            ReDim Captr(4, UBound(War, 2))
            ' CntAR(i) becomes the number of leading non-empty header cells. For headers
            ' ID,Name,Qty followed by a blank, the loop stops at col 4 and stores 3. If no blank
            ' cell appears, col ends one past the bound and the same formula gives the full width.
            For col = 1 To UBound(War, 2)
                If Len(War(1, col)) = 0 Then
                    CntAR(i) = col - 1
                    Exit For
                End If
                Captr(i, col) = War(1, col)
            Next
            CntAR(i) = col - 1
        Next
        ' Each array is sized to its header column count by the current fill count plus 10 slack
        ' rows. It grows 10 rows at a time through ReDim Preserve, which may only change the last
        ' dimension, so rows are the second index. The fill counts start again at 0 for each merge.
        ordNdx = 0 : YahooCFndx = 0 : optNdx = 0 : ProdNdx = 0
        ReDim OrdAR(CntAR(0), ordNdx + 10)
        ReDim cfAR(CntAR(1), YahooCFndx + 10)
        ReDim OptAR(CntAR(3), optNdx + 10)
        ReDim ProdAR(CntAR(4), ProdNdx + 10)
        Dim rc As Short
        ' In text mode 31999 is only a ceiling and the loop really stops at end of file. In Excel
        ' mode the used-range row count bounds it.
        If frmSettings.chkDontUseExcelForYahoo.Checked Then rc = 31999 Else rc = WSar(4).UsedRange.Rows.Count
        ' Row 1 replays the saved header, so the header line is also stored as the first entry of
        ' ProdAR. The same holds for the order, custom-field and option loops below.
        For Row = 1 To rc
            If frmSettings.chkDontUseExcelForYahoo.Checked Then
                If EOF(Pflddta3) Then Exit For
                If Row > 1 Then
                    ln = LineInput(Pflddta3)
                    If Not ParseCSV(ln, CommonM.Flds, ",", , 90, pStartNo:=1) Then

                        Call CloseWmsg("Yahoo Merge ParseCSV failed (p)")
                    End If
                Else
                    ln = yHdrAR(4)
                    CommonM.Flds = yFldsAR(4)
                    CommonM.iFlds = UBound(CommonM.Flds, 1)
                End If
                ReDim War(1, iFlds)
                For C As Int16 = 1 To iFlds
                    War(1, C) = CommonM.Flds(C)
                Next C
            Else
                ' Unlike the other files, the products row is read across the sheet's full used
                ' width, converted to a column letter by ColNames.
                War = WSar(4).Range("A" & Row & ":" & ColNames(WSar(4).UsedRange.Columns.Count) & Row).Value
            End If
            ' A row whose first cell is empty ends reading this file, even if later rows contain
            ' data.
            If Len(War(1, 1)) = 0 Then Exit For
            If ProdNdx >= UBound(ProdAR, 2) Then ReDim Preserve ProdAR(CntAR(4), ProdNdx + 10)
            For C As Int16 = 1 To CntAR(4)
                ProdAR(C, ProdNdx) = War(1, C)
            Next C
            ProdNdx = ProdNdx + 1
        Next Row
        If frmSettings.chkDontUseExcelForYahoo.Checked Then
            rc = 31999
        Else
            ' Each workbook is closed as soon as its rows have been copied into memory.
            CloseSSBook(WBar(4))
            rc = WSar(0).UsedRange.Rows.Count
        End If
        For Row = 1 To rc
            If frmSettings.chkDontUseExcelForYahoo.Checked Then
                If EOF(Pflddta1) Then Exit For
                If Row > 1 Then
                    ln = LineInput(Pflddta1)
                    If Not ParseCSV(ln, CommonM.Flds, pStartNo:=1) Then

                        Call CloseWmsg("Yahoo Merge ParseCSV failed (o)")
                    End If
                Else
                    ln = yHdrAR(0)
                    CommonM.Flds = yFldsAR(0)
                    CommonM.iFlds = UBound(CommonM.Flds, 1)
                End If
                ReDim War(1, iFlds)
                For C As Int16 = 1 To iFlds
                    War(1, C) = CommonM.Flds(C)
                Next C
            Else
                War = WSar(0).Range("A" & Row & ":AZ" & Row).Value
            End If
            If Len(War(1, 1)) = 0 Then Exit For
            If ordNdx >= UBound(OrdAR, 2) Then ReDim Preserve OrdAR(CntAR(0), ordNdx + 10)
            For C As Int16 = 1 To CntAR(0)
                OrdAR(C, ordNdx) = War(1, C)
            Next C
            ordNdx = ordNdx + 1
        Next Row
        If frmSettings.chkDontUseExcelForYahoo.Checked Then
            rc = 31999
        Else
            CloseSSBook(WBar(0), , )
            rc = WSar(1).UsedRange.Rows.Count
        End If
        For Row = 1 To rc
            If frmSettings.chkDontUseExcelForYahoo.Checked Then
                If EOF(Pflddta2) Then Exit For
                If Row > 1 Then
                    ln = LineInput(Pflddta2)
                    If Not ParseCSV(ln, CommonM.Flds, , , 72, pStartNo:=1) Then

                        Call CloseWmsg("Yahoo Merge ParseCSV failed (cf)")
                    End If
                Else
                    ln = yHdrAR(1)
                    CommonM.Flds = yFldsAR(1)
                    CommonM.iFlds = UBound(CommonM.Flds, 1)
                End If
                ReDim War(1, iFlds)
                For C As Int16 = 1 To iFlds
                    War(1, C) = CommonM.Flds(C)
                Next C
            Else
                War = WSar(1).Range("A" & Row & ":AZ" & Row).Value
            End If
            If Len(War(1, 1)) = 0 Then Exit For
            If YahooCFndx >= UBound(cfAR, 2) Then ReDim Preserve cfAR(CntAR(1), YahooCFndx + 10)
            For C As Int16 = 1 To CntAR(1)
                cfAR(C, YahooCFndx) = War(1, C)
            Next C
            YahooCFndx = YahooCFndx + 1
        Next Row
        If frmSettings.chkDontUseExcelForYahoo.Checked Then
            rc = 31999
        Else
            CloseSSBook(WBar(1))
            rc = WSar(3).UsedRange.Rows.Count
        End If
        For Row = 1 To rc
            If frmSettings.chkDontUseExcelForYahoo.Checked Then
                If EOF(Pflddta4) Then Exit For
                If Row > 1 Then
                    ln = LineInput(Pflddta4)
                    If Not ParseCSV(ln, CommonM.Flds, ",", True, 72, True, 1, -999) Then
                        Call CloseWmsg("Yahoo Merge ParseCSV failed (op)")
                    End If
                Else
                    ln = yHdrAR(3)
                    CommonM.Flds = yFldsAR(3)
                    CommonM.iFlds = UBound(CommonM.Flds, 1)
                End If
                ReDim War(1, iFlds)
                For C As Int16 = 1 To iFlds
                    War(1, C) = CommonM.Flds(C)
                Next C
            Else
                War = WSar(3).Range("A" & Row & ":AZ" & Row).Value
            End If
            If Len(War(1, 1)) = 0 Then Exit For
            ' Grows the options array when its fill count reaches the last allocated row.
            If optNdx >= UBound(OptAR, 2) Then
                ReDim Preserve OptAR(CntAR(3), optNdx + 10)
            End If
            For C As Int16 = 1 To CntAR(3)
                OptAR(C, optNdx) = War(1, C)
            Next C
            optNdx = optNdx + 1
        Next Row
        If frmSettings.chkDontUseExcelForYahoo.Checked Then
        Else
            CloseSSBook(WBar(3))
        End If
        ' ColCnt is the sum of all five header counts and sets the upper bound of each output
        ' row's array.
        Dim tmpPtr As Short = 0
        For C As Int16 = 0 To 4
            tmpPtr = tmpPtr + CntAR(C)
        Next C
        Dim ColCnt As Integer = tmpPtr
        Dim tr2 As Integer = 1

        ' The timestamp suffix gives every run a new output file. DeleteOldFiles receives the age
        ' setting from txtDeleteDays along with the new file's name.
        Dim tf As String = "_" & GetDateTimeString()
        FileToImport = rp & "YahooCombined" & tf & ".txt"
        On Error GoTo Err_
        If frmSettings.chkDontUseExcelForYahoo.Checked Then
            ' Every text handle except Items is closed here, because Items is still needed for the
            ' main loop. The -9 values mark the variables as no longer holding an open file.
            FileClose(Pflddta1, Pflddta3, Pflddta4, Pflddta2)
            Pflddta1 = -9
            Pflddta3 = -9
            Pflddta4 = -9
            Pflddta2 = -9
        End If
        Call DeleteOldFiles("", "", CShort(frmSettingsBase.txtDeleteDays.Text), "_", rp & "YahooCombined" & tf & ".txt")
        Dim Pflddta5 As Short = FreeFile()
        Pth = rp & "YahooCombined" & tf & ".txt"
        Call fnDebug("Yahoo Merge House Keeper doing file=" & Pth & ", file to import=" & FileToImport, 5, False, True, True)
        FileOpen(Pflddta5, Pth, OpenMode.Output)
        If frmSettings.chkDontUseExcelForYahoo.Checked Then rc = 31999 Else rc = WSar(2).UsedRange.Rows.Count
        Dim RowCnt As Short = rc
        WhereAT = "YMHK, doing rows "

        ' Main pass: every Items row becomes one output line. Its own columns come first, followed
        ' by the option, product, order and custom-field columns of the rows that match it.
        For Row = 1 To rc
            ' Declaring the array inside the loop gives a fresh, empty array for each row, so
            ' slots that no match fills stay empty instead of keeping the previous row's values.
            Dim arr(ColCnt) As String
            optPtr = 0
            If frmSettings.chkDontUseExcelForYahoo.Checked Then
                If EOF(Pflddta_shipzone) Then Exit For
                If Row > 1 Then
                    ln = LineInput(Pflddta_shipzone)
                    If Not ParseCSV(ln, CommonM.Flds, , , 72, pStartNo:=1) Then

                        Call CloseWmsg("Yahoo Merge ParseCSV failed (I)")
                    End If
                Else
                    ln = yHdrAR(2)
                    CommonM.Flds = yFldsAR(2)
                    CommonM.iFlds = UBound(CommonM.Flds, 1)
                End If
                ReDim War(1, iFlds)
                For C As Int16 = 1 To iFlds
                    War(1, C) = CommonM.Flds(C)
                Next C
            Else
                War = WSar(2).Range("A" & Row & ":AZ" & Row).Value
            End If
            If Len(War(1, 1)) = 0 Then Exit For
            For C As Int16 = 1 To CntAR(2)
                arr(C) = War(1, C)
            Next C
            tr2 = CntAR(2) + 1
            WhereAT = "YMHK, doing rows  opt"
            ' An option row matches when its first two columns equal the item's first two columns.
            ' Only option columns 3 onward are copied, because the first two would repeat the key.
            For C As Int16 = optPtr To optNdx - 1
                If War(1, 1) = OptAR(1, C) And War(1, 2) = OptAR(2, C) Then
                    For cc As Int16 = 3 To CntAR(3)
                        arr(tr2) = OptAR(cc, C)
                        tr2 = tr2 + 1
                    Next cc
                    Exit For
                End If
            Next C
            ' With 5 item columns and 4 option columns, the options fill arr(6) and arr(7), so
            ' product columns start at 5 + 1 + 4 - 2 = 8. That is right after the options, whether
            ' or not an option matched.
            tr2 = CntAR(2) + 1 + CntAR(3) - 2
            WhereAT = "YMHK, doing rows  prod"
            ' The product lookup compares the item's third column with the product's first column
            ' and copies every product column. A match jumps to M3 so the not-found bookkeeping is
            ' skipped.
            For C As Int16 = ProdPtr To ProdNdx - 1
                If War(1, 3) = ProdAR(1, C) Then
                    For cc As Int16 = 1 To CntAR(4)
                        arr(tr2) = ProdAR(cc, C)
                        tr2 = tr2 + 1
                    Next cc
                    GoTo M3
                End If
            Next C
            ' Items that have no product row are counted in tr and their keys collected in
            ' MissingItemKeys, separated by commas. Tax, Shipping and Coupon lines are excluded, since
            ' they are not expected in the product list.
            If War(1, 3) <> "Tax" And War(1, 3) <> "Shipping" And War(1, 3) <> "Coupon" Then
                MissingItemKeys = MissingItemKeys & War(1, 3) & ","
                tr = tr + 1
            End If
M3:         tr2 = CntAR(2) + 1 + CntAR(3) - 2 + CntAR(4)
            ' The order is matched on the first column of both files, and order columns 2 onward
            ' are copied because column 1 is the shared key.
            For C As Int16 = ordPtr To ordNdx - 1
                If War(1, 1) = OrdAR(1, C) Then
                    For cc As Int16 = 2 To CntAR(0)
                        arr(tr2) = OrdAR(cc, C)
                        tr2 = tr2 + 1
                    Next cc
                    GoTo M1
                End If
            Next
            ' Every item must belong to an order, so a missing order stops the program instead of
            ' writing a partial line.
            Call MyMsgBox("order " & War(1, 1) & " & not found in order file")
            Call CloseEnd()
M1:         tr2 = CntAR(2) + 1 + CntAR(3) - 2 + CntAR(4) + CntAR(0) - 1
            WhereAT = "YMHK, doing rows  Cust"
            ' Custom fields are also matched on column 1 with the order, and their columns 2
            ' onward are copied. A missing custom-field row is not an error.
            For C As Int16 = cfPtr To YahooCFndx - 1
                If War(1, 1) = cfAR(1, C) Then
                    For cc As Int16 = 2 To CntAR(1)
                        arr(tr2) = cfAR(cc, C)
                        tr2 = tr2 + 1
                    Next cc
                    Exit For
                End If
            Next C
            ' Writes arr(1) through arr(UBound-1), each followed by a tab. Slot 0 and the last
            ' slot are never output.
            tr2 = UBound(arr, 1)
            Dim PL As String = ""
            For i = 1 To tr2 - 1
                PL = PL & arr(i) & ControlChars.Tab
            Next i
            PrintLine(Pflddta5, PL)
        Next Row
        closeSS()
        ' The output and Items handles are closed only after the last line has been written, and
        ' -11 marks them as closed.
        FileClose(Pflddta5, Pflddta_shipzone)
        Pflddta5 = -11
        Pflddta_shipzone = -11
        WhereAT = "YMHK, Closing "

        ' Leaves the last Items row read in the shared Flds array.
        ReDim Flds(UBound(War, 2))
        For C As Int16 = 1 To UBound(War, 2)
            Flds(C) = War(1, C)
        Next C
        ' Only unmatched product keys trigger the warning. When retB is 2 (Cancel) after the
        ' dialog, the merge is abandoned with a reason and the function returns False.
        If tr > 0 Then


            Msg = "There were " & tr & " items that were not found in the products file" & Chr(13) & Chr(10) & MissingItemKeys & Chr(13) & Chr(10)
            DoErrorsNoReturnCancelStop(Msg, "WARNING" & ControlChars.Tab & ControlChars.Tab & ControlChars.Tab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            SkipSPLs = False
            AnyErrsThisTransBol = False
            If retB = MsgBoxResult.Cancel Then
                frmMain.lblMsg.Text = "Operation canceled (YMHK00338)"
                pOutReason = frmMain.lblMsg.Text
                GoTo Ed
            End If
            i = i
        End If
        WhereAT = "YMHK, done "
        YahooMergeHouseKeeper = True
' Common exit for success, cancel and handled errors: it logs the result and the reason.
Ed:     Call fnDebug("Yahoo Merge House Keeper Exit " & YahooMergeHouseKeeper & " " & pOutReason, 5, False, True, True)
        Exit Function
Err_:
        ' The error number and text are captured first, because the later message and retry calls
        ' can overwrite Err.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Yahoo Merge House Keeper Err=" & Ern & " " & Erd & vbCrLf & vbCrLf & "Doing file=" & Pth & ", " & WhereAT
        Call fnDebug(Msg)
        ' Error 429 means a COM object could not be created, which here points to Excel not being
        ' available.
        If Ern = 429 Then Msg = "It looks like MS Excel was not installed " & vbCrLf & vbCrLf & Msg
        ' Error 70 (permission denied) is treated as a locked output file. No (7) ends the
        ' program, and Yes retries the statement that failed.
        If Ern = 70 Then
            Msg = "File " & rp & "YahooCombined" & tf & ".txt is locked by another process. Retry?"
            Call fnDebug(Msg)
            retB = MyMsgBox(Msg, MsgBoxStyle.YesNo, "VelmeLor")
            If retB = MsgBoxResult.No Then Call CloseEnd()
            Resume
        End If
        ' In testing mode execution breaks into the debugger and then retries the failing
        ' statement.
        If MyTesting Then
            Stop
            Resume
        End If
        If Ern = 53 Then
        End If

        ' Every other error is reported, stored as the reason, and the function leaves through Ed
        ' with a False result.
        pOutReason = Msg
        DoErrorsNoReturn(Msg, "ERROR" & ControlChars.Tab & ControlChars.Tab & ControlChars.Tab & ControlChars.Tab & Msg, "Click YES to continue, NO to terminate")
        Resume Ed

    End Function

End Module
