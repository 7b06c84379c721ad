Imports Microsoft.VisualBasic.FileIO.FileSystem

Imports System.IO
Imports System
Imports Microsoft.Win32
Imports System.ComponentModel
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Security.AccessControl
Imports System.Security.Permissions
Imports System.Math
Imports WooCommerceNET
Imports WooCommerceNET.WooCommerce.v3
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmMain
    Inherits Form

    Private Const AaaTeXdownloadCon As String = "AaaTeXdownload parm"
    Private DoingXLS As Boolean
    Private EofSwt As Boolean
    Dim Rs As ADODB.Recordset
    Dim iArchiveNames As Short
    Dim ArchiveNmAR() As String
    Dim ArchiveOpened As Boolean

    '
    '*******************************************************************************
    '**** Get Record from Input File or XLS object
    '*******************************************************************************
    Function GetRec(Optional ByRef pCopyPrev As Boolean = False, Optional ByRef pInit As Boolean = False, Optional ByRef pFFn As String = "", Optional ByRef pOutReason As String = "") As String
        Dim iEof As Boolean
        Dim sTrNo As String
        Dim i As Short
        Dim Ndx As Short
        Dim j As Short
        Dim k As Short
        Dim n As Short
        Dim inRecord As String
        Dim InRCopy As String
        Dim TrimRec As String
        Dim RecTr As String
        Dim Cty As String
        Dim aFld As String
        Dim aFldT As String
        Dim Msg As String
        Dim Sku As String
        Dim sa() As String
        ' Returns the cleaned record text and leaves its split fields in CommonM.nxtFlds, with the
        ' prior row in CommonM.Flds. The return is empty at end of data or on error. CommonM.retB
        ' is reset here and set to 1 or 2 on the empty-file and error paths, for the caller to
        ' test.
        GetRec = ""
        CommonM.retB = 0
        pOutReason = ""

        ' Errors go to L3. There, a locked file (70) is retried, and input past end of file (62)
        ' is treated as a normal end of data.
        On Error GoTo L3
        If CommonM.InCnt = 9 Then
            i = i
        End If

        ' On pInit the read counter and both field arrays are reset, keeping the current field
        ' count, so a new file starts from row zero.
        If pInit Then
            CommonM.InCnt = 0
            ReDim CommonM.Flds(UBound(CommonM.nxtFlds))
            ReDim CommonM.nxtFlds(UBound(CommonM.nxtFlds))
            CommonM.SysFileNoMoreData = False
            EofSwt = False
            iEof = False
        End If

        ' Static so end-of-file errors are counted across calls. More than 1000 is reported as a
        ' loop.
        Static iEndCnt As Integer
        Dim iSpCnt As SByte

        On Error GoTo L3


        '/*******************************************
        '/*  skip if no text in record
        '/*******************************************

        If DoingXLS Then
            ' For Excel, the end is reached once the row counter reaches the worksheet's used-range
            ' row count. For text, the stream's AtEndOfStream decides.
            If CommonM.InCnt >= CType(ExcelStuffM.WS, Excel._Worksheet).UsedRange.Rows.Count Then
                iEof = True
                CommonM.SysFileNoMoreData = iEof
            End If
        Else
            iEof = CommonM.GenTextStr.AtEndOfStream
        End If

        If iEof = False Then

            If DoingXLS = False Then
                ' Text input reads one line and advances InCnt. InCntWorkingOn keeps the
                ' zero-based index of that line. Excel rows are read in the XLS branch further
                ' down.
                inRecord = CommonM.GenTextStr.ReadLine
                CommonM.InCnt += 1
                CommonM.InCntWorkingOn = CommonM.InCnt - 1
            Else

                CommonM.WhereAT = "get Rec -   XLS"

            End If
        Else
            CommonM.SysFileNoMoreData = True
        End If
        TheRec = ""
        CommonM.WhereAT = "get Rec " & pCopyPrev
        GetRec = ""

        If Not DoingXLS Then
            CommonM.WhereAT = "get Rec -  NOT XLS"
            ' InCnt is still 0 only when no line was read, so an empty stream here means the file
            ' holds no orders. retB becomes 2 outside a poll-now run and 1 during one, and parsing
            ' is skipped via L1.
            If CommonM.InCnt < 1 Then
                If GenTextStr.AtEndOfStream Then
                    CommonM.Msg = VB6.GetItemString(cboStoreCurrent, ThisStoreNdx) & " No orders in file (Stream)"
                    fnDebug("Get Rec " & CommonM.Msg, 5, False, True, True, False, False, 100000, 10000000)
                    DoErrorsNoReturn(
                    CommonM.Msg,
                    "INFO" & vbTab & vbTab & vbTab & vbTab & CommonM.Msg,
                    "Click YES to continue, NO to terminate",
                    MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    If Not DoingPollNowBol Then
                        CommonM.retB = 2
                    Else
                        CommonM.retB = 1
                    End If
                    lblMsg.Text = CommonM.Msg
                    GoTo L1

                End If
            End If
            TheRec = ""

            With FormSettings
                j = .txtReplaceWithBlank.Count

                ' Every non-empty text in the replace-with-blank boxes is removed from the raw
                ' line before splitting. For example, a box holding a double quote turns "a","b"
                ' into a,b.
                For j = 0 To .txtReplaceWithBlank.Count - 1 Step 1
                    aFld = .txtReplaceWithBlank.Item(j).Text
                    If aFld <> "" Then
                        inRecord = Replace(inRecord, aFld, "")
                    End If
                Next
            End With

            ' During a restart, lines whose first field is ERROR, WARNING or INFO are logged as
            ' ignored. They still go on to parsing below.
            If bDoingRestart Then
                sAR = Split(inRecord, Dlm)
                j = UBound(sAR)
                If j > 0 Then
                    If sAR(0) = "ERROR" OrElse sAR(0) = "WARNING" OrElse sAR(0) = "INFO" Then
                        Sku = Join(sAR, vbTab)
                        fnDebug("Get Rec Ignoring " & Sku, 5, False, True, True, False, False, 100000, 10000000)
                    End If
                End If
            End If
            ' iFlds is raised to at least the previous count, and nxtFlds grows to match, so a
            ' shorter line never shrinks the field arrays.
            Ndx = iFlds
            iFlds = UBound(nxtFlds)
            If Ndx > iFlds Then
                iFlds = Ndx
                ReDim Preserve nxtFlds(Ndx)
            End If

            ' The fields parsed on the previous call become Flds before nxtFlds is refilled, so
            ' the prior row stays available.
            Flds = nxtFlds
            retB = 0
            If inRecord <> "" Then

                ' An unset delimiter becomes tab when the line holds a tab. A tab delimiter falls
                ' back to comma for a line without tabs. Only if still unset does the file type
                ' decide: comma for csv, tab for tdt.
                If Dlm = "" AndAlso InStr(inRecord, vbTab) > 0 Then
                    Dlm = vbTab
                ElseIf Dlm = vbTab AndAlso InStr(inRecord, vbTab) = 0 Then
                    Dlm = ","
                End If
            End If

            If Dlm = "" Then
                If TheFtype = "csv" Then
                    Dlm = ","
                ElseIf TheFtype = "tdt" Then
                    Dlm = vbTab
                End If
            End If
            ' A line starting with five line feeds is not parsed. The field array is cleared
            ' instead, keeping its size.
            If Microsoft.VisualBasic.Left(inRecord, 5) <> ControlChars.Lf & ControlChars.Lf & ControlChars.Lf & ControlChars.Lf & ControlChars.Lf Then

                ' When ParseIt fails, control jumps to L1. This skips special-character
                ' replacement and setting the return value, so GetRec returns an empty string.
                If Not ParseIt(inRecord, nxtFlds, Dlm, True, 30, True, 1, 0, "") Then
                    If retB = 2 Then
                        GoTo L1
                    End If
                    GoTo L1
                End If
            Else

                ReDim CommonM.nxtFlds(UBound(CommonM.nxtFlds))
            End If
            Row = CommonM.InCnt
        Else
            CommonM.WhereAT = "get Rec -   XLS"
            If iEof Then
                Flds = VB6CopyArray(nxtFlds)
                ReDim nxtFlds(UBound(nxtFlds))
                GoTo L1
            End If
            ' Excel reading advances Row to InCnt + 1 and takes columns A to AZ of that row, at
            ' most 52 cells.
            Row = CommonM.InCnt
            Row += 1
            War = CType(ExcelStuffM.WS, Excel._Worksheet).Range("A" & Row & ":AZ" & Row).Value
            ' The previous fields are copied into Flds, and nxtFlds is sized to the column count
            ' with each cell trimmed. Index 0 stays unset because the cell array starts at column
            ' 1.
            Flds = VB6CopyArray(nxtFlds)
            iFlds = UBound(War, 2)
            ReDim nxtFlds(iFlds)
            For i = 1 To iFlds
                nxtFlds(i) = Trim(War(1, i))
            Next
            CommonM.InCnt = Row
            CommonM.InCntWorkingOn = Row - 1
            ' Cells are joined with Dlm, so the Excel path returns text shaped like a text-file
            ' line.
            inRecord = Join(nxtFlds, Dlm)
        End If
        ' Special-character replacement applies to the returned text, not to nxtFlds.
        If frmSpecial.chkRepSpecChars.Checked OrElse frmSpecial.chkRepAllSpecChars.Checked Then
            inRecord = ReplaceSpecChars2Norm(inRecord, frmSpecial.chkRepAllSpecChars.Checked, frmSpecial.txtRepAllSpecChars.Text, "")
        End If

        GetRec = inRecord
        TheRec = inRecord

        ' Lines made only of the delimiter, or of six characters or fewer, are never filled from
        ' the previous row, even when pCopyPrev is set. For example, ",,,,,,,," with a comma
        ' delimiter is passed over.
        If inRecord <> New String(Dlm, Len(inRecord)) AndAlso Len(inRecord) > 6 Then
            If pCopyPrev Then
                CopyPrevRow(CommonM.Flds, CommonM.nxtFlds)
            End If
        End If
        CommonM.WhereAT = "get Rec -  exitsub"
        ' Saves keeps the previous row, tab-joined.
        Saves = Join(CommonM.Flds, vbTab)
L1:

        ' Within the first two records read, a line holding the marker with "DownloadItems" after
        ' it switches to items-only mode. The map name comes from CartProfile, or else the current
        ' cart box text, cut before any "{". So "Shop{x}" gives ProdPath & "ShopItems.map".
        If CommonM.InCnt < 3 Then
            i = InStr(inRecord, AaaTeXdownloadCon)
            If i > 0 Then
                If InStr(i + 1, inRecord, "DownloadItems") > 0 Then
                    bDownloadItemsOnly = True
                    inRecord = CartProfile
                    If Len(inRecord) = 0 Then
                        inRecord = cboCart(ThisStoreNdx).Text
                    End If
                    i = InStr(inRecord, "{")
                    If i > 0 Then
                        inRecord = Microsoft.VisualBasic.Left(inRecord, i - 1)
                    End If
                    useMapName = OSCommon.ProdPath & inRecord & "Items.map"
                End If
            End If
        End If
        i = i

        ' Unless the ignore box is checked, the cart's line-break token inside any field becomes
        ' CrLf, and nxtFlds is re-split on tab.
        If Not frmSpecial.chkCartCrLftoNLIgnore.Checked Then
            inRecord = Join(CommonM.nxtFlds, vbTab)
            If InStr(inRecord, frmSpecial.txtCartCrLf.Text) > 0 Then
                inRecord = Replace(inRecord, frmSpecial.txtCartCrLf.Text, ControlChars.CrLf)
                CommonM.nxtFlds = Split(inRecord, vbTab)
            End If
        End If
        Exit Function

L3:
        CommonM.Ern = Err.Number
        CommonM.Erd = Err.Description
        CommonM.Msg = "Get rec error " & CommonM.Ern & " " & CommonM.Erd

        ' Resume retries the failing statement once the user answers YES. NO calls CloseEnd.
        If CommonM.Ern = 70 Then
            CommonM.Msg = "Some other process has locked the input file. Hit YES when it is freed" & ControlChars.CrLf & ControlChars.CrLf & CommonM.Msg


            CommonM.retB = MyMsgBox(CommonM.Msg, MsgBoxStyle.YesNo, "", Nothing, Nothing, Nothing)
            If CommonM.retB = MsgBoxResult.No Then
                CloseEnd()
            End If
            Resume
        End If

        If CommonM.Ern = 62 Then ' Input past eof
            iEndCnt += 1
            If iEndCnt > 1000 Then
                CommonM.Msg = "Loop Detected in Get Rec Eof"
                DoErrorsNoReturn(
                CommonM.Msg,
                "ERROR" & vbTab & vbTab & vbTab & CommonM.Msg,
                "Click YES to continue, NO to terminate",
                MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
                GetRec = ""
                retB = 2
                Exit Function
            End If
            ' Flds keeps the last fields read and nxtFlds is emptied, so resuming at L1 returns an
            ' empty record that marks the end of data.
            fnDebug("Get Rec End Of File ", 5, False, True, True, False, False, 100000, 10000000)
            iFlds = UBound(nxtFlds)
            ReDim Flds(iFlds)
            Flds = VB6CopyArray(nxtFlds)
            ReDim nxtFlds(iFlds)
            inRecord = ""
            TheRec = ""
            GetRec = ""

            Resume L1  ' Ignor err End reached
        End If
        ' In testing mode execution halts in the debugger and then retries the failing statement.
        If CommonM.MyTesting Then
            Stop
            Resume
        End If
        ' Any other error sets Row to -99, is reported, and returns an empty record with retB set
        ' to 2.
        Row = -99
        DoErrorsNoReturn(
        CommonM.Msg,
        "ERROR" & vbTab & vbTab & vbTab & vbTab & CommonM.Msg,
        "Click YES to continue, NO to terminate",
        MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        GetRec = ""
        retB = 2

    End Function
    ''' <summary>
    ''' Inserts one tab-separated record as a row of the Orders table, opening the archive on first
    ''' use. Returns True when inserted, or when archiving is skipped for an unsupported cart
    ''' profile. Returns False when the archive file is missing or an error occurs.
    ''' </summary>
    Public Function ArchiveRecord(ByRef pRec As Object) As Boolean
        Dim e As Object
        Dim k As Object
        Dim j As Object
        Dim i As Object
        Dim sInsert As Object
        Dim sFNam As Object
        Dim s2 As Object
        Dim s As Object
        ' Static flags make the not-supported and not-found notices appear once per run. Later
        ' calls return without a message.
        Static ArchiveBadName As Boolean
        Static ArchiveNot As Boolean

        ArchiveRecord = False

        On Error GoTo L0
        If CartProfile <> "Yahoo" Then
            ArchiveRecord = True
            CommonM.Msg = "Archive not supported for " & CartProfile
            If Not ArchiveNot Then
                DoErrorsNoReturn(
                CommonM.Msg,
                "INFO" & vbTab & vbTab & CommonM.Msg,
                "Click YES to continue, NO to terminate",
                MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            End If
            ArchiveNot = True
            Exit Function
        End If

        If Not ArchiveOpened Then
            sFNam = Pth
            ' A name containing a backslash is used as a full path; otherwise Pth is prefixed.
            If InStr(txtArchiveFN.Text, "\") > 0 Then
                sFNam = ""
            End If
            If Not My.Computer.FileSystem.FileExists(sFNam & txtArchiveFN.Text) Then
                If Not ArchiveBadName Then
                    ArchiveBadName = True
                    CommonM.Msg = "Archive not found " & sFNam & txtArchiveFN.Text
                    DoErrorsNoReturn(
                    CommonM.Msg,
                    "WARNING" & vbTab & vbTab & CommonM.Msg,
                    "Click YES to continue, NO to terminate",
                    MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                End If
                Exit Function
            End If
            s = sFNam & txtArchiveFN.Text
            If Not ArchiveOpen(s) Then
                Exit Function
            End If
        End If
        ReDim e(iArchiveNames - 1)

        ' Single quotes become spaces, then the record is split on tab. Each of the first
        ' iArchiveNames fields is cut to 255 characters to fit the parameter width. A record with
        ' fewer fields than columns raises an index error, handled at L0.
        i = Replace(pRec, "'", " ")
        j = Split(i, vbTab)
        For k = 0 To iArchiveNames - 1
            If Len(j(k)) > 255 Then
                e(k) = Microsoft.VisualBasic.Left(j(k), 255)
            Else
                e(k) = j(k)
            End If
        Next
        Dim cmd As ADODB.Command = New ADODB.Command
        cmd.ActiveConnection = Conn
        cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        s2 = ""
        ' One ? placeholder and one 255-wide text parameter are added per column in order, so
        ' values map by position. For example, three columns give VALUES (?,?,? ).
        For k = 0 To iArchiveNames - 1
            If k > 0 Then
                s2 = s2 & ","
            End If
            s2 = s2 & "?"
            cmd.Parameters.Append(cmd.CreateParameter("p" & k, ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, CStr(e(k))))
        Next
        sInsert = "INSERT INTO ORDERS VALUES (" & s2 & " );"
        cmd.CommandText = sInsert
        Rs = cmd.Execute()
        ArchiveRecord = True
        Exit Function
L0:
        CommonM.Ern = Err.Number
        CommonM.Erd = Err.Description
        CommonM.Msg = "Archive Record Err=" & CommonM.Ern & " " & CommonM.Erd
        If CommonM.MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturn(
        CommonM.Msg,
        "ERROR" & vbTab & vbTab & vbTab & vbTab & CommonM.Msg,
        "Click YES to continue, NO to terminate",
        MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function
    ''' <summary>
    ''' Opens the Jet database once, keeping the connection and column count in fields. The query's
    ''' WHERE compares two string literals, so it returns no rows but still supplies the Orders
    ''' field list.
    ''' </summary>
    Public Function ArchiveOpen(ByRef pFn As Object) As Boolean
        Dim e As Object
        Dim i As Object

        ArchiveOpen = False
        On Error GoTo L0
        If Not ArchiveOpened Then
            Conn = New ADODB.Connection
            Conn.Open("PROVIDER=Microsoft.Jet.OLEDB.4.0;" &
            "Data Source=" & pFn & ";")

            Rs = Conn.Execute("SELECT * FROM Orders WHERE '[Orders ID]' = 'DFD';")
            e = Rs.Fields.Count
            ReDim ArchiveNmAR(e)

            ' Names are stored from index 1 onward. iArchiveNames holds the full field count used
            ' by ArchiveRecord.
            For i = 1 To e - 1
                ArchiveNmAR(i) = Rs.Fields(i).Name
            Next

            iArchiveNames = e
            ArchiveOpened = True
        End If

        ArchiveOpen = True
        Exit Function
L0:
        ' On failure the error is reported and the function returns False, leaving ArchiveOpened
        ' unchanged if the open itself failed.
        CommonM.Ern = Err.Number
        CommonM.Erd = Err.Description
        CommonM.Msg = "Archive Open Err=" & CommonM.Ern & " " & CommonM.Erd
        If CommonM.MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturn(
        CommonM.Msg,
        "ERROR" & vbTab & vbTab & vbTab & vbTab & CommonM.Msg,
        "Click YES to continue, NO to terminate",
        MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function
End Class
