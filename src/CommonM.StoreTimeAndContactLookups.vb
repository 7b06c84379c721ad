Imports Microsoft.VisualBasic.Compatibility

Partial Module CommonM


    ''' <summary>
    ''' Returns the input unchanged when the store's time-difference box is blank. If pIsGMT is set,
    ''' or the upper-cased text starts with G or U, it hands off to GetGMTTime. Numeric text is
    ''' added as hours, so "-3" turns 10:00 into 07:00, and any other text also returns the input.
    ''' The box is read for ThisStoreNdx, so that index must be set before calling.
    ''' </summary>
    Public Function GetStoreTime(ByRef pLocalDtTm As Date, Optional ByRef pIsGMT As Boolean = False) As Date
        On Error GoTo CatchErr
        Dim TB2 As String, TB1 As String, I As Integer
        ' Presetting the result means every early exit, including the error path that resumes at
        ' SkipOut, yields the input time.
        GetStoreTime = pLocalDtTm
        Dim X As String = CStr(pLocalDtTm)
        Dim TmDiff As String = UCase(Trim(FormStoresAdvanced.txtStoreTimeDiff(ThisStoreNdx).Text))
        If TmDiff = "" Then Exit Function

        ' pIsGMT takes priority over a numeric setting, and text such as "GMT" or "UTC" matches on
        ' its first letter only.
        If pIsGMT Or Left(TmDiff, 1) = "G" Or Left(TmDiff, 1) = "U" Then
            Return GetGMTTime(pLocalDtTm)
        End If

        If X = "" Then GoTo SkipOut         'JIC

        ' The text is split at its first space into a date part (TB2) and a time part (TB1); with
        ' FormatDateTimeyyyy the time part is 24-hour HH:mm:ss.
        TB2 = VB6.Format(pLocalDtTm, FormatDateTimeyyyy)

        TB1 = ""
        I = InStr(TB2, " ")
        If (I > 0) Then
            TB1 = Trim(Mid(TB2, I + 1))
            TB2 = Trim(Left(TB2, I - 1))
        End If
        If TB1 = "" Or TB1 = "00:00:00 AM" Then
            I = I
        End If

        ' D is the shared module field, so the parsed offset stays there after the call.
        If IsNumeric(TmDiff) Then
            D = Val(TmDiff)
            Return DateAdd(Microsoft.VisualBasic.DateInterval.Hour, D, pLocalDtTm)
        End If

        I = I    'Debug -testing
        GoTo SkipOut
