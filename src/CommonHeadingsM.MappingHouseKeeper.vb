Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Module CommonHeadingsM
    Private SomethingLoaded As Boolean
    Private theMapName As String
    Private EverDidWork As Boolean

    ''' <summary>
    ''' Rebuilds all mapping arrays from the map file and returns True when the file was read to the
    ''' end without an abort. Returns False when the file is missing, the user cancels a prompt,
    ''' invalid lines are reported with pReportErr set, or a runtime error occurs. pOutReason
    ''' carries the reason for some of these failures.
    ''' </summary>
    Public Function MappingHouseKeeper(Optional pMapName As String = "", Optional pReportErr As Boolean = False, Optional ByRef pOutReason As String = "") As Boolean
        Dim FirstCol As Short = 0
        Dim cmnt As String, idx As Short = 0, ndx As Short = 0

        Dim n As Short = 0, p As Integer, s As Short = 0
        Dim str As String = "", ln2 As String
        Dim MapFileLine As String
        Dim TheLine As String, c77VB As String = ""
        Dim mapRecCnt As Short = 0, OKFormat As Boolean, AR() As String = Nothing, SaveAR As Object
        Dim aTmp As String, badTokens As String = ""
        Dim str16 As String
        Dim notFnd As Short = 0
        Dim strLitFramer As String, PreMsg As String, BadLineFlag As String
        Dim FoundDot01 As Boolean

        On Error GoTo Err_Hand

        pOutReason = ""
        ' The default framer is a pair of double-quote characters. It is used whenever the combo
        ' text is empty or has no "(" after its first character.
        strLitFramer = """"""
        'use this to avoid blank line error ALL Flds are text
        str = FormSettings.cboMapLiteralFraming.Text

        If str = "" Then
            strLitFramer = """"""
        Else
            notFnd = str.IndexOf("(")
            If notFnd <= 0 Then
                strLitFramer = """"""
            Else
                If notFnd > 0 Then
                    ' The framer is the combo text's first character, e.g. "~ (tilde)" gives "~".
                    strLitFramer = VB.Left(str, 1)
                End If
            End If
        End If

        PreMsg = "Mapping House Keeper Entry Map Name=" & pMapName
        fnDebug(PreMsg, 5, False, True, True, False, False, 100000, 10000000L)

        c77VB = MapPath & "VelmeLor.map"

        If pMapName <> "" Then 'sent from calling program
            c77VB = pMapName
            ' A bare file name with no backslash splits into one element, so it is placed under
            ' MapPath. Any path with a folder is used as given.
            sAR = Split(c77VB, "\")
            sarCnt = UBound(sAR)
            If sarCnt = 0 Then
                c77VB = MapPath & c77VB
            End If
        Else
            ' The result is ignored; the load continues with whatever name c77VB holds.
            If GetMapName(c77VB, "") = False Then
                idx = idx ' comp issue, null
            End If
        End If

        BadLineFlag = ""
        sMapOrderNoName = ""
        sMapORderDateName = ""

        ' Every load starts fresh: all FldsMax+1 program fields reset to -1000, so fields absent
        ' from this map stay unmapped.
        ReDim TheNdxAR(FldsMax)  'redimming starting here
        ReDim TheLitsAR(FldsMax)

        For s = 0 To UBound(TheNdxAR)
            TheNdxAR(s) = -1000
        Next

        ReDim OthNamesAR(NameTabMaxEn)
        ReDim OthNamesCntAR(NameTabMaxEn)
        ReDim OthOptsAR(0) 'don't think this is ever checked
        theMapName = c77VB
        If Len(Pth) = 0 Then
            Pth = DataPath
        End If

        FMapName = c77VB '?? Ever used

        If My.Computer.FileSystem.FileExists(FMapName) = False Then  'most likely mapname has a db literal on tail
            ' A name with a trailing database tag such as "Sales{ODBC}" is cut at the first "{"
            ' and retried as "Sales.map".
            idx = InStr(FMapName, VB.Left("{ODBC}", 1))

            If idx > 0 Then
                MapFileLine = VB.Left(FMapName, idx - 1) & ".map"
                If My.Computer.FileSystem.FileExists(MapFileLine) Then
                    FMapName = MapFileLine
                    GoTo fnd
                End If
            End If
            If FMapName = "" Then
                pOutReason = "Required Install file (MapName) is blank "
                DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                GoTo NoGood
            Else
                PreMsg = "Mapping House Keeper - map name not found - Getting name 2 " & FMapName
                fnDebug(PreMsg, 5, False, True, True, False, False, 100000, 10000000L)
                If GetMapName(FMapName, "") = False Then
                    pOutReason = "Required Install file MapName " & FMapName & " not found"
                    DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & pOutReason, "Hit Yes to Return, No to Terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, False, Nothing)
                    GoTo NoGood
                End If
            End If
        End If

fnd:
        theMapName = FMapName
        FileClose(9)
        PreMsg = "Mapping House Keeper, Opening " & FMapName
        fnDebug(PreMsg, 5, False, True, True, False, False, 100000, 10000000L)
        If My.Computer.FileSystem.FileExists(FMapName) = False Then
            pOutReason = "Map file not found " & FMapName
            GoTo NoGood
        End If
        FileOpen(9, FMapName, OpenMode.Input, OpenAccess.Read, OpenShare.Shared)

        ' The arrays are sized from the previous load's counts before the counters are reset. They
        ' then grow with ReDim Preserve as lines arrive.
        ReDim PgmMapNmAR(1 + MapMax)  ' These are the "Pgm'ish" names the Program expects (zz-child-item-za)
        ReDim othMapNmAR(1 + MapMax)
        ReDim MapKeyWordAR(MapKeyMax + 1) 'these are things like EDITS - or ADVANCED = 1
        ReDim MapKeyValAR(MapKeyMax + 1)

        MapMax = 0
        MapKeyMax = 0
        badTokens = ""
        Do While Not EOF(9)
            TheLine = LineInput(9)
            ' The count is checked before it is incremented, so reading stops on the line after
            ' 20000 have been counted. This also keeps the Short counter well within range.
            If mapRecCnt > 20000 Then
                Msg = "Map file is invalid > 20000 records " & FMapName
                DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                Exit Do
            End If
            mapRecCnt = mapRecCnt + 1
            TheLine = Trim(TheLine)
            ln2 = TheLine
            ' Each raw line is echoed to the debug log, except during polling once a poll load has
            ' completed.
            If DoingPollNowBol = False OrElse EverDidWork = False Then
                PreMsg = Replace(TheLine, vbTab, "|")
                fnDebug(PreMsg, 5, True, True, True, False, False, 100000, 10000000L)
            End If

            If MapMax > UBound(PgmMapNmAR) Then
                ReDim Preserve PgmMapNmAR(MapMax + 1)
                ReDim Preserve othMapNmAR(MapMax + 1)
            End If

            ' Fields are tab separated. A fully quoted field loses its outer quotes and doubled
            ' quotes collapse, so a spreadsheet-saved """x""" becomes "x". That later counts as a
            ' literal.
            AR = Split(TheLine, vbTab)

            iFlds = UBound(AR)
            For s = 0 To iFlds
                If Len(AR(s)) > 1 AndAlso VB.Left(AR(s), 1) = """" AndAlso VB.Right(AR(s), 1) = """" Then
                    AR(s) = Replace(Mid(AR(s), 2, Len(AR(s)) - 2), """""", """")
                End If
            Next

            ' The condition ignores FoundDot01, so every line with "..01" in column B raises the
            ' prompt again.
            If TheLine <> "" AndAlso TheLine.StartsWith(";") = False AndAlso
                                  TheLine.StartsWith("*") = False AndAlso iFlds > 0 AndAlso
                                  AR(1) <> "" AndAlso AR(1).Contains("..01") AndAlso AR(0) <> "" Then
                FoundDot01 = True
                Msg = "Your map file contains ..01 in Column B.  This has been replaced by a new convention starting with ..02 " & vbCrLf & vbCrLf & "If you continue some things may not work correctly Please change your map file below or send it to support@LorveTor.example and we fill fix it" & vbCrLf & vbCrLf & FMapName & vbCrLf & vbCrLf
                DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg,
                                 "Hit YES for the program to attempt to fix while reading (but it will not fix the file). NO not to, Cancel to abort operation",
                                 MsgBoxStyle.YesNoCancel, CType(-8, MsgBoxResult), True, False, True, MsgBoxResult.Ok, True, Nothing)
                ' retB holds the prompt's answer. Cancel abandons the load. Yes turns on
                ' renumbering for this and every later line, even if a later prompt is answered
                ' No.
                If retB = vbCancel Then GoTo NoGood
                If retB = vbYes Then OKFormat = True
                FirstCol = FirstCol
            End If

            If OKFormat AndAlso TheLine <> "" AndAlso TheLine.StartsWith(";") = False AndAlso
                                  TheLine.StartsWith("*") = False AndAlso iFlds > 0 AndAlso
                                  AR(1) <> "" AndAlso AR(1).Contains("..") Then
                ' The last two characters of column B are read as a number and written back one
                ' higher: "Item..01" becomes "Item..02", and "..09" becomes "..10". This applies
                ' to any ".." value once renumbering is on, and only in memory.
                str = VB.Right(AR(1), 2)
                n = Val(str)
                If n > 0 Then
                    Mid(AR(1), AR(1).Length - 1, 2) = Format(n + 1, "00")
                    FirstCol = FirstCol
                End If
            End If

            ' SaveAR keeps column values as they stand before column C is de-quoted below. The
            ' order-number and order-date names are read from it.
            SaveAR = VB6.CopyArray(AR)

            If iFlds > 0 Then
                If UCase(VB.Left(AR(0), 6)) = "ITEMOP" Then
                    FirstCol = FirstCol
                End If
            End If

            For s = 0 To iFlds
                SaveAR(s) = Trim(SaveAR(s))
            Next s

            For s = 0 To iFlds
                AR(s) = Trim(AR(s))
            Next s

            ' mapRecCnt counts every line, comments included, so only the file's physical first
            ' line can enable option capture.
            If mapRecCnt = 1 Then
                aTmp = ""
                If iFlds > 1 Then
                    If iFlds > 1 Then aTmp = UCase(AR(2))
                    If InStr(aTmp, "OPT") > 0 Then
                        ReDim OthOptsAR(FldsMax)
                    End If
                End If
            End If

            ' Blank lines and lines starting with "*" or ";" are dropped here, after the
            ' first-line check above has run.
            If Len(TheLine) = 0 OrElse VB.Left(TheLine, 1) = "*" OrElse VB.Left(TheLine, 1) = ";" Then GoTo nextMap

            ' An "=" anywhere in column A marks a keyword line, e.g. `Edits = "yes"` stores key
            ' EDITS with value YES. An empty value falls back to column B.
            idx = InStr(AR(0), "=")

            If idx > 0 Then
                If MapKeyMax >= UBound(MapKeyWordAR) Then
                    ReDim Preserve MapKeyWordAR(MapKeyMax + 1)
                End If
                ReDim Preserve MapKeyValAR(MapKeyMax + 1)
                MapKeyWordAR(MapKeyMax) = UCase(Trim(VB.Left(AR(0), idx - 1)))
                MapKeyValAR(MapKeyMax) = UCase(Trim(Mid(AR(0), idx + 1)))
                If VB.Left(MapKeyValAR(MapKeyMax), 1) = """" Then MapKeyValAR(MapKeyMax) = Mid(MapKeyValAR(MapKeyMax), 2)
                If VB.Right(MapKeyValAR(MapKeyMax), 1) = """" Then MapKeyValAR(MapKeyMax) = VB.Left(MapKeyValAR(MapKeyMax), Len(MapKeyValAR(MapKeyMax)) - 1)
                If Len(MapKeyValAR(MapKeyMax)) = 0 Then MapKeyValAR(MapKeyMax) = Trim(AR(1)) 'add place holder e.g.
                MapKeyMax += 1
            Else

                ' A mapping line needs both a column A name and a column B entry; otherwise it is
                ' skipped without being counted.
                If Len(AR(0)) <= 0 OrElse iFlds <= 0 Then GoTo nextMap

                PgmMapNmAR(MapMax) = Trim(AR(0))
                othMapNmAR(MapMax) = Trim(AR(1)) 'for now
                ' DOCNUM supplies the order-number heading, and TRNSDATE or ORDERDATE supplies the
                ' order-date heading. When several lines match, the last one wins.
                If UCase(PgmMapNmAR(MapMax)) = "DOCNUM" Then sMapOrderNoName = SaveAR(1)
                If UCase(PgmMapNmAR(MapMax)) = "TRNSDATE" Or UCase(PgmMapNmAR(MapMax)) = "ORDERDATE" Then sMapORderDateName = SaveAR(1)

                ' Names match case-insensitively and the first matching PgmNamesAR entry wins.
                ' Empty table entries are skipped.
                For p = 0 To PgmNamesNMax
                    If Len(PgmNamesAR(p)) <= 0 Then GoTo nextP

                    str16 = UCase(PgmNamesAR(p))
                    If UCase(AR(0)) = UCase(PgmNamesAR(p)) Then
                        If UBound(OthOptsAR) > 0 Then
                            OthOptsAR(p) = ""
                            If iFlds > 1 Then
                                If AR(2) <> "" Then
                                    If VB.Left(AR(2), 1) = """" Then
                                        AR(2) = Replace(AR(2), """", "")
                                    End If
                                End If
                                aTmp = AR(2)
                                ' The quotes were already removed just above, so aTmp is stored
                                ' without framing.
                                If VB.Left(aTmp, 1) = """" And VB.Right(aTmp, 1) = """" Then aTmp = Mid(aTmp, 2, Len(aTmp) - 2)
                                OthOptsAR(p) = aTmp
                            End If
                        End If

                        ' A leading "-", "=" or "#" marks a column reference. Only the first word
                        ' after the marker counts, so "#4 qty" reads as 4.
                        If VB.Left(AR(1), 1) = "-" OrElse VB.Left(AR(1), 1) = "=" OrElse VB.Left(AR(1), 1) = "#" Then
                            cmnt = UCase(Trim(Mid(AR(1), 2)))
                            idx = InStr(cmnt, " ")

                            If idx > 0 Then
                                cmnt = Trim(VB.Left(cmnt, idx - 1))
                            End If

                            If IsNumeric(cmnt) Then
                                ' Numbers are one-based in the file and zero-based in TheNdxAR:
                                ' "#3" stores 2. Zero or less is recorded as a bad line, and the
                                ' line is not counted in MapMax.
                                ndx = Val(cmnt)
                                If ndx < 1 Then
                                    BadLineFlag = BadLineFlag & ln2 & vbCrLf
                                    GoTo nextMap
                                End If
                                TheNdxAR(p) = ndx - 1
                            Else
                                ' The letter search starts at index Len-1 of ColNames, so "C" is
                                ' searched from 0 and "AB" from 1. An unmatched name is recorded
                                ' as a bad line and left uncounted.
                                idx = Len(cmnt) - 1
                                If idx < 0 Then idx = UBound(ColNames) + 1
                                For n = idx To UBound(ColNames)
                                    If cmnt = ColNames(n) Then
                                        TheNdxAR(p) = n
                                        GoTo FndExcelName
                                    End If
                                Next
                                BadLineFlag = BadLineFlag & ln2 & vbCrLf 'name not found
                                GoTo nextMap
FndExcelName:
                            End If
                        Else
                            ' Text framed by the configured framer or by double quotes becomes a
                            ' literal, with its first and last characters dropped. Plain unframed
                            ' text sets nothing, so the field stays at -1000 but the line is still
                            ' counted.
                            If AR(1) <> "" AndAlso ((AR(1).StartsWith(strLitFramer) AndAlso AR(1).EndsWith(strLitFramer)) _
                                OrElse (AR(1).StartsWith("""") AndAlso AR(1).EndsWith(""""))) Then
                                TheNdxAR(p) = TheLitNdxCon
                                TheLitsAR(p) = Mid(AR(1), 2, Len(AR(1)) - 2)
                            End If
                        End If
                        GoTo SkipToNext
                    End If

nextP:
                Next

                ' A name missing from PgmNamesAR is still stored and counted; it is only listed
                ' for the warning below.
                badTokens = badTokens & AR(0) & ", "
SkipToNext:
                MapMax = MapMax + 1
            End If
nextMap:
        Loop

        FileClose(9)

        ' Once a load completes during polling, later poll loads stop echoing each line.
        If DoingPollNowBol = True Then
            EverDidWork = True
        End If

        If Len(badTokens) > 0 Then
            Msg = "The following Pgm names in the map file were not found" & vbCrLf & badTokens & vbCrLf & vbCrLf & useMapName
            fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
            If pReportErr = True Then
                DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & Msg, "Hit Yes to Continue, No to TERMINATE, or Cancel", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                ' Cancel returns False, but the arrays already hold this file's contents.
                If retB = vbCancel Then
                    frmMain.lblMsg.Text = "Operation Cancelled (MHK3838)"
                    GoTo NoGood
                End If
            End If
        End If

        If BadLineFlag <> "" Then
            Msg = "The following Map records were invalid, COL B must be > 1 or a valid column" & vbCrLf & BadLineFlag
            fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
            If pReportErr = True Then
                DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & Msg, "Hit Yes to Continue, No to TERMINATE, or Cancel", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                ' With pReportErr set, the load returns False after the prompt whatever the
                ' answer. Without it, invalid lines are only logged.
                GoTo NoGood
            End If
        End If

        SomethingLoaded = True

        ' A failure here is reported, but the function still returns True.
        If GetDBNamesFromMap() = False Then
            Msg = "Get DB Names from Map failed"
            DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End If

        MappingHouseKeeper = True


' Success and every failure path share this exit. The return value stays False unless the
' assignment above ran.
NoGood:
        PreMsg = "Mapping Housekeeper Exit " & MappingHouseKeeper & " " & FMapName & "///" & pOutReason
        fnDebug(PreMsg, 5, False, True, True, False, False, 100000, 10000000L)

        On Error Resume Next
        FileClose(9)
        Exit Function

Err_Hand:

        Ern = Err.Number
        Erd = Err.Description
        Msg = "Mapping HouseKeeper Err=" & Ern & " " & Erd
        ' In testing mode the debugger halts and Resume retries the failing statement.
        If MyTesting = True Then
            Stop
            Resume
        End If

        Msg = "Map Housekeeping failure. May not be in correct format i.e. Excel vs Tab Delimited " & vbCrLf & Msg & vbCrLf & vbCrLf & FMapName
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        pOutReason = Msg
        ' After reporting, control rejoins the common exit with a False result and pOutReason set
        ' to the message.
        Resume NoGood
    End Function

End Module
