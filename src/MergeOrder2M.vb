Option Strict Off
Option Explicit On

Imports Scripting
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' Joins each item record with the order record that has the same order number and writes the
''' pairs, tab-joined, to a .tdt file whose path goes back through pOutFFN. MergeOrder2 works out
''' both input paths from the one name it is given and copies each parsed file to a scratch file. It
''' then reopens both files and reads their header rows to find the order-number and amount columns.
''' The merge walks item records forward and moves order records forward until the numbers match, so
''' both files must be in ascending order. GetItem and GetOrder each pull one record through
''' GetAM2Record, which keeps a buffer and a delimiter pointer per file in the fields below.
''' CloseAllM2FSOs clears that state between passes.
''' </summary>
Module MergeOrder2M
    ''' <summary>
    ''' Last non-blank order number read from the order file. It is compared as a string to spot
    ''' records that go backwards, and it is blank until the first record.
    ''' </summary>
    Dim LastOrderID As String
    ''' <summary>
    ''' Same as LastOrderID, but for the order-number column of the item file. Only the merge loop
    ''' sets it.
    ''' </summary>
    Dim LastItemOrderID As String
    ''' <summary>
    ''' Set by GetAM2Record once the item buffer is used up and the stream is finished. It ends the
    ''' merge loop.
    ''' </summary>
    Dim ItemNoMoreData As Boolean
    Dim OrdNoMoreData As Boolean
    ''' <summary>
    ''' Passed to GetAM2Record as pLen. It is forced to zero below, so each file is read whole with
    ''' ReadAll and not in blocks.
    ''' </summary>
    Dim RecReadLen As Integer
    ''' <summary>
    ''' Set by GetItem when the item stream reaches its end and is closed. From then on, records
    ''' still come from HoldItemRec until it is used up.
    ''' </summary>
    Dim ItemBlockEof As Boolean
    Dim OrdBlockEof As Boolean

    ''' <summary>
    ''' Text read from the item stream that is not yet split into records. An empty string makes
    ''' GetAM2Record read from the stream again.
    ''' </summary>
    Dim HoldItemRec As String
    Dim HoldItemPtr As Integer  ' readall and readlne of reading a file ot str is buggy, if ends with crlf it adds an lasst line of cr
    ''' <summary>
    ''' Open item stream. It is Nothing once it is closed, and GetAM2Record cannot refill from
    ''' Nothing, so MergeOrder2 reopens it before each pass.
    ''' </summary>
    Dim TextItemStr As Scripting.TextStream
    Dim HoldOrderRec As String
    Dim HoldOrderPtr As Integer  ' readall and readlne of reading a file ot str is buggy, if ends with crlf it adds an lasst line of cr
    Dim TextOrderStr As Scripting.TextStream
    ''' <summary>
    ''' Fields of the current item record, split on tabs. iItemFlds is set to -1 here when no record
    ''' is left.
    ''' </summary>
    Dim ItemFlds() As String
    Dim iItemFlds As Short
    Dim OrdFlds() As String
    Dim iOrdFlds As Short
    Dim ItemFno As Short
    Dim OrdFno As Short
    ''' <summary>
    ''' One file number from FreeFile, reused in turn for the two scratch files and the merged
    ''' output. It is set to negative values once the output is closed.
    ''' </summary>
    Dim OutFno As Short
    Dim ItemFn As String
    Dim OutFn As String
    Dim OutFFn As String
    Dim ItemFFn As String
    Dim OrdFn As String
    Dim OrdFFn As String
    Dim ItemRec As String
    Dim OrdRec As String
    Dim ItemRecNo As Integer
    Dim OrdRecNo As Integer
    ''' <summary>
    ''' A single space when the row delimiter is something other than CR or CRLF, so line breaks
    ''' inside a record cannot break the output line. Empty otherwise.
    ''' </summary>
    Dim CRReplace As String
    ''' <summary>
    ''' Row delimiter for the current store, taken from the store settings. It is passed to
    ''' GetAM2Record as pDLM.
    ''' </summary>
    Dim RowDLMInput As String
    Dim CrLfReplace As String

    ''' <summary>
    ''' Closes and drops both streams, then empties both hold buffers and pointers. The next read on
    ''' either file then starts over from an empty buffer. The caller must reopen the stream first,
    ''' because GetAM2Record reads from it without checking for Nothing.
    ''' </summary>
    Private Function CloseAllM2FSOs()
        On Error GoTo DoErr1

        If TextItemStr IsNot Nothing Then TextItemStr.Close()
        If TextOrderStr IsNot Nothing Then TextOrderStr.Close()

        TextItemStr = Nothing
        TextOrderStr = Nothing

        HoldItemRec = ""
        HoldItemPtr = 0    ' readall and readlne of reading a file ot str is buggy, if ends with crlf it adds an lasst line of cr
        HoldOrderRec = ""
        HoldOrderPtr = 0   ' readall and readlne of reading a file ot str is buggy, if ends with crlf it adds an lasst line of cr

        Exit Function

' In testing it stops and retries the failing statement. Otherwise the error goes to
' DoErrorsNoReturn.
DoErr1:
        Ern = Err.Number
        Erd = Err.Description

        Msg = "Close All FSOs Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function

    ''' <summary>
    ''' Returns False from every early exit, including bad names, missing files, unmapped headers
    ''' and Cancel on the missing-data prompts. The normal end returns True and the ExitDo1 aborts
    ''' return False, both with pOutFFN set to the merged file.
    ''' </summary>
    Public Function MergeOrder2(ByRef pPath As Object, ByRef pFn As Object, ByRef pOutFFN As Object) As Boolean
        On Error GoTo DoErr1
        Dim iIN As Short
        Dim SeqID As Short
        Dim i As Short
        Dim j As Short
        Dim k As Short
        Dim ii As Short
        Dim OrigFn As String
        Dim sID As String
        Dim ssID As String
        Dim WarningFlg As String
        Dim FileExt As String
        Dim BaseFn As String
        Dim ItemNm As String
        Dim InPath As String
        Dim OrdAmt As String
        Dim TestNr As String
        Dim iOrdS As Short
        Dim iItemS As Short
        Dim ArIDX() As Short
        Dim ArIDY() As Short

        fnDebug("Merge Order 2 Entered " & pPath & " " & pFn, 5, False, True, True, False, False, 100000, 10000000L)

        ' One FileSystemObject is created on first use and shared with later calls.
        If SysFileObj Is Nothing Then
            SysFileObj = CreateObject("Scripting.FileSystemObject")
        End If

        WhereAT = "MO2, Entry "

        HoldItemRec = ""
        HoldItemPtr = 0    ' readall and readlne of reading a file ot str is buggy, if ends with crlf it adds an lasst line of cr
        HoldOrderRec = ""
        HoldOrderPtr = 0   ' readall and readlne of reading a file ot str is buggy, if ends with crlf it adds an lasst line of cr
        ItemNoMoreData = False
        OrdNoMoreData = False
        ItemBlockEof = False
        OrdBlockEof = False
        ' The parse size from the setting is read and then replaced by zero, so every stream is
        ' read in one ReadAll.
        RecReadLen = Val(frmSpecial.txtMergeOrderParseSize.Text)
        RecReadLen = 0
        LastOrderID = ""
        LastItemOrderID = ""

        RowDLMInput = frmStoresAdvanced.txtRowDLM(ThisStoreNdx).Text
        CRReplace = ""
        CrLfReplace = ""
        ' Example: with delimiter "|", a CRLF inside a record becomes one space, because CRLF is
        ' replaced before a lone CR.
        If RowDLMInput <> vbCr And RowDLMInput <> vbCrLf Then
            CRReplace = " "
            CrLfReplace = " "
        End If

        pOutFFN = ""


        ' The extension is the text after the last dot. The base name is the text before the first
        ' dot.
        sAR = Split(pFn, ".")
        iIN = UBound(sAR)
        FileExt = sAR(iIN)

        sID = ""
        ssID = ""

        OrigFn = CStr(pPath & pFn)
        BaseFn = sAR(0)
        sAR = Split(BaseFn, "_")

        ' The base name may hold at most two underscores. With exactly two, the third part is a
        ' sequence ID, for example "ST_ORD_07" gives sID "07" and base "ST_ORD". With more than
        ' two, the function returns False without a message.
        SeqID = UBound(sAR)
        If SeqID > 1 Then
            If SeqID = 2 Then
                sID = sAR(2)
                BaseFn = sAR(0) & "_" & sAR(1)
            Else
                Exit Function
            End If
        End If


        WhereAT = "MO2, 11111111111111 "

        If sID <> "" Then ssID = "_" & sID

        InPath = CStr(pPath)

        ' The item-file marker is compared as typed against the uppercased last character of the
        ' base name. Example with marker "I": given "ST_ORDI_07.csv", this is the item file and
        ' the order file is "ST_ORD_07.csv". Given "ST_ORD_07.csv", the item file becomes
        ' "ST_ORDI_07.csv".
        If UCase(Right(BaseFn, 1)) = frmSpecial.txtMergeFileItemId.Text Then
            ItemNm = CStr(pFn)
            ItemFFn = CStr(pPath & pFn)
            OrdFFn = InPath & Left(BaseFn, Len(BaseFn) - 1) & ssID & "." & FileExt
            BaseFn = Left(BaseFn, Len(BaseFn) - 1)
        Else
            OrdFn = CStr(pFn)
            OrdFFn = CStr(pPath & pFn)
            ItemNm = BaseFn & frmSpecial.txtMergeFileItemId.Text & ssID
            ItemFFn = InPath & ItemNm & "." & FileExt
        End If

        WhereAT = "MO2, 2222222222222222 "

        ' Both files must exist. Otherwise a message is shown and False is returned.
        If My.Computer.FileSystem.FileExists(OrdFFn) = False Then
            Msg = "File not found" & OrdFFn
            MyMsgBox(Msg, Nothing, "", Nothing, Nothing, Nothing)
            Exit Function
        End If

        If My.Computer.FileSystem.FileExists(ItemFFn) = False Then
            Msg = "File not found" & ItemFFn
            MyMsgBox(Msg, Nothing, "", Nothing, Nothing, Nothing)
            Exit Function
        End If

        ' The first pass writes each parsed order record to ~Ord.tdt in ProdPath. The stream is
        ' then closed and reset, so the merge pass reads from the top again.
        OutFno = FreeFile()
        If TextOrderStr Is Nothing Then
            TextOrderStr = SysFileObj.GetFile(OrdFFn).OpenAsTextStream(IOMode.ForReading, Tristate.TristateFalse)
            ' Starts the pointer one delimiter-length before position 1, so the first record
            ' begins at character 1.
            HoldOrderPtr = 1 - Len(RowDLMInput)    ' readall and readlne of reading a file ot str is buggy, if ends with crlf it adds an lasst line of cr
        End If
        ii = OutFno
        FileOpen(OutFno, ProdPath & "~Ord.tdt", OpenMode.Output)
        Do While Not OrdNoMoreData
            GetOrder(OrdFFn, OrdNoMoreData, RecReadLen)
            PrintLine(OutFno, Join(OrdFlds, vbTab))
        Loop
        FileClose(OutFno)
        CloseAllM2FSOs()

        ' The same scratch copy is made for the item file, in ~Items.tdt.
        If TextItemStr Is Nothing Then
            TextItemStr = SysFileObj.GetFile(ItemFFn).OpenAsTextStream(IOMode.ForReading, Tristate.TristateFalse)
            HoldItemPtr = 1 - Len(RowDLMInput)    ' readall and readlne of reading a file ot str is buggy, if ends with crlf it adds an lasst line of cr
        End If

        FileOpen(OutFno, ProdPath & "~Items.tdt", OpenMode.Output)
        Do While Not ItemNoMoreData
            GetItem(ItemFFn, RecReadLen)
            PrintLine(OutFno, Join(ItemFlds, vbTab))
        Loop
        FileClose(OutFno)
        CloseAllM2FSOs()

        ' Resets buffers, flags and the order sequence tracker, so the merge pass starts clean.
        HoldItemRec = ""
        HoldItemPtr = 0    ' readall and readlne of reading a file ot str is buggy, if ends with crlf it adds an lasst line of cr
        HoldOrderRec = ""
        HoldOrderPtr = 0   ' readall and readlne of reading a file ot str is buggy, if ends with crlf it adds an lasst line of cr
        ItemNoMoreData = False
        OrdNoMoreData = False
        ItemBlockEof = False
        OrdBlockEof = False
        RecReadLen = Val(frmSpecial.txtMergeOrderParseSize.Text)
        RecReadLen = 0
        LastOrderID = ""

        frmMain.lblMsg.Text = "Doing Merge Order 2"
        frmMain.DoMapHouse("", "")

        WhereAT = "MO2, 33333333333 "

        ' Both streams were closed by CloseAllM2FSOs and must be reopened here before any read.
        If TextItemStr Is Nothing Then
            TextItemStr = SysFileObj.GetFile(ItemFFn).OpenAsTextStream(IOMode.ForReading, Tristate.TristateFalse)
            HoldItemPtr = 1 - Len(RowDLMInput)    ' readall and readlne of reading a file ot str is buggy, if ends with crlf it adds an lasst line of cr
        End If
        If TextOrderStr Is Nothing Then
            TextOrderStr = SysFileObj.GetFile(OrdFFn).OpenAsTextStream(IOMode.ForReading, Tristate.TristateFalse)
            HoldOrderPtr = 1 - Len(RowDLMInput)    ' readall and readlne of reading a file ot str is buggy, if ends with crlf it adds an lasst line of cr
        End If

        ii = OrdFno

        ii = ItemFno
        If OutFno < 0 Then ii = ii

        ' Example: base "ST_ORD" with ID "07" gives ProdPath & "ST_ORD_07.tdt".
        OutFFn = ProdPath & BaseFn & ssID & ".tdt"

        WhereAT = "MO2, 555555555555555 "
        ' The first item record is the header row. FillNameFldNdxArray maps its column names to
        ' field positions.
        GetItem(ItemFFn, RecReadLen)
        If MyTesting Then

        End If
        WhereAT = "MO2, 7777777777777 "
        If Not FillNameFldNdxArray(OthNdxAR, MapMax, ItemFlds, othMapNmAR, OthNamesAR, OthNamesCntAR, "") Then
            FileClose(OutFno)
            CloseAllM2FSOs()
            Exit Function
        End If
        ' ArIDX keeps a copy of TheNdxAR as it is after the item header was mapped, before the
        ' order header mapping runs.
        ArIDX = CType(VB6.CopyArray(TheNdxAR), Short())
        WhereAT = "MO2, 88888888888888 "

        ' The first order record is the order header row, mapped the same way into ArIDY.
        GetOrder(OrdFFn, OrdNoMoreData, RecReadLen)
        WhereAT = "MO2, 99999999999999 "

        If Not FillNameFldNdxArray(OthNdxAR, MapMax, OrdFlds, othMapNmAR, OthNamesAR, OthNamesCntAR, "") Then
            FileClose(OutFno)
            CloseAllM2FSOs()
            Exit Function
        End If
        ArIDY = CType(VB6.CopyArray(TheNdxAR), Short())

        FileOpen(OutFno, OutFFn, OpenMode.Output)
        ii = OutFno
        ' ItemRec and OrdRec still hold the two header rows. The output header is all item columns
        ' followed by all order columns, the same layout as each data line.
        PrintLine(OutFno, ItemRec & vbTab & OrdRec)
        ' Reads the first order data record. The loop below reads its first item data record
        ' itself.
        GetOrder(OrdFFn, OrdNoMoreData, RecReadLen)

        ' j and k are the order-number and amount columns in order records. i is the order-number
        ' column in item records.
        j = ArIDY(pgmFDocNum)
        i = ArIDX(pgmFDocNum)
        k = ArIDY(pgmFAmt)
        If OrdFlds(j) <> "" Then
            ' Comparison is between strings, so prev "9" and current "10" give a warning. Cancel
            ' jumps to ExitDo1, which closes the partial output and returns False.
            If OrdFlds(j) < LastOrderID And LastOrderID <> "" Then
                Msg = "Order file is out of sequence at order # " & OrdFlds(j) & ", prev=" & LastOrderID
                DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & OrdFlds(j) & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                If retB = vbCancel Then
                    frmMain.lblMsg.Text = "Merge 2 aborted (3883A)"
                    GoTo ExitDo1
                End If
            End If
            LastOrderID = OrdFlds(j)
        End If

        WhereAT = "MO2, 999999AAAAAAAAAA "

        fnDebug("MO2, iOrdID=" & CStr(j), 5, False, True, True, False, False, 100000, 10000000L)
        fnDebug("MO2, iItemID=" & CStr(i), 5, False, True, True, False, False, 100000, 10000000L)
        fnDebug("MO2, iTotal=" & CStr(k), 5, False, True, True, False, False, 100000, 10000000L)
        ' Controls are switched off for the loop. The exit paths below call SetCtls(True) again.
        frmMain.SetCtls(False)

        WhereAT = "MO2, BBBBBBBBBBBBB "
        ' Each pass reads one item record and writes it with the current order record once their
        ' numbers match. The order record is not advanced on a match, so several items with the
        ' same order number each get the same order record.
        Do While Not ItemNoMoreData

            ' Running out of order records ends the merge. Cancel closes everything, sets OutFno
            ' to -88 and returns False. Any other answer leaves through ExitDo0 with True.
            If OrdNoMoreData Then
                Msg = "Merge Order 2 - There are more items then order records. Ignoring extra Item records. Last Order id=" & LastOrderID & " " & OrdFlds(j)
                DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                If retB = vbCancel Then
                    frmMain.lblMsg.Text = "Operation Stopped (3UEU3)"
                    frmMain.SetCtls(True)
                    CloseAllM2FSOs()
                    FileClose(OutFno)
                    OutFno = -88
                    Exit Function
                End If


                Exit Do
            End If

            If ItemNoMoreData Then
                Msg = "There are more order records than items, ignoring extra order records. Last Order id=" & LastOrderID & " " & OrdFlds(j)
                DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                If retB = vbCancel Then
                    frmMain.lblMsg.Text = "Operation Stopped (3XX33)"
                    frmMain.SetCtls(True)
                    CloseAllM2FSOs()
                    FileClose(OutFno)
                    OutFno = -88
                    Exit Function
                End If
                Exit Do
            End If
            GetItem(ItemFFn, RecReadLen)


            ' After the check, LastItemOrderID holds this item's order number, so the repeat of
            ' this check inside Do1 does not warn again for the same item.
            If ItemFlds(i) <> "" Then
                If ItemFlds(i) < LastItemOrderID And LastItemOrderID <> "" Then
                    Msg = "The Item file is out of sequence at Item Order Nr # " & ItemFlds(i) & ", prev=" & LastItemOrderID
                    DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & ItemFlds(i) & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    If retB = vbCancel Then
                        frmMain.lblMsg.Text = "Merge 2 aborted (388I3A)"
                        GoTo ExitDo1
                    End If
                End If
                LastItemOrderID = ItemFlds(i)
            End If
            TestNr = "0412075729"

            ' Blank item rows, such as those from two delimiters in a row, and rows with iItemFlds
            ' under 4 are skipped. Nothing is written and the order record is not moved.
            If ItemRec = "" Or iItemFlds < 4 Then GoTo GetNex1     'only one column is wornd if out line > one and < rowdlm
            If ItemFlds(i) = TestNr Or OrdFlds(j) = TestNr Then ii = ii
            If ItemFlds(i) <> OrdFlds(j) Then
                If IDBefore(ItemFlds(i), OrdFlds(j)) Then GoTo GetNex1
