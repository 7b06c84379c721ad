Imports System.Management
Imports ADODB
Imports Newtonsoft.Json.Linq
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Module ODBCm
    ''' <summary>
    ''' Builds the filter condition for the current store's download and splices it into the shared
    ''' SQLString, or, for items-only downloads, replaces SQLString with the text of a companion
    ''' query file. The filter option checked on frmWebDownLoad for ThisStoreNdx picks one
    ''' condition, which is collected in strAddToSQL. That condition is then placed before GROUP BY
    ''' or ORDER BY, or appended at the end, and joined with WhereCon or AndCon depending on whether
    ''' the query already has a WHERE. WhereAT is updated at each stage so the error handler can
    ''' report and branch on where execution stopped. It returns True when SQLString is ready, and
    ''' False after a reported error.
    ''' </summary>
    Private Function DoODBCOthersGetSQLParms() As Boolean
        Dim NdxAnd As Short
        Dim NdxSrce As Short
        Dim NdxOrderDate As Short
        Dim NdxOrderNo As Short
        Dim NdxOrderID As Short
        Dim NdxSysDateTime As Short
        Dim strPath As String
        Dim SrceDateTime As String
        Dim NdxOrdBy As Short
        Dim NdxGrp As Short
        Dim NdxNextKWGrp As Short
        Dim sChk As String
        Dim AndOr As String
        Dim sFilePath As String
        Dim sFilePathItems As String
        Dim sFromValue As String
        Dim ChkLen As Short
        Dim SearchMaxLen As Short
        Dim DistromGrp As Short
        Dim DistormOdr As Short

        On Error GoTo DoODBCOthersGetSQLParmsERR

        fnDebug("Do ODBCO thers Get SQL Parms, Entered ", 5, False, True, True, False, False, 100000, 10000000L)

        With My.Forms.frmWebDownLoad
            ' Both order-date names fall back to DBNameDateWithConvt, so they are filled before
            ' any date filter needs them; they stay blank only when DBNameDateWithConvt is also
            ' blank.
            If sMapORderDateName = "" Then
                sMapORderDateName = DBNameDateWithConvt
            End If
            If DBNameOrderDate = "" Then
                DBNameOrderDate = sMapORderDateName
            End If

            sChk = Trim(SQLString)
            SrceDateTime = ""
            sFilePath = ""
            sFilePathItems = ""

            If VB.Right(sChk, 1) = ";" Then
                sChk = VB.Left(sChk, Len(sChk) - 1)
                SQLString = sChk
            End If
            If bDownloadItemsOnly = True Then
                ' Mid from position 6 drops the first five characters of the cart path text and
                ' leaves the query file path; an empty remainder skips the load and leaves
                ' SQLString unchanged.
                sFilePath = Mid(My.Forms.frmMain.txtCartPath(ThisStoreNdx).Text, 6)
                If sFilePath <> "" Then
                    ' A path with no backslash splits into a single element, so it is treated as a
                    ' bare file name and prefixed with SQLPath.
                    sAR = Split(sFilePath, "\")
                    sarCnt = UBound(sAR)
                    If sarCnt = 0 Then
                        sFilePath = SQLPath & sFilePath
                    End If
                    sAR = Split(sFilePath, ".")
                    NdxSrce = UBound(sAR)
                    If NdxSrce < 1 Then
                        Msg = "Invalid file path for SQL storendx=" & ThisStoreNdx
                        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                        GoTo DoODBCOthersEOJ
                    End If
                    ' The element before the last dot gets "Items" appended, so orders.sql becomes
                    ' ordersItems.sql and a.b.sql becomes a.bItems.sql; only the text after the
                    ' last dot is kept as the extension.
                    sAR(NdxSrce - 1) = sAR(NdxSrce - 1) & "Items"
                    sFilePathItems = Join(sAR, ".")
                    If Not My.Computer.FileSystem.FileExists(sFilePathItems) Then
                        Msg = "File  (" & sFilePathItems & ") not found SQL storendx=" & ThisStoreNdx
                        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                        GoTo DoODBCOthersEOJ
                    End If

                    ' Each line is joined with a single space into one statement that replaces
                    ' SQLString outright. This branch adds no filter, because the splice block
                    ' further down runs only for the filter options. File number 1 must not
                    ' already be open here.
                    FileOpen(1, sFilePathItems, OpenMode.Input)
                    sFilePathItems = ""
                    SQLString = ""
                    Do While Not EOF(1)
                        sFilePathItems = LineInput(1)
                        SQLString = SQLString & sFilePathItems & " "
                    Loop
                    FileClose(1)
                End If
            Else
                If .optDateRange(ThisStoreNdx).Checked = True Then
                    ' WhereAT names the current branch so that error messages, and the SQL2 check
                    ' in the handler, can tell where execution stopped.
                    WhereAT = "DOOGSP, Date Range "
                    If DBNameOrderDate = "" Then
                        Msg = "Name (" & PgmNamesAR(pgmFOrderDate) & ") not found in map "
                        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & Msg, "Clist Yes to Return, No to Terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                        GoTo DoODBCOthersEOJ
                    Else
                        ' Both picker values go through ConvertToStoreDateTime with the "YYYYmmDD"
                        ' pattern, and the range is inclusive at both ends against the converted
                        ' date column.
                        FromDate = ConvertToStoreDateTime(.dtpFrom(ThisStoreNdx).Value, "", "YYYYmmDD", True)
                        ToDate = ConvertToStoreDateTime(.dtpTo(ThisStoreNdx).Value, "", "YYYYmmDD", True)
                        SrceDateTime = " " _
                            & DBNameDateWithConvt & " >= '" _
                            & FromDate & "' AND " & DBNameDateWithConvt & " <= '" _
                            & ToDate & "' "
                        ' The condition is appended rather than assigned, so any text already in
                        ' strAddToSQL is kept in front of it.
                        strAddToSQL = strAddToSQL & SrceDateTime & " "
                    End If
                Else
                    If .optLastOrder(ThisStoreNdx).Checked = True Then
                        WhereAT = "DOOGSP, Last Order "
                        LastNum = .txtLastOrder(ThisStoreNdx).Text
                        ' SrceDateTime was cleared at the start, so the %lastorder% search finds
                        ' nothing and the plain comparison is built.
                        NdxAnd = InStr(LCase(SrceDateTime), "%lastorder%")
                        If NdxAnd = 0 Then
                            ' The comparison is strictly greater, so the last downloaded order is
                            ' not fetched again. Single quotes are doubled so the typed value
                            ' stays inside the SQL literal.
                            strAddToSQL = DBNameOrderNoWithPrefix & " > '" & Replace(LastNum, "'", "''") _
                                            & "' "
                        Else
                            NdxAnd = NdxAnd + 1
                            NdxSrce = InStr(NdxAnd, SrceDateTime, "%")
                        End If
                    Else
                        If .optLastID(ThisStoreNdx).Checked = True Then
                            WhereAT = "DOOGSP, Last ID "
                            FromID = .txtLastOrderID(ThisStoreNdx).Text
                            sFilePath = DBNameOrderID
                            ' The ID column must be mapped; otherwise the error is shown and the
                            ' function returns False.
                            If DBNameOrderID = "" Then
                                Msg = "Name (" & PgmNamesAR(pgmFOrderID) & ") not found in map "
                                DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                                GoTo DoODBCOthersEOJ
                            End If
                            sFromValue = .txtLastOrderID(ThisStoreNdx).Text
                            ' This assigns rather than appends, replacing any earlier text in
                            ' strAddToSQL. Only IDs strictly after the typed one are selected,
                            ' with quotes doubled.
                            strAddToSQL = " " & DBNameOrderIDWithPrefix & " > '" & Replace(sFromValue, "'", "''") & "' "
                        Else
                            If .optLastOrderDate(ThisStoreNdx).Checked = True Then
                                WhereAT = "DOOGSP, Last Order Date " _
                                    & VB6.Format(.dtpFromLast(ThisStoreNdx).Value, "mm\dd\yyyy")

                                NdxAnd = InStr(SrceDateTime, "%fromlastdate%")
                                If NdxAnd = 0 Then
                                    sFilePathItems = VB6.Format(.dtpFromLast(ThisStoreNdx).Value, "yyyy-MM-dd")
                                End If

                                SrceDateTime = sFilePathItems
                                AndOr = VB6.Format(.dtpFromLastTime(ThisStoreNdx).Value, "hh:MM:ss")
                                AndOr = VB6.Format(.dtpFromLastTime(ThisStoreNdx).Value, "HH:mm:ss")
                                AndOr = VB6.Format(.dtpFromLastTime(ThisStoreNdx).Value, "HH:mm:ss")
                                SrceDateTime = SrceDateTime & " " & AndOr

                                ' The date and the 24-hour time ("HH:mm:ss", so 2 PM gives
                                ' 14:00:00) are joined with a space and converted with the "DBF"
                                ' pattern before being quoted.
                                sFromValue = ConvertToStoreDateTime(SrceDateTime, "", "DBF", True)
                                sFilePath = DBNameOrderDate
                                ' The system date-time field is looked up in the other map only
                                ' when no order-date name is mapped. GetOthMapNm fills sFilePath,
                                ' which here holds a column name, not a path.
                                If sMapORderDateName = "" Then
                                    If GetOthMapNm(PgmNamesAR(pgmFSysDateTime), PgmMapNmAR, othMapNmAR, 0, sFilePath, False) = False Then
                                        Msg = "Name (" & PgmNamesAR(pgmFSysDateTime) & ") not found in map "
                                        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Clist Yes to Return, No to Terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                                        My.Forms.frmWebDownLoad.lblMsg.Text = Msg
                                        GoTo DoODBCOthersEOJ
                                    End If
                                End If
                                ' A blank date column name would leave an empty left side in the
                                ' comparison, so the run stops here with an error.
                                If sFilePath = "" Then
                                    Msg = "DB Name for order Date is blank "
                                    .lblMsg.Text = Msg
                                    DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Clist Yes to Return, No to Terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                                    GoTo DoODBCOthersEOJ
                                End If
                                ' The condition is strictly later than the chosen date and time,
                                ' so the chosen moment itself is excluded.
                                If DBNameDateWithConvt <> "" Then sFilePath = DBNameDateWithConvt
                                strAddToSQL = " " & sFilePath & " > '" & sFromValue & "' "
                            Else
                                If .optOrderRange(ThisStoreNdx).Checked = True Then
                                    WhereAT = "DOOGSP, Order Range"
                                    FromNum = .txtFromOrder(ThisStoreNdx).Text
                                    ToNum = .txtToOrder(ThisStoreNdx).Text

                                    ' A single filled box becomes both bounds. For example, From
                                    ' 1001 with To empty gives >= '1001' and <= '1001', which
                                    ' selects one order.
                                    If FromNum = "" Then
                                        FromNum = ToNum
                                    End If
                                    If ToNum = "" Then
                                        ToNum = FromNum
                                    End If
                                    ' SrceDateTime is still empty on this path, so no %fromorder%
                                    ' token is found and the lower bound is built from FromNum.
                                    NdxAnd = InStr(LCase(SrceDateTime), "%fromorder%")
                                    If NdxAnd = 0 Then
                                        ' The lower bound is >= when it starts the condition. When
                                        ' strAddToSQL already has text, the bound is joined with
                                        ' AND and becomes strictly greater.
                                        If Len(strAddToSQL) = 0 Then
                                            strAddToSQL = DBNameOrderNoWithPrefix & " >= '" & Replace(FromNum, "'", "''") & "' "
                                        Else
                                            strAddToSQL = strAddToSQL & " AND  " & DBNameOrderNoWithPrefix & " > '" & Replace(FromNum, "'", "''") & "' "
                                        End If
                                    Else
                                        NdxAnd = NdxAnd + 1
                                        NdxSrce = InStr(NdxAnd, SrceDateTime, "%")
                                        SrceDateTime = VB.Left(SrceDateTime, NdxAnd - 1) & FromNum & Mid(SrceDateTime, NdxSrce)
                                        NdxAnd = InStr(LCase(SrceDateTime), "%toorder%")
                                    End If
                                    NdxAnd = InStr(LCase(SrceDateTime), "%toorder%")
                                    ' Without a %toorder% token, the upper bound is inclusive and
                                    ' is joined with AND whenever anything precedes it.
                                    If NdxAnd = 0 Then
                                        If Len(strAddToSQL) = 0 Then
                                            strAddToSQL = DBNameOrderNoWithPrefix & " <= '" & Replace(ToNum, "'", "''") & "' "
                                        Else
                                            strAddToSQL = strAddToSQL & " AND  " _
                                                & DBNameOrderNoWithPrefix & " <= '" _
                                                            & Replace(ToNum, "'", "''") & "' "
                                        End If
                                    Else
                                        WhereAT = "DOOGSP, Order Range else"
                                        NdxAnd = NdxAnd + 1
                                        NdxSrce = InStr(NdxAnd, SrceDateTime, "%")
                                        If Len(ToNum) > 0 Then
                                            strAddToSQL = strAddToSQL & DBNameOrderNoWithPrefix & "='" & Replace(ToNum, "'", "''") & "'" & AndCon & DBNameOrderNoWithPrefix & "='" & Replace(ToNum, "'", "''") & "' "
                                        End If
                                    End If
                                Else
                                    If .optIDRange(ThisStoreNdx).Checked = True Then
                                        WhereAT = "DOOGSP, ID Range"
                                        FromID = .txtFromOrderID(ThisStoreNdx).Text
                                        ToID = .txtToOrderID(ThisStoreNdx).Text
                                        ' IDs follow the same single-value rule as order numbers:
                                        ' one filled box sets both bounds.
                                        If FromID = "" Then
                                            FromID = ToID
                                        End If
                                        If ToID = "" Then
                                            ToID = FromID
                                        End If
                                        NdxAnd = InStr(LCase(SrceDateTime), "%fromorderid%")
                                        If NdxAnd = 0 Then
                                            ' The lower ID bound is added only when strAddToSQL is
                                            ' empty; otherwise only the upper bound is added after
                                            ' the existing text.
                                            If Len(strAddToSQL) = 0 Then
                                                strAddToSQL = DBNameOrderIDWithPrefix & " >= '" _
                                                             & Replace(FromID, "'", "''") & "' "
                                            End If
                                        Else
                                            NdxAnd = NdxAnd + 1
                                            NdxSrce = InStr(NdxAnd, SrceDateTime, "%")
                                            SrceDateTime = VB.Left(SrceDateTime, NdxAnd - 1) _
                                                         & FromID & Mid(SrceDateTime, NdxSrce)
                                            NdxAnd = InStr(LCase(SrceDateTime), "%toorderid%")
                                        End If
                                        NdxAnd = InStr(LCase(SrceDateTime), "%toorderid%")
                                        If NdxAnd = 0 Then
                                            ' The upper ID bound is inclusive. It starts the
                                            ' condition when nothing precedes it, and is otherwise
                                            ' joined with AND.
                                            If Len(strAddToSQL) = 0 Then
                                                strAddToSQL = DBNameOrderIDWithPrefix & " <= '" _
                                                             & Replace(ToID, "'", "''") & "' "
                                            Else
                                                strAddToSQL = strAddToSQL & " AND  " & DBNameOrderIDWithPrefix & " <= '" _
                                                             & Replace(ToID, "'", "''") & "' "
                                            End If
                                        End If

                                    Else
                                        ' No parms adds no condition, so the splice below runs
                                        ' only if strAddToSQL already held text.
                                        If .optNoParms(ThisStoreNdx).Checked = True Then
                                            WhereAT = "DOOGSP, No parms"
                                        Else
                                            ' With no option checked there is no way to build the
                                            ' filter, so the error is shown and the function
                                            ' returns False.
                                            Msg = "Invalid selection parms. Pleaes select a filter method or No Parms. " & CartProfile
                                            DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                                            GoTo DoODBCOthersEOJ
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                WhereAT = "DOOGSP,After Pops"
                ' SearchMaxLen is the largest gap, in characters, between GROUP BY and ORDER BY
                ' for which NdxOrdBy itself moves to GROUP BY; both splices below still place the
                ' filter before a GROUP BY that comes first, at any gap.
                SearchMaxLen = 120
                If Len(strAddToSQL) > 0 Then
                    ' CR and LF are each replaced by one space, so the uppercased copy keeps the
                    ' same length. Keyword positions found in it therefore index directly into
                    ' SQLString.
                    SrceDateTime = UCase(Replace(Replace(SQLString,
                      Chr(13), " "), Chr(10), " "))
                    NdxOrdBy = InStr(SrceDateTime, "ORDER BY")
                    NdxGrp = InStr(SrceDateTime, "GROUP BY")
                    NdxNextKWGrp = NdxGrp + 1   'Default no group by
                    If NdxGrp > 0 Then
                        ChkLen = Len("GROUP BY")
                        ' The scan runs backward from the end, so NdxGrp ends at the last GROUP BY
                        ' in the text.
                        For NdxNextKWGrp = Len(SrceDateTime) To NdxGrp Step -1
                            If Mid(SrceDateTime, NdxNextKWGrp, ChkLen) = "GROUP BY" Then
                                NdxGrp = NdxNextKWGrp
                                Exit For
                            End If
                        Next
                        ' When ORDER BY starts fewer than 120 characters after GROUP BY, or is
                        ' missing or earlier, the insertion point moves to GROUP BY, because a
                        ' filter must come before the grouping. For example, GROUP BY at 300 and
                        ' ORDER BY at 340 give 40, so NdxOrdBy becomes 300. With no ORDER BY, 0 -
                        ' 300 is negative, so GROUP BY is used as well.
                        DistromGrp = NdxOrdBy - NdxGrp
                        If DistromGrp < SearchMaxLen Then
                            DistormOdr = NdxOrdBy
                            NdxOrdBy = NdxGrp
                        End If
                    End If
                    ' WhereCon is searched for anywhere in the uppercased text. If it is absent,
                    ' the condition needs its own WHERE; otherwise it is joined with AndCon.
                    If InStr(SrceDateTime, UCase(WhereCon)) = 0 Then
                        AndOrWhere = WhereCon
                        ' With neither keyword present, WhereCon is appended here and the
                        ' condition is appended after it at the end.
                        If NdxOrdBy = 0 And NdxGrp = 0 Then
                            AndOrWhere = WhereCon
                            SQLString = SQLString & WhereCon
                        Else
                            ' Otherwise a %%where%% marker goes before whichever clause comes
                            ' first, and is later swapped for " WHERE " plus the condition. The
                            ' GROUP BY step above copies NdxGrp into NdxOrdBy whenever ORDER BY is
                            ' missing, so NdxOrdBy is never zero on this path.
                            If NdxOrdBy > 0 And NdxGrp > 0 Then
                                If NdxGrp < NdxOrdBy Then
                                    sFilePath = VB.Left(SQLString, NdxGrp - 1) & "%%where%%" & Mid(SQLString, NdxGrp)
                                    SQLString = sFilePath
                                Else
                                    sFilePath = VB.Left(SQLString, NdxOrdBy - 1) & "%%where%%" & Mid(SQLString, NdxOrdBy)
                                    SQLString = sFilePath
                                End If
                            Else
                                sFilePath = VB.Left(SQLString, NdxOrdBy - 1) & "%%where%%" & Mid(SQLString, NdxOrdBy)
                                SQLString = sFilePath
                            End If
                        End If
                    Else
                        AndOrWhere = AndCon
                        ' When a WHERE exists and an insertion point is known, AndCon and the
                        ' condition go in before it, or before GROUP BY when that comes first.
                        ' strAddToSQL is then cleared, so the final append adds only a space.
                        If NdxOrdBy = 0 Then
                            SQLString = SQLString & AndCon
                        Else
                            If NdxGrp > 0 And NdxGrp < NdxOrdBy Then NdxOrdBy = NdxGrp
                            sFilePath = VB.Left(SQLString, NdxOrdBy - 1) & AndCon & strAddToSQL & Mid(SQLString, NdxOrdBy)
                            SQLString = sFilePath
                            strAddToSQL = ""
                        End If
                    End If
                    ' A marker, when present, is always replaced. When no marker was placed, the
                    ' condition is appended at the end, after WhereCon or AndCon.
                    NdxAnd = InStr(SQLString, "%%where%%")
                    If NdxAnd > 0 Then
                        SQLString = Replace(SQLString, "%%where%%", " WHERE  " & strAddToSQL)
                    Else
                        SQLString = SQLString & " " & strAddToSQL
                    End If
                End If
            End If
        End With

        WhereAT = "DOOGSP, No Parms Exit True"
        ' True means SQLString holds the final statement for the download.
        Return True

DoODBCOthersEOJ:
        WhereAT = "DOOGSP, Close And Exit false"
        ' Every validation failure jumps here after showing its message, so the caller gets False.
        DoODBCOthersGetSQLParms = False
        Exit Function

DoODBCOthersGetSQLParmsERR:
        ' Err is copied into Ern and Erd before any other call, and Msg built from them is used in
        ' every report below.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do ODCBC (others) Err=" & Ern & vbCrLf & Erd
        ' Error 99999 while WhereAT equals SQL2 leaves at once, and the function returns the
        ' Boolean default, False.
        If Ern = 99999 And WhereAT = SQL2 Then
            Exit Function
        Else
            ' In testing mode the debugger stops, and Resume retries the failing line. Invalid OLE
            ' Automation date errors are excluded and handled next.
            If MyTesting And Not (Ern = 5 And InStr(Erd, "Not a legal OleAut date") > 0) Then
                Stop
                Resume
            End If
            ' An invalid date (error 5 with "Not a legal OleAut date") is logged and skipped with
            ' Resume Next, so later steps run with whatever the variables already held.
            If Ern = 5 And InStr(Erd, "Not a legal OleAut date") > 0 Then
                fnDebug(Msg & " **** RESUME NEXT **** ", 5, False, True, True, False, False, 100000, 10000000L)
                Resume Next
            Else
                ' Error 3705 gets one reconnect: bRetry blocks a second attempt, the connection is
                ' closed and rebuilt, and Resume reruns the failing statement. If setup fails,
                ' control falls through to the reports below.
                If Ern = 3705 And bRetry = False Then
                    bRetry = True
                    DBClose()
                    fnDebug("Do ODBC retry (1)" & Msg, 5, False, True, True, False, False, 100000, 10000000L)
                    If ODBCSetupConnString() = True Then
                        Resume
                    End If
                End If
            End If
            ' An error with this number is logged and shown as an SQL error. Outside testing the
            ' function then ends, returning False because no value was assigned.
            If Ern = -2147217900 Then
                fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
                Msg = "Error return from SQL (others) " _
                    & vbCrLf _
                    & vbCrLf _
                    & Msg _
                    & vbCrLf
                DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                If MyTesting Then
                    Stop
                    Resume
                End If
            Else
                ' Any other error is shown, copied to the message labels on both forms, and routed
                ' to DoODBCOthersEOJ so the function returns False.
                DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
                My.Forms.frmMain.lblMsg.Text = Msg
                My.Forms.frmWebDownLoad.lblMsg.Text = Msg
                Resume DoODBCOthersEOJ
            End If
        End If
    End Function
End Module