' Records the error; while MyTesting is on it stops in the debugger and Resume re-runs the failing
' statement. Otherwise it reports with a Yes/No/Cancel prompt and returns the preset input time.
CatchErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Interface Time Err=" & Ern & " " & Erd & "Local DtTm=" & pLocalDtTm & " " & pIsGMT & " " & X
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturnCancelStop(Msg, "ERROR" & vbTab & Msg, MsgYesNoCancelStop, MsgBoxStyle.YesNoCancel, MsgBoxResult.No,
                                   False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume SkipOut
SkipOut:
        Exit Function
    End Function

    ''' <summary>
    ''' Forwards to DoErrorsNoReturn. The fifth argument is the comparison pTermOn = -99 rather than
    ''' pTermOn itself, so it is True only when a caller passes -99 and False with the default -8.
    ''' </summary>
    Public Function DoErrorsNoReturnNoTerm(pMsg1 As String, pMsg2 As String,
                                           Optional pMsgYesNo As String = "Click YES to continue, No to stop", Optional pVbYesNo As MsgBoxStyle = MsgBoxStyle.YesNo,
                                           Optional pTermOn As Short = -8, Optional ByRef pForce As Boolean = False,
                                           Optional pUseMyBox As Boolean = False, Optional pDoDontAsk As Boolean = True, Optional pRetBDefault As Object = 1, Optional pSetSkip As Boolean = False) As Boolean
        Return DoErrorsNoReturn(pMsg1, pMsg2, pMsgYesNo, pVbYesNo, pTermOn = -99,
                                pForce, pUseMyBox, pDoDontAsk, pRetBDefault, pSetSkip, Nothing)
    End Function

    Public Sub RemoveTabPages(pTabControl As TabControl, Optional pDoTabCnt As Boolean = False)
        Dim X As String = "", I As Integer, J As Short = 0
        On Error GoTo CatchErr
        If MyTesting Then Exit Sub      'Stop removing

        I = 0       'set save page name
        ' The loop variable is the module-level TABPage, so after the loop it still refers to the
        ' last page visited.
        For Each TABPage In pTabControl.TabPages
            X = UCase(TABPage.Text)
            If X <> "" Then
                If X.StartsWith("TAB ") OrElse X.StartsWith("INTERNAL") OrElse X.StartsWith("TABPAGE") OrElse X.StartsWith("NOT USED") Then
                    pTabControl.TabPages.Remove(TABPage)
                    X = TABPage.Name
                    If X <> "" AndAlso (X.ToLower.StartsWith("store ") OrElse X.ToLower.StartsWith("interface ")) AndAlso pDoTabCnt = True Then
                        I = I
                    End If
                    I += 1
                End If
            End If
            J += 1
        Next
        ' Reading Parent.Name raises an error if the control has no parent; the handler below only
        ' logs that error through fnDebug, and the tabs already removed stay removed.
        If pTabControl.Parent.Name = "frmMain" Then I = 0       'set for main savetoreg
        Exit Sub
CatchErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Remove Tab Pages Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)

    End Sub

    ''' <summary>
    ''' Accepts the pgmFEMAIL field as soon as it contains both "@" and "." anywhere. Otherwise, for
    ''' the weltaVio and BusinessCatalyst cart profiles only, it scans the shared Flds array. pUCase
    ''' applies only to a scanned result, not to a direct hit. The result is "" when nothing
    ''' qualifies or when an error occurs.
    ''' </summary>
    Public Function GetEmailAddr(Optional pUCase As Boolean = False, Optional ByRef pOutReason As String = "") As String
        Dim I As Integer, J As Integer, K As Integer, L As Integer, A1 As String = "",
            A2 As String = "", A3 As String = "", SA2 As String = "", SA3 As String = "", ret As String = ""

        On Error GoTo CatchErr
        pOutReason = ""

        GetFldIfThere(A1, CommonHeadingsM.pgmFEMAIL, False, 0, False, Nothing, True)
        J = InStr(A1, "@")
        K = InStr(A1, ".")
        If J > 0 AndAlso K > 0 Then
            ret = A1
        Else
            'NO EMAIL ADDR IN FEMAIL, Scan starting with FEMAIL (or if empty, address fields
            fnDebug("Get Email Addr Scanning " & ret & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
            ' J is one past the field's index. A negative index, such as -1, gives J = 0, which
            ' fails the J < 1 test and falls back to the state fields in turn.
            J = TheNdxAR(pgmFEMAIL) + 1         '2) set start pointing @ F EMAIL
            If J < 1 Then J = TheNdxAR(pgmFSSTATE) + 1
            If J < 1 Then J = TheNdxAR(pgmFBSTATE) + 1
            A1 = ""
            If CartProfile = "weltaVio" OrElse CartProfile = "BusinessCatalyst" Then
                ' An empty search text makes Scan4Fld start its marker search at J itself. The
                ' scan then looks for a field exactly equal to "7" one place ahead, and returns
                ' the first later field that passes the email test.
                ret = Scan4Fld(A1, Flds, "", J, 999, 9999, "7", 2, 1, -9, -9, -9, "E", pOutReason)
            End If
            If pUCase = True Then
                ret = UCase(ret)
            End If
        End If
CatchExit:
        Return ret

CatchErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Email Addr   Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, MsgYesNo, MsgBoxStyle.YesNo,
                         MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)      'log errors continue
        Resume CatchExit
    End Function

    ''' <summary>
    ''' A negative pWhich is replaced by pgmFPHONE before the index checks below. GetFldIfThere
    ''' is not given pFlds, so only the
    ''' fallback scan reads pFlds.
    ''' </summary>
    Public Function GetPhoneNo(Optional pWhich As Integer = -3,
                               Optional ByVal pFlds As String() = Nothing,
                               Optional pUCase As Boolean = False, Optional ByRef pOutReason As String = "") As String
        Dim I As Integer, J As Integer, K As Integer, L As Integer, A1 As String = "",
            A2 As String = "", A3 As String = "", SA2 As String = "", SA3 As String = "", ret As String = ""

        On Error GoTo CatchErr
        ' If no array is supplied, the shared Flds is used. If that is also Nothing, or the index
        ' is negative or past the end, nothing is looked up and "" is returned after the exit log.
        If pFlds Is Nothing Then pFlds = Flds
        If pWhich < 0 Then pWhich = pgmFPHONE
        If pFlds Is Nothing OrElse TheNdxAR(pWhich) < 0 Then
        ElseIf TheNdxAR(pWhich) <= UBound(pFlds) Then
            Select Case pWhich
                Case Is < 0
                    pWhich = pgmFPHONE
            End Select


            GetFldIfThere(A1, pWhich, False, 0, B, Nothing, True)
            ' B is the shared module flag that GetFldIfThere receives. A False value skips both
            ' the direct value and the scan.
            If B = False Then GoTo CatchExit

            ' A value longer than 8 characters counts as a phone number: "12345678" is rejected
            ' and triggers the scan, while "123456789" is kept.
            If Len(A1) > 8 Then
                ret = A1    'treat sa1 I have a phone number, even smaller
            Else
                'NO PHONE IN FPHONE, Scan starting with FSCCOUNTRY
                fnDebug("Get Phone No Scanning " & ret & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
                A1 = ""
                If CartProfile = "weltaVio" OrElse CartProfile = "BusinessCatalyst" Then
                    ' Type "P" accepts the first non-blank field after a field equal to "3",
                    ' searching from one past the FSCOUNTRY index, whatever that field holds.
                    ret = Scan4Fld(A1, pFlds, "", TheNdxAR(pgmFSCOUNTRY) + 1, 999, 9999, "3", 2, 1, -9, -9, -9, "P", pOutReason)
                End If
                If pUCase Then ret = UCase(ret)
            End If

        End If
CatchExit:
        ' Both normal exits and the error handler pass through here. When the lookup was skipped,
        ' B shows whatever value an earlier call left.
        fnDebug("Get Phone No exit " & ret & " " & pOutReason & " " & B, 5, False, True, True, False, False, 100000, 10000000)
        Return ret

CatchErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Phone No Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, MsgYesNo, MsgBoxStyle.YesNo,
                         MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)      'log errors continue
        Resume CatchExit
    End Function

    ''' <summary>
    ''' Works in three phases. Phase one finds the first field that ends with (L) or starts with (S)
    ''' pFnd, or takes pStart when pFnd is empty. Phase two looks for a field equal to pFnd2nd at
    ''' offset pFnd2OffSet. Phase three returns the first qualifying field after that match. Indexes
    ''' come back through the ByRef outputs and pOutReason. ret has no initial value, so a failed
    ''' scan returns Nothing.
    ''' </summary>
    Public Function Scan4Fld(ByVal pFnd As String, pFlds() As String,
                             Optional ByVal pFndWhere As String = "L", Optional pStart As Short = 0, Optional pHowMany As Short = 999,
                             Optional pEnd As Short = 9999, Optional pFnd2nd As String = "", Optional pFndOffSet As Short = 2, Optional pFnd2OffSet As Short = 1,
                             Optional ByRef pOutFound1 As Short = -9, Optional ByRef pOutFound2 As Short = -9, Optional ByRef pOutFoundVal As Short = -9,
                             Optional pType As String = "E",
                             Optional ByRef pOutReason As String = "") As String
        Dim I As Integer, J As Integer, K As Integer, L As Integer, A1 As String = "",
            A2 As String = "", A3 As String = "", SA2 As String = "", SA3 As String = "", ret As String

        On Error GoTo CatchErr

        WhereAT = "S4F, Entry "
        ' An empty or missing array only sets the reason and falls through to CatchExit.
        If pFlds Is Nothing OrElse pFlds.Length = 0 Then
            pOutReason = "Flds blank or empty " & (pFlds Is Nothing)
        Else
            If pStart < 0 Then
                pOutReason = "Start < 0 " & CStr(pStart)
                GoTo CatchExit
            End If
            If pFnd = "" Then
                pOutFound1 = pStart
            Else

                ' The loop stops at pEnd or at the array's end, whichever comes first. A pFndWhere
                ' other than L or S never matches.
                For I = pStart To pEnd
                    If I > UBound(pFlds) Then Exit For
                    A1 = pFlds(I)
                    If A1 = "" Then Continue For
                    If pFndWhere = "L" Then
                        If A1.EndsWith(pFnd) Then
                            pOutFound1 = I        '2 wil find @, 1 will find @xx
                            Exit For
                        End If
                    ElseIf pFndWhere = "S" Then   'starts with
                        If A1.StartsWith(pFnd) Then 'scan only left part of string
                            pOutFound1 = I        '2 wil find @, 1 will find @xx
                            Exit For
                        End If
                    End If
                Next

                ' The not-found test depends on the caller passing a negative pOutFound1, as the
                ' default -9 does.
                If pOutFound1 < 0 Then
                    pOutReason = "Not Found "
                    GoTo CatchExit
                End If
            End If
            'if 2nd needed(now comes before 1)
            WhereAT = "S4F, 1111 "
            If pFnd2nd <> "" Then
                If pOutFound1 < 0 Then
                    pOutReason = "Found1 < 0 " & CStr(pOutFound1)
                    GoTo CatchExit
                End If

                'searches for fnd2nd (eg /) (sets offost before or after for I)
                For I = pOutFound1 To pOutFound1 + pHowMany
                    J = I + pFnd2OffSet
                    If J > UBound(pFlds) Then
                        pOutReason = "2nd Found flds exceeded w offset "
                        GoTo CatchExit
                    End If
                    If J > pEnd Then
                        pOutReason = "2nd Found end exceeded  w offset "
                        GoTo CatchExit
                    End If
                    If J < 0 Then
                        pOutReason = "i < 0 " & CStr(J)
                        GoTo CatchExit
                    End If

                    A1 = pFlds(J)
                    If A1 = pFnd2nd Then
                        pOutFound2 = J        '2 wil find @, 1 will find @xx
                        Exit For
                    End If
                Next
            End If
            ' When pFnd2nd is empty, pOutFound2 keeps its incoming value, so with the default -9
            ' the scan ends here.
            If pOutFound2 < 0 Then
                pOutReason = "2nd Fnd not found"
                GoTo CatchExit
            End If
            WhereAT = "S4F, 2222  "
            For I = pOutFound2 + 1 To pOutFound2 + pHowMany
                WhereAT = "S4F, For Loop ptr=" & CStr(I)    'save a reference point
                If I > UBound(pFlds) Then
                    pOutReason = "1 Found flds exceeded "   'pointer exceeded this file
                    Exit For
                End If
                If I > pEnd Then
                    pOutReason = "3rd Found end exceeded "
                    Exit For
                End If

                ' Only field I itself is read below, so no offset applies here: with UBound 9 the
                ' loop reaches I = 9 and the last element is examined too.
                J = I
                If J > UBound(pFlds) Then
                    pOutReason = "1 Found flds exceeded w offset "   'pointer exceeded this file
                    Exit For
                End If
                If J > pEnd Then
                    pOutReason = "3rd Found end exceeded  w offset "
                    Exit For
                End If

                A1 = pFlds(I)        'get from fld
                If A1 = "" Then Continue For        'skip blank

                If pType = "E" Then
                    J = InStr(A1, "@")     'scan 3rd+ for email
                    K = InStr(A1, ".")     'scan 3rd+ for period in email
                    ' Both "@" and "." must be present, and neither may be the final character:
                    ' "x@y." is rejected. Their order is not checked, so "a.b@c" passes.
                    If J > 0 AndAlso K > 0 AndAlso J <> Len(A1) AndAlso K <> Len(A1) Then
                        pOutFoundVal = I            'found this one
                        ret = A1
                        GoTo CatchExit
                    End If
                ElseIf pType = "P" Then
                    pOutFoundVal = I            'found this one 'phone
                    ret = A1
                    GoTo CatchExit
                End If
            Next
            ' The Exit For branches above also reach this point, so their reasons are overwritten
            ' with "Not Found Within".
            WhereAT = "S4F, not found "
            pOutReason = "Not Found Within"
        End If

