Partial Module aaaBase

    ''' <summary>
    ''' Locates the replacement table for pFtype, loads its rows into parallel arrays, and returns
    ''' True when a table was loaded or the user chose to go on without one. Candidate names are
    ''' tried in a fixed order under ProdPath, and the first one that exists wins. pNdx ends as the
    ''' number of loaded rows: pFndAR holds the find patterns, pRepAR the replacements, pTab3AR the
    ''' extra column, and pTab4AR the condition column. These arrays are what MakeReplace scans
    ''' later.
    ''' </summary>
    Public Function GetReplFile(ByRef pFtype As String,
                                ByRef pFndAR() As String,
                                ByRef pRepAR() As String,
                                ByRef pNdx As Short,
                      Optional ByRef pMaxLen As Short = 0,
                      Optional ByRef pTab3AR() As String = Nothing,
                      Optional ByRef pTempAR() As Boolean = Nothing,
                      Optional ByRef pOutRepTabName As String = "",
                      Optional ByRef pOutRecsAR() As String = Nothing,
                      Optional ByRef pOutRec1 As String = "",
                      Optional ByRef pTab4AR() As String = Nothing,
                      Optional pOutCondCol As Short = -3,
                      Optional ByRef pOutReason As String = ""
                     ) As Boolean

        ' pOutReason rarely used no values given to the parent now
        ' hides Reason in Msg so that doesn't get corrupted

        Dim S As String, I As Short, J As Short, N As Short
        Dim T As String, X As String, FndSt As String
        Dim MissingPM As String
        Dim FNum As Short

        On Error GoTo ErrHand

        ' retB is shared state that the prompt below is checked against, so it is cleared here to
        ' keep an earlier answer from deciding this call's result.
        retB = 0
        pOutReason = ""

        fnDebug("Get Repl Files 22 " & pFtype, 5, False, True, True, False, False, 100000, 10000000L)

        ' All outputs are reset to a single empty slot with pNdx = 0, so a caller that gets no
        ' table sees no rows rather than rows from a previous call.
        N = 0
        ReDim pTab4AR(0)
        ReDim pTab3AR(0)
        ReDim pTempAR(0)
        ReDim pOutRecsAR(0)
        pOutRepTabName = ""
        pNdx = 0
        ReDim pFndAR(pNdx + 0)
        ReDim pRepAR(pNdx + 0)

        Msg = ""
        X = ""
        FNum = FNum
        ' Dots are stripped from the store name. For example, store "shop.com" with pFtype "Pay"
        ' gives "shopcomPay.rep".
        TheFN = Replace(FormMain.cboStoreCurrent.Text, ".", "") & pFtype & ".rep"
        TheFFN = ProdPath & TheFN
        If My.Computer.FileSystem.FileExists(TheFFN) Then GoTo FoundIt
        fnDebug("Get Repl File didn't find " & TheFFN, 5, False, True, True, False, False, 100000, 10000000L)
        Msg = Msg & TheFFN & vbCrLf

        TheFN = CustomCart & Replace(FormMain.cboStoreCurrent.Text, ".", "") & pFtype & ".rep"
        TheFFN = ProdPath & TheFN
        If My.Computer.FileSystem.FileExists(TheFFN) Then GoTo FoundIt
        fnDebug("Get Repl File didn't find " & TheFFN, 5, False, True, True, False, False, 100000, 10000000L)
        Msg = Msg & TheFFN & vbCrLf

        TheFN = Replace(frmMain.cboCart(ThisStoreNdx).Text, ".", "") & pFtype & ".rep"
        TheFFN = ProdPath & TheFN
        If My.Computer.FileSystem.FileExists(TheFFN) Then GoTo FoundIt
        fnDebug("Get Repl File didn't find " & TheFFN, 5, False, True, True, False, False, 100000, 10000000L)
        Msg = Msg & TheFFN & vbCrLf

        ' S keeps the third candidate so that an identical CartProfile name is not checked and
        ' reported twice.
        S = TheFFN
        TheFN = CartProfile & pFtype & ".rep"
        TheFFN = ProdPath & TheFN
        If S <> TheFFN Then
            If My.Computer.FileSystem.FileExists(TheFFN) Then GoTo FoundIt
            fnDebug("Get Repl File didn't find " & TheFFN, 5, False, True, True, False, False, 100000, 10000000L)
            Msg = Msg & TheFFN & vbCrLf
        End If

        TheFN = "VelmeLor" & pFtype & ".rep"
        TheFFN = ProdPath & TheFN
        If My.Computer.FileSystem.FileExists(TheFFN) Then GoTo FoundIt
        fnDebug("Get Repl File didn't find " & TheFFN, 5, False, True, True, False, False, 100000, 10000000L)
        Msg = Msg & TheFFN & vbCrLf

        TheFN = pFtype & ".rep"
        TheFFN = ProdPath & TheFN
        If My.Computer.FileSystem.FileExists(TheFFN) Then GoTo FoundIt
        fnDebug("Get Repl File didn't find " & TheFFN, 5, False, True, True, False, False, 100000, 10000000L)
        Msg = Msg & TheFFN & vbCrLf

        ' Every candidate was missing, and Msg now lists each full path tried. The user is asked
        ' whether to create the first candidate.
        Msg = pFtype & " replacement checkbox was checked but no none of the file names below were" & vbCrLf & vbCrLf & Msg
        DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & Msg, "Create it and continue, Yes to CREATE IT and Continue, " &
                         "NO to NOT create it and continue, or Cancel to return",
                         MsgBoxStyle.YesNoCancel, CType(-93, MsgBoxResult), False, False, True, MsgBoxResult.Ok, True, Nothing)

        ' The branches below check retB against vbYes, vbCancel and vbNo.
        If retB = vbYes Then
            ' file Create Code
            TheFN = Replace(FormMain.cboStoreCurrent.Text, ".", "") & pFtype & ".rep"
            TheFFN = ProdPath & TheFN
            ' The new file holds only a ';' header line, so reading it later loads zero rows; this
            ' call returns with pNdx still 0.
            FNum = FreeFile()
            FileOpen(FNum, TheFFN, OpenMode.Output)
            PrintLine(FNum, ";Store" & vbTab & "QB" & vbTab & "Opts")
            FileClose(FNum)
            frmMain.lblMsg.Text = "Created " & TheFFN
            ReDim pFndAR(pNdx + 10)
            ReDim pRepAR(pNdx + 10)
            ReDim pTempAR(pNdx + 10)
            ReDim pTab3AR(pNdx + 10)
            ReDim pTab4AR(pNdx + 10)
            ReDim pOutRecsAR(pNdx + 10)
            retB = 0
        ElseIf retB = vbCancel Then
            ' return without creating it
        ElseIf retB = vbNo Then
            frmMain.lblMsg.Text = "Continue without Item Lookup Replacements"
            retB = 0
        End If

        ' Yes and No both leave retB at 0, so they return True, while Cancel (2) returns False and
        ' the caller can stop.
        GetReplFile = (retB = MsgBoxResult.Yes Or retB = 1 Or retB = 0)