' Moves the order file forward one record per pass until its number equals the item's. An item
' whose order number lies behind the current order record has no order and is skipped. For example,
' item 105 with current order 103 reads 104, reports it as unmatched, then reads 105 and writes
' the pair.
Do1:
                If OrdFlds(j) = TestNr Or ItemFlds(i) = TestNr Then ii = ii
                ' Running out of orders while looking for a match ends the merge through ExitDo0,
                ' unless the user cancels.
                If OrdNoMoreData Then
                    Msg = "Merge Order 2 - More items then order records. Ignoring extra Item records. Last Order id=" & LastOrderID & " " & OrdFlds(j) & ", last item=" & LastItemOrderID
                    DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    If retB = vbCancel Then
                        frmMain.lblMsg.Text = "Operation Stopped (3UEU3)"
                        frmMain.SetCtls(True)
                        CloseAllM2FSOs()
                        FileClose(OutFno)
                        OutFno = -88
                        Exit Function
                    End If
                    GoTo ExitDo0
                End If
                If ItemNoMoreData Then
                    Msg = "More order records than items, ignoring extra order records. Last Order id=" & LastOrderID & " " & OrdFlds(j) & ", last item=" & LastItemOrderID
                    DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    If retB = vbCancel Then
                        frmMain.lblMsg.Text = "Operation Stopped (3XX33)"
                        frmMain.SetCtls(True)
                        CloseAllM2FSOs()
                        FileClose(OutFno)
                        OutFno = -88
                        Exit Function
                    End If
                    GoTo ExitDo0
                End If

                If ItemFlds(i) <> "" Then
                    If ItemFlds(i) < LastItemOrderID And LastItemOrderID <> "" Then
                        Msg = "The Item file is not in sequence at Item Order Nr # " & ItemFlds(i) & ", prev=" & LastItemOrderID
                        DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & ItemFlds(i) & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                        If retB = vbCancel Then
                            frmMain.lblMsg.Text = "Merge 2 aborted (388III)"
                            GoTo ExitDo1
                        End If
                    End If
                    LastItemOrderID = ItemFlds(i)
                End If
                WhereAT = "MO2, DO "

                ' Reads the next order candidate. Its number is checked for sequence before it is
                ' compared with the item.
                GetOrder(OrdFFn, OrdNoMoreData, RecReadLen)

                If OrdFlds(j) <> "" Then
                    If OrdFlds(j) < LastOrderID And LastOrderID <> "" Then
                        Msg = "The Order file is out of sequence at order # " & OrdFlds(j) & ", prev=" & LastOrderID
                        DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & OrdFlds(j) & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                        If retB = vbCancel Then
                            frmMain.lblMsg.Text = "Merge 2 aborted (388D3A)"
                            GoTo ExitDo1
                        End If
                    End If
                    LastOrderID = OrdFlds(j)
                End If

                ' iOrdFlds is -1 when GetOrder found no record. Cancel goes to ExitDo1, and any
                ' other answer ends normally through ExitDo0.
                If iOrdFlds < 0 Then
                    Msg = "Items but no order records, Last Order ID=" & LastOrderID & " " & OrdFlds(j) & ", last item=" & LastItemOrderID
                    DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    If retB = vbCancel Then
                        frmMain.lblMsg.Text = "Merge 2 Aborted (3939)"
                        GoTo ExitDo1
                    End If
                    GoTo ExitDo0
                End If
                WhereAT = "MO2, DO4 "
                iItemS = UBound(ItemFlds)
                WhereAT = "MO2, DO5 "
                iOrdS = UBound(OrdFlds)
                WhereAT = "MO2, Do7"

                frmMain.lblMsg.Text = "Doing Merge Order 2 " & OrdFlds(j)
                If ItemFlds(i) = OrdFlds(j) Then GoTo ItemEq
                If IDBefore(ItemFlds(i), OrdFlds(j)) Then GoTo GetNex1


                WhereAT = "MO2, DO8 "
                OrdAmt = ""
                ' The amount is taken only when the upper bound of the order fields is at least k.
                ' For example, k=5 with UBound 7 uses OrdFlds(5).
                If iOrdS >= k Then
                    OrdAmt = OrdFlds(k)
                Else
                    OrdAmt = "not in rec"
                End If
                WarningFlg = "WARNING"
                WhereAT = "MO2, DO2 "
                ' A blank or zero amount only rates INFO. Val("not in rec") is 0, so a record
                ' without the column is INFO too, while "12.50" stays WARNING.
                If OrdAmt = "" Or Val(OrdAmt) = 0 Then
                    WarningFlg = "INFO"
                End If
                Msg = "Order No " & OrdFlds(j) & " did not have a matching item record, ignored Amt= " & OrdAmt
                DoErrorsNoReturn(Msg, WarningFlg & vbTab & vbTab & OrdAmt & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                ' Cancel on an unmatched order closes the output, marks OutFno -9 and returns
                ' False.
                If retB = vbCancel Then
                    If OutFno > 0 Then FileClose(OutFno)
                    OutFno = -9
                    frmMain.lblMsg.Text = "Operation Aborted (Merge2 1289)"
                    CloseAllM2FSOs()
                    frmMain.SetCtls(True)
                    Exit Function
                End If
                ' Goes back to read another order record for the same item.
                GoTo Do1

            End If

ItemEq:
            ' Both records empty means both files ended together, so the merge stops without
            ' writing.
            If iItemFlds < 0 And iOrdFlds < 0 Then
                Exit Do
            End If

            WhereAT = "MO2, PPPPPPPPPPPPP "
            ' OrdAmt is reused to hold the output line: the item record, a tab, then the order
            ' record.
            OrdAmt = ItemRec & vbTab & OrdRec
            PrintLine(OutFno, OrdAmt)
GetNex1:
        Loop
' Reached when a file runs out. ExitDo1 aborts skip this assignment but still fall through to the
' same cleanup.
ExitDo0:
        MergeOrder2 = True
ExitDo1:

        If OutFno > 0 Then
            FileClose(OutFno)
            OutFno = -19
        Else : OutFno = -98
        End If
        WhereAT = "MO2, ZZZZZZZZZZZZZZ "

        ' TheFFN, fType and OrigFtype are set for the import step that follows. pOutFFN is
        ' overwritten with OutFFn below.
        pOutFFN = FileToImport
        TheFFN = FileToImport
        fType = "tdt"
        OrigFtype = FileExt

        frmMain.SetCtls(True)
        CloseAllM2FSOs()
        pOutFFN = OutFFn   'use thINCseters IMPORT PGM TO IMPORT THE tdu file we just made.

        fnDebug("Merge Order 2 Exit " & pOutFFN, 5, False, True, True, False, False, 100000, 10000000L)
        Return MergeOrder2

' Error 70 offers a retry of the failing statement once the file is free, and No calls CloseEnd.
' Other errors are reported, and the function then returns False unless ExitDo0 was already
' passed.
DoErr1:

        Ern = Err.Number
        Erd = Err.Description

        If Ern = 70 Then
            Msg = "Output file is locked by another process. Hit Yes, to retry AFTER file is freed, or NO to terminate"
            retB = MyMsgBox(Msg, MsgBoxStyle.YesNo, "", Nothing, Nothing, Nothing)
            If retB = vbNo Then CloseEnd()
            Resume
        End If

        Msg = "DO Merge 2 File Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function

    ''' <summary>
    ''' Reads the next item record into ItemRec and splits it on tabs into ItemFlds. When the stream
    ''' is at its end after the read, it is closed and ItemBlockEof is set, while the remaining
    ''' buffered records are still served from HoldItemRec.
    ''' </summary>
    Private Function GetItem(ByRef pFFn As String, ByRef pLen As Integer)

        On Error GoTo DoErr1

        ItemRec = "--"
        ' Once the item file is finished, the fields are cleared and iItemFlds is set to -1 before
        ' the read, which then returns an empty string.
        If ItemBlockEof And ItemNoMoreData Then
            ReDim ItemFlds(0)
            ItemRec = ""
            iItemFlds = -1
        End If
        ItemRec = GetAM2Record(pFFn, TextItemStr, HoldItemRec, HoldItemPtr, ItemNoMoreData, ItemBlockEof, RowDLMInput, pLen)
        If ItemBlockEof And ItemRec = "--" Then
            ReDim ItemFlds(0)
            ItemRec = ""
            iItemFlds = -1
        End If
        ParseIt(ItemRec, ItemFlds, vbTab, True, 30, True, 0, iItemFlds, "")


        B2 = True
        B = TextItemStr Is Nothing
        ' With ReadAll, the stream is at its end right after the first read, so it is closed on
        ' the first call.
        If Not B Then B2 = TextItemStr.AtEndOfStream
        If B2 Then
            If TextItemStr IsNot Nothing Then TextItemStr.Close()
            TextItemStr = Nothing
            ItemBlockEof = True
        End If

        Exit Function

DoErr1:

        Ern = Err.Number
        Erd = Err.Description

        Msg = "Get Item of Merge Order 2=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function


    ''' <summary>
    ''' Same as GetItem for the order file, except the stream is left for GetAM2Record to close.
    ''' OrdRecNo counts calls and goes into WhereAT so errors show the record position.
    ''' </summary>
    Private Function GetOrder(ByRef pFFn As String, ByRef pOutNoMoreData As Boolean, ByRef pLen As Integer)

        On Error GoTo DoErr1
        Dim iRets As Integer

        WhereAT = "GO,  Enter "
        OrdRec = "--"
        ' If the order file already ran out, the fields are cleared and iOrdFlds is set to -1.
        If pOutNoMoreData Then
            ReDim OrdFlds(0)
            OrdRec = ""
            iOrdFlds = -1
        End If

        OrdRec = GetAM2Record(pFFn, TextOrderStr, HoldOrderRec, HoldOrderPtr, pOutNoMoreData, OrdBlockEof, RowDLMInput, pLen)

        OrdRecNo = OrdRecNo + 1
        WhereAT = "GO, Ord Rec No " & OrdRecNo

        If pOutNoMoreData And OrdRec = "--" Then
            ReDim OrdFlds(0)
            OrdRec = ""
            iOrdFlds = -1
        End If
        WhereAT = "GO, Parsit "
        ParseIt(OrdRec, OrdFlds, vbTab, True, 30, True, 0, iOrdFlds, "")

        If iOrdFlds < 3 Then
            iRets = iRets
        End If
        WhereAT = "GO, Exit "

        Exit Function

DoErr1:

        Ern = Err.Number
        Erd = Err.Description

        Msg = "Get Order of Merge Order 2=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function

    ''' <summary>
    ''' Returns the text between the previous delimiter and the next one in pHoldRec, then moves
    ''' pLastDlmPtr to that next delimiter. Example with pDLM "|" and buffer "A|BC|D": the pointer
    ''' starts at 0 and the calls return "A", "BC", "D", leaving the pointer at 2, 5, then 7. The
    ''' next call finds the pointer past the end and reports no more data.
    ''' </summary>
    Private Function GetAM2Record(ByRef pFFn As String, ByRef pOutTextSTr As Scripting.TextStream, ByRef pHoldRec As String, ByRef pLastDlmPtr As Integer, ByRef pOutNoMoreData As Boolean, ByRef pBlockEof As Boolean, Optional ByRef pDLM As Object = vbCrLf, Optional ByRef pLen As Integer = 100000) As String
        On Error GoTo DoErr1
        Dim jj As Integer
        Dim rec1 As String
        Dim DlmPtr As Integer
        Dim RecN As String
        Dim SubStr1 As String
        Dim i As Integer
        Dim DiscardedRec As String

        GetAM2Record = ""  'remember any recs from prev read

        ' Once a file is marked finished, every call returns an empty string without touching the
        ' stream.
        If pOutNoMoreData Then Exit Function

        ' An empty buffer is refilled, with Read(pLen) when pLen is above zero and ReadAll
        ' otherwise, and the pointer goes back before position 1. A stream already at its end is
        ' closed and the file is marked finished.
        If pHoldRec = "" Then
            B2 = True
            B = pOutTextSTr Is Nothing
            If Not B Then B2 = Not pOutTextSTr.AtEndOfStream
            If Not B2 Then
                pOutTextSTr.Close()
                pOutTextSTr = Nothing
                pOutNoMoreData = True
                Exit Function
            End If
            If pLen > 0 Then
                pHoldRec = pOutTextSTr.Read(pLen)  ' different results for readline ????
            Else
                pHoldRec = pOutTextSTr.ReadAll()  ' different results for readline ????
            End If
            pLastDlmPtr = 1 - Len(pDLM)   ' readall and readlne of reading a file ot str is buggy, if ends with crlf it adds an lasst line of cr
        End If

        ' A pointer at or past the buffer end means every record in it was returned. For "A|B|"
        ' the pointer reaches 4, so no empty last record is made.
        If pLastDlmPtr >= Len(pHoldRec) Or pLastDlmPtr < 1 - Len(pDLM) Then
            B2 = True
            B = pOutTextSTr Is Nothing
            If Not B Then B2 = pOutTextSTr.AtEndOfStream

            If B2 Then
                If pOutTextSTr IsNot Nothing Then pOutTextSTr.Close()
                pOutTextSTr = Nothing
                pOutNoMoreData = True
                Exit Function
            End If
        End If

        DlmPtr = pLastDlmPtr + Len(pDLM)
        ' jj is the position of the next delimiter, searched from the first character after the
        ' previous one.
        jj = InStr(DlmPtr, pHoldRec, pDLM, CompareMethod.Binary)

        ' With no delimiter left, the record runs to the end of the buffer. Setting jj one past
        ' the end lets the length formula below take the rest.
        If jj = 0 Then

            jj = Len(pHoldRec) + 1
            If pBlockEof Then
                jj = Len(pHoldRec) + 1
            End If
        Else
            SubStr1 = ""
            B2 = False
            B = pOutTextSTr Is Nothing
            If Not B Then B2 = pOutTextSTr.AtEndOfStream
            Do While jj = 0 And Not B2
                'continue to search in next buffer
                i = Len(pHoldRec) + 1 - pLastDlmPtr - Len(pDLM) 'just to end of hold
                DlmPtr = pLastDlmPtr + Len(pDLM)
                SubStr1 = SubStr1 & Mid(pHoldRec, DlmPtr, i)

                If pLen > 0 Then
                    pHoldRec = pOutTextSTr.Read(pLen)
                Else
                    DiscardedRec = "Cannot read more when readall"
                    CloseWmsg(DiscardedRec)
                    pHoldRec = pOutTextSTr.ReadAll()  ' different results for readline ????
                End If
                pLastDlmPtr = 1 - Len(pDLM)   ' readall and readlne of reading a file ot str is buggy, if ends with crlf it adds an lasst line of cr
                DlmPtr = pLastDlmPtr + Len(pDLM)
                jj = InStr(DlmPtr, pHoldRec, pDLM, CompareMethod.Binary)
                If jj > 0 Then
                    i = jj - pLastDlmPtr - 1
                Else : jj = Len(pHoldRec) + 1
                End If
                DlmPtr = pLastDlmPtr + Len(pDLM)
                RecN = Mid(pHoldRec, DlmPtr, i)
                SubStr1 = SubStr1 & RecN
            Loop
            rec1 = SubStr1  'save the prev partial one for this new obe
        End If

        ' The length is the distance between the two delimiters. For "A||B" the second call gets
        ' 3-2-1=0 and returns an empty record.
        i = jj - pLastDlmPtr - Len(pDLM)  ' start one AFTER current (could be >len) to next dlm (point to 1st char of next if one)
        DlmPtr = pLastDlmPtr + Len(pDLM) ' start one after current dlm 
        ' A negative length is clamped to zero, so Mid always gets a valid length.
        If i < 0 Then i = 0
        If i = 0 Then
            DlmPtr = DlmPtr
        End If
        rec1 = Mid(pHoldRec, DlmPtr, i)
        ' CRLF is replaced before a lone CR, so each CRLF in a record becomes a single space.
        If CrLfReplace <> "" Then
            rec1 = Replace(rec1, vbCrLf, CrLfReplace)
        End If
        If CRReplace <> "" Then
            rec1 = Replace(rec1, vbCr, CRReplace)
        End If
        GetAM2Record = rec1

        ' The pointer now sits on the delimiter just used, so the next call starts one
        ' delimiter-length after it.
        pLastDlmPtr = jj   ' next set of recs go past this one
        Exit Function

' Errors are reported through DoErrorsNoReturn, and the function then returns whatever record was
' set so far, usually an empty string.
DoErr1:

        Ern = Err.Number
        Erd = Err.Description

        Msg = "Get A Records of Merge Order 2=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function

    Private Function IDBefore(ByVal pA As String, ByVal pB As String) As Boolean
        If IsNumeric(pA) And IsNumeric(pB) Then Return Val(pA) < Val(pB)
        Return pA < pB
    End Function

End Module