CatchExit:      'After lookup complete
        fnDebug("Scan 4 fld exit " & ret & " " & pOutReason & " " & CStr(pOutFound1) & "/" & CStr(pOutFound2) & "/" & CStr(pOutFoundVal), 5, False, True, True, False, False, 100000, 10000000)
        Return ret

CatchErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Scan 4 fld  Err=" & Ern & " " & Erd & " " & CStr(pOutFound1) & "/" & CStr(pOutFound2) & "/" & CStr(pOutFoundVal) & "/" & CStr(J) & "/" & CStr(I)
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, MsgYesNo, MsgBoxStyle.YesNo,
                         MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)      'log errors continue
        Resume CatchExit
    End Function

    ''' <summary>
    ''' Takes the second "_" segment of pCtl.Name, so "_mnuViews_0" gives "mnuViews". It then always
    ''' replaces pListOf with a new list of FormMain's nine _mnuViews items, 0 to 8. A name without
    ''' an underscore raises an error on that split, and Resume Next skips it, so the list is still
    ''' built.
    ''' </summary>
    Public Sub MakeCtlArray(ByRef pCtl As ToolStripMenuItem, ByRef pListOf As List(Of ToolStripMenuItem), pNo As Integer, pMainControl As Control)
        Dim I As Integer, X As String = "", Nam As String = ""
        Dim FoundCtl As Object = Nothing            'can b menu items 

        On Error GoTo CatchErr
        Dim _CtlName = Split(pCtl.Name, "_")

        Nam = _CtlName(1)       'get control name w/o _ attached (eg _mnuViews_0)

        pListOf = New List(Of ToolStripMenuItem)
        pListOf.Add(FormMain._mnuViews_0)
        pListOf.Add(FormMain._mnuViews_1)
        pListOf.Add(FormMain._mnuViews_2)
        pListOf.Add(FormMain._mnuViews_3)
        pListOf.Add(FormMain._mnuViews_4)
        pListOf.Add(FormMain._mnuViews_5)
        pListOf.Add(FormMain._mnuViews_6)
        pListOf.Add(FormMain._mnuViews_7)
        pListOf.Add(FormMain._mnuViews_8)
        Exit Sub

CatchErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Make Ctl Arry (2) Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
        Resume Next      'continue
    End Sub

End Module