' Every path out of the function passes through this exit, which logs the result and row count.
NextOne:
79:     fnDebug("Get Repl File Exit " & pFtype & " " & GetReplFile & " cnt=" & pNdx, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Function

FoundIt:

        ' The caller gets the full path of the table that was actually used.
        If IsNothing(pOutRepTabName) = False Then pOutRepTabName = TheFFN
        fnDebug("Get Repl File File=" & TheFFN, 5, False, True, True, False, False, 100000, 10000000L)
        WhereAT = "GRF, Open Rep"
        If My.Computer.FileSystem.FileExists(TheFFN) = False Then
            Msg = Msg & "File " & TheFFN & " not found(2) but was the corresponding check box was checked"
            DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate",
                             MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            GoTo NextOne
        End If
        WhereAT = "GRF, Open"

        ' Each array gets slots 0 to 10, since pNdx is 0 here; the loop below grows them ten at a
        ' time.
        ReDim pFndAR(pNdx + 10)
        ReDim pRepAR(pNdx + 10)
        ReDim pTab3AR(pNdx + 10)
        ReDim pTab4AR(pNdx + 10)
        ReDim pTempAR(pNdx + 10)
        ReDim pOutRecsAR(pNdx + 10)

        ' File number 1 is fixed, so any handle still open on it is closed before the table is
        ' opened for shared reading.
        FileClose(1)
        FileOpen(1, TheFFN, OpenMode.Input, OpenAccess.Read, OpenShare.Shared)

        While EOF(1) = False
            T = LineInput(1)
            N = N + 1

            If IsNothing(pOutRecsAR) = False Then
                ' Every raw line, including comments and the header, is kept in order, with line N
                ' stored at index N - 1, and the array grows before the upper bound is reached.
                If N >= UBound(pOutRecsAR) Then
                    ReDim Preserve pOutRecsAR(N + 10)
                End If
                pOutRecsAR(N - 1) = T
            End If
            ' The condition column can only be found on a first line that starts with ';'. For
            ' example, ";Store\tQB\tOpts\tCondition" sets pOutCondCol to 3. pOutCondCol is passed
            ' ByVal, so the column found is used only for filling pTab4AR here.
            If Left(T, 1) = ";" And N = 1 And IsNothing(pOutRec1) = False Then pOutRec1 = T
            WhereAT = "GRF, Input " & T
            If Left(T, 1) = ";" And N = 1 Then
                Flds = Split(T, vbTab)
                iFlds = UBound(Flds)
                For J = 0 To iFlds
                    If UCase(Flds(J)) = "CONDITION" Then
                        pOutCondCol = J
                        Exit For
                    End If
                Next
            End If
            ' A data row must be non-empty, must not start with ';', must be longer than 2
            ' characters, and must have at least two tab-separated fields. Anything else is
            ' skipped.
            If Left(T, 1) <> ";" AndAlso T <> "" Then
                If Len(T) > 2 Then
                    fnDebug(Replace(T, vbTab, "|"), 5, True, True, True, False, False, 100000, 10000000L)
                    Flds = Split(T, vbTab)
                    iFlds = UBound(Flds)
                    If iFlds < 1 Then GoTo SkipRec ' if it's a blank or one with chars separatiuons then we're not interested
                    For J = 0 To iFlds
                        ' For a quoted field, the outer quotes are removed and the inner text is
                        ' trimmed, then doubled quotes are collapsed and any remaining quotes are
                        ' dropped.
                        If Left(Flds(J), 1) = """" Then
                            Flds(J) = Replace(Trim(Mid(Flds(J), 2, Len(Flds(J)) - 2)), """""", """")
                            Flds(J) = Replace(Flds(J), """", "")
                        End If
                    Next
                    If iFlds < 0 Then
                        Flds = Split(T, "|")
                        iFlds = UBound(Flds)
                    End If
                    If iFlds > -1 Then
                        For I = 0 To iFlds
                            Flds(I) = Trim(Flds(I))
                            If Right(Flds(I), 1) = """" And Left(Flds(I), 1) = """" Then Flds(I) = Mid(Flds(I), 2, Len(Flds(I)) - 2)
                            If Right(Flds(I), 1) = "'" Then Flds(I) = Left(Flds(I), Len(Flds(I)) - 1)
                        Next
                    End If
                    ' now load into repl a

                    If pNdx >= UBound(pFndAR) Then
                        ' Growth happens when pNdx reaches the upper bound, so there is always a
                        ' free slot at pNdx. pOutRecsAR is grown separately, per line read.
                        ReDim Preserve pFndAR(pNdx + 10)
                        ReDim Preserve pRepAR(pNdx + 10)
                        ReDim Preserve pTab3AR(pNdx + 10)
                        ReDim Preserve pTab4AR(pNdx + 10)
                        ReDim Preserve pTempAR(pNdx + 10)
                    End If

                    ' Lines starting with REM, in any case, are also treated as comments and not
                    ' loaded.
                    If Left(T, 1) <> ";" And Left(UCase(T), 3) <> "REM" Then
                        pFndAR(pNdx) = Flds(0)
                        ' Only the length of each too-long replacement is gathered into X, and a
                        ' single message is shown after the whole file is read.
                        If pMaxLen > 0 And Len(Flds(1)) > pMaxLen Then
                            ' replacement text is longer than the length of the DB column
                            ' we're going to replace with
                            X = X & Len(Flds(1)) & vbCrLf
                        End If
                        If iFlds > 1 Then pTab3AR(pNdx) = Flds(2)
                        If iFlds > 2 Then pTab4AR(pNdx) = Flds(3)
                        ' With a condition column present, each row's condition value goes into
                        ' pTab4AR at the same index as its find and replace values.
                        If pOutCondCol > -1 AndAlso pOutCondCol <= iFlds Then pTab4AR(pNdx) = Flds(pOutCondCol)
                        pRepAR(pNdx) = Flds(1)
                        FndSt = UCase(Flds(1))
                        MissingPM = ""
                        ' pNdx counts only loaded rows, so indexes 0 to pNdx - 1 line up across
                        ' pFndAR, pRepAR, pTab3AR and pTab4AR.
                        pNdx = pNdx + 1
                    End If
                End If
            End If
SkipRec:
        End While

        FileClose(1)

        ' This warning is informational: loading has already finished, and the result is not
        ' changed by the answer.
        If X <> "" Then
            Msg = "The following replacement values exceeded the max and will be truncated when used" & vbCrLf &
            X
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate",
                             MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

        End If

        If Trim(MissingPM) <> "" Then
            Msg = "The following Payment Method replacement values were not found in QuickBooks Point Of Sale® and may cause an import error if not corrected" & vbCrLf &
            X
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ",
                             MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            If retB = vbCancel Then
                frmMain.lblMsg.Text = "Import canceled (GRFpm1063)"
                GoTo NextOne
            End If
        End If
        ' Reaching here means the table was read to the end, so the call succeeds regardless of
        ' how many rows were loaded.
        GetReplFile = True
        GoTo NextOne

ErrHand:

        ' When MyTesting is on, execution stops in the debugger, and Resume retries the failing
        ' statement. Otherwise the error is reported and the function returns whatever GetReplFile
        ' holds, which is False unless it was already set.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Repl File err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        FileClose(1)
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate",
                         MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function

    ''' <summary>
    ''' Translates pIt through the arrays loaded by GetReplFile, using VB Like wildcard matching
    ''' with upper-cased text, so "RED*" matches "red shirt". The first matching row wins, so
    ''' specific patterns must come before broad ones in the table. When no row matches or pIt is
    ''' empty, pIt is returned unchanged and pOutWasFound is left as the caller set it.
    ''' </summary>
    Public Function MakeReplace(ByRef pIt As String,
                                ByRef pFndAR() As String,
                                ByRef pRepAR() As String,
                                ByRef pNdx As Short,
                                Optional ByRef pTab3AR() As String = Nothing,
                                Optional ByRef pOut3 As String = Nothing,
                                Optional ByVal pReverse As Boolean = False,
                                Optional ByRef pOutWasFound As Boolean = False,
                                Optional pLookIn2ndCol As Boolean = False,
                                Optional pLookInEither As Boolean = False,
                                Optional ByRef pOutWasFoundIn2ndCol As Boolean = False,
                                Optional pCondAR() As String = Nothing,
                                Optional ByVal pCondStr As String = "",
                                Optional ByRef pOutReason As String = ""
                               ) As String
        ' pOutReason rarely used no values given to the parent now
        ' hides Reason in Msg so that doesn't get corrupted
        Dim dd As Short = 0,
            JJJ As Short = 0,
            TabS1 As String = "",
            TabS2 As String = "",
            TheCondAsChar As String

        ' The input is the default result, so a value with no match passes through untouched.
        MakeReplace = pIt

        On Error GoTo ErrHand

        pOutReason = ""
        If pIt <> "" Then
            fnDebug("Make Replace Enter pIt=" & pIt & " Reverse=" & pReverse, 5, False, True, True, False, False, 100000, 10000000L)

            ' In reverse mode, pIt is matched against the replacement column instead of the find
            ' column.
            If pReverse Then ' we're going from QB back to Web ... we're setting
                ' Repla AR usually with that intent
                For JJJ = 0 To pNdx - 1
                    If UCase(pIt) Like UCase(pRepAR(JJJ)) Then
                        pOutWasFound = True
                        MakeReplace = pFndAR(JJJ)
                        If IsMissing(pTab3AR) = False AndAlso IsMissing(pOut3) = False Then pOut3 = pTab3AR(JJJ)
                        Exit For
                    End If
                Next
            Else

                'TabS1 - Tablea vaue 1 is out of store, using wildcard, what we're replacing
                ' We're Going from POS to QB not Web
                For JJJ = 0 To pNdx - 1
                    If JJJ = 18 Then
                        dd = dd
                    End If
                    ' By default, only TabS1 (the find pattern) matters, because TabS2 stays empty
                    ' and a non-empty pIt never matches an empty pattern. With pLookInEither, the
                    ' replacement column is tried first, then the find column.
                    TabS1 = UCase(pFndAR(JJJ))
                    If pLookIn2ndCol Then
                        TabS2 = UCase(pRepAR(JJJ))
                    ElseIf pLookInEither Then
                        TabS1 = UCase(pRepAR(JJJ))
                        TabS2 = UCase(pFndAR(JJJ))
                    End If
                    If JJJ = 168 Then
                        dd = dd
                    End If
                    If UCase(pIt) Like TabS1 OrElse UCase(pIt) Like TabS2 Then
                        ' is this from a Condtion column? If so Test the Condition
                        If pCondAR IsNot Nothing Then
                            ' we have Conditions that need to be met
                            TheCondAsChar = UCase(pCondStr)
                            ' A matching row is used when its condition cell is empty, when it
                            ' equals pCondStr ignoring case, or when pCondStr is empty. For
                            ' example, with pCondStr "ship", a row marked "SHIP" or a blank row is
                            ' taken, but a row marked "PICKUP" is skipped and the search
                            ' continues.
                            If Not (pCondAR(JJJ) <> "" AndAlso TheCondAsChar <> UCase(pCondAR(JJJ))) OrElse
                                TheCondAsChar = "" Then
                                ' condition met, use this row
                            Else
                                Continue For
                            End If
                        End If
                        ' Exit For after the first accepted row makes table order decide which row
                        ' wins.
                        pOutWasFound = True
                        If IsNothing(pTab3AR) = False AndAlso IsNothing(pOut3) = False Then pOut3 = pTab3AR(JJJ)
                        ' This flag is set only in pLookIn2ndCol mode, so the caller can tell
                        ' which kind of lookup produced the match.
                        If pLookIn2ndCol Then pOutWasFoundIn2ndCol = True
                        MakeReplace = pRepAR(JJJ)
                        Exit For
                    End If

                Next 'JJJ
            End If
        End If
60:     fnDebug("Make Replace " & pIt & "///" & MakeReplace & " TabS1=" & TabS1 & " TabS2=" & TabS2 & " Either=" & pLookInEither & " Col2=" & pLookIn2ndCol, 5, False, True, True, False, False, 100000, 10000000L)

        Exit Function

ErrHand:

        ' Besides being shown, the error text is returned in pOutReason. When MyTesting is on, the
        ' failing statement is retried in the debugger.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Make Repl File err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        pOutReason = Msg
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate",
                         MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        ' Execution resumes at the exit logging line labelled 60, returning whatever MakeReplace
        ' held when the error happened: pIt or the replacement already assigned.
        Resume 60
    End Function

End Module
