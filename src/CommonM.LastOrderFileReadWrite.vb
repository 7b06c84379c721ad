Imports VelmeLor.QBPOSCommon

Partial Module CommonM
    Private CtlCount As Integer
    ''' <summary>
    ''' After Cancel is chosen at a repeated locked-file prompt, this is True and
    ''' WriteLastOrderFileThisStore returns without writing unless pForce is True.
    ''' </summary>
    Private DoNotCtlUpdate As Boolean

    ''' <summary>
    ''' Writes one store's download-window values as Name=Value lines and returns True only when
    ''' every line was printed and the file closed. A pStoreNdx below zero (default -9) means
    ''' aaaBase.ThisStoreNdx is used, and pOutReason says why nothing was written.
    ''' </summary>
    Public Function WriteLastOrderFileThisStore(Optional pStoreNdx As Int16 = -9, Optional pStoreName As String = "", Optional pForce As Boolean = False, Optional ByRef pOutReason As String = "") As Boolean
        Dim I As Short, J As Integer, Cnt As Integer
        Dim Ndx As Short, StoreNdxx As String, y As Int16
        Dim Txt As String

        On Error GoTo Err_Renamed

        retB = 0 : pOutReason = "" : WhereAT = "WLOF, Entry "

        ' A skipped write returns False, because the function result is never set on this path.
        If DoNotCtlUpdate AndAlso pForce = False Then Exit Function

        StoreNdxx = pStoreName

        Ndx = aaaBase.ThisStoreNdx
        If pStoreNdx > -1 Then Ndx = pStoreNdx
        ' Slot 20 is the QBPOS entry. It bypasses the combo-box range check and tags its keys with
        ' "{QBPOS}".
        If Ndx = 20 Then
            Cnt = Cnt
            StoreNdxx = "{QBPOS}"
        Else
            ' With 3 stores listed, Count-1 is 2, so Ndx 3 fails here and the function exits False
            ' with the reason filled in.
            If Ndx > frmMain.cboStoreCurrent.Items.Count - 1 Then
                pOutReason = "Write Last Order File this Store index too high ndx=" & CStr(Ndx) & " Current store cnt" & CStr(frmMain.cboStoreCurrent.Items.Count - 1)
                GoTo XIT
            Else
                StoreNdxx = frmMain.cboStoreCurrent.Items(Ndx)
                Txt = frmMain.cboStoreCurrent.Text
            End If
        End If

        ' The file is named after the store in slot Ndx, whose values are printed below.
        TheFFN = CTLPath & StoreNdxx & CTLLastOrderFn
        I = FreeFile()
        WhereAT = "WLOF, open / print "
        fnDebug("Write Last Order File for This Store Opening " & TheFFN, 5, False, True, True, False, False, 100000, 10000000)
        ' OpenMode.Output creates or truncates the file, so each call replaces the whole file
        ' rather than appending.
        FileOpen(I, TheFFN, OpenMode.Output)

        WhereAT = "WLOF, After open / print "
        ' Each line is the control's Name, "=", then its value. ReadLastOrderFile matches these
        ' names against the same controls, so renaming a control stops earlier files from
        ' restoring into it.
        Txt = frmWebDownLoad.txtLastOrder(Ndx).Name & "=" & CStr(frmWebDownLoad.txtLastOrder(Ndx).Text)
        fnDebug(Txt, 8, True, True, True, False, False, 100000, 10000000)
        PrintLine(I, Txt)
        Txt = frmWebDownLoad.txtLastOrderID(Ndx).Name & "=" & frmWebDownLoad.txtLastOrderID(Ndx).Text
        fnDebug(Txt, 8, True, True, True, False, False, 100000, 10000000)
        PrintLine(I, Txt)
        ' Dates are written with the default Date-to-String conversion of the current culture, and
        ' IsDate/CDate on read parse them with that same culture.
        Txt = frmWebDownLoad.dtpFromLast(Ndx).Name & "=" & frmWebDownLoad.dtpFromLast(Ndx).Value
        fnDebug(Txt, 8, True, True, True, False, False, 100000, 10000000)
        PrintLine(I, Txt)
        Txt = frmWebDownLoad.dtpFromLastTime(Ndx).Name & "=" & frmWebDownLoad.dtpFromLastTime(Ndx).Value
        fnDebug(Txt, 8, True, True, True, False, False, 100000, 10000000)
        PrintLine(I, Txt)

        ' A thisPV of 8 or more adds the channel-linker target dates; lower values write only the
        ' four download lines.
        If thisPV >= 8 Then
            WhereAT = "WLOF, CA LINK "
            If aaaBase.FormChannelAdvisorLinker IsNot Nothing Then
                With aaaBase.FormChannelAdvisorLinker
                    ' The shared slot-20 date is written as "name(20)=date" only when it differs
                    ' from #1/1/2000# and from DateNull, so unset values are not saved.
                    If aaaBase.FormChannelAdvisorLinker.dtpTargetFrom(20).Value <> #1/1/2000# AndAlso aaaBase.FormChannelAdvisorLinker.dtpTargetFrom(20).Value <> DateNull Then
                        Txt = aaaBase.FormChannelAdvisorLinker.dtpTargetFrom(20).Name & "(" & CStr(20) & ")=" & aaaBase.FormChannelAdvisorLinker.dtpTargetFrom(20).Value
                        fnDebug(Txt, 18, True, True, True, False, False, 100000, 10000000)
                        PrintLine(I, Txt)
                    End If
                    If aaaBase.FormChannelAdvisorLinker.dtpTargetFrom(Ndx).Value <> DateNull And .dtpTargetFrom(Ndx).Value <> DateNull Then
                        ' The key carries the store name in parentheses. On read, a name is mapped
                        ' back to its combo-box position, "{QBPOS}" to 20, and empty parentheses
                        ' to the store being read. The value written is the store's own date.
                        Txt = .dtpTargetFrom(Ndx).Name & "(" & StoreNdxx & ")=" & .dtpTargetFrom(Ndx).Value
                        fnDebug(Txt, 18, True, True, True, False, False, 100000, 10000000)
                        PrintLine(I, Txt)
                    End If
                End With
            End If
        End If

        If I > 0 Then
            FileClose(I)
            I = -32
        End If

        ' Reaching this line means all lines were printed; any earlier GoTo XIT leaves the result
        ' False.
        WriteLastOrderFileThisStore = True

XIT:
        fnDebug("Write Last Order File This Store Exit " & CStr(WriteLastOrderFileThisStore) & " " & pOutReason & " Do Not=" & CStr(DoNotCtlUpdate) & " force=" & CStr(pForce), 5, False, True, True, False, False, 100000, 10000000)
        WhereAT = "WLOF, EXIT " & CStr(WriteLastOrderFileThisStore)
        ' Closes the file when an error path resumed at XIT while it was still open.
        If I > 0 Then FileClose(I) : I = -32
        If J > 0 Then FileClose(J) : J = -32
        Exit Function

Err_Renamed:
        ' y counts the errors raised in this call and is compared with the configured retry limit
        ' below.
        Ern = Err.Number : Erd = Err.Description : Msg = "Write Last Order File This Store Err=" & CStr(Ern) & " " & Erd & " " & WhereAT & " store ndx rel to 0=" & CStr(Ndx) & "\pStoreNdx" : y += 1
        If MyTesting = True Then Stop : Resume XIT : Resume
        ' Runtime error 70 (permission denied) is treated as the file being held by another
        ' process.
        If Ern = 70 Then ' file locked
            Msg = "File " & TheFFN & " is locked by another process. Retry?" & vbNewLine & Msg
            ' The retry limit comes from settings, and values outside 0–30 fall back to 5. While y
            ' is within the limit the code only sleeps and retries; beyond it the user is prompted
            ' on each error. With a limit of 5, errors 1–5 retry silently and the sixth shows the
            ' prompt.
            Cnt = Val(frmSettingsBase.txtFileRetryMax.Text)
            If Cnt < 0 Or Cnt > 30 Then Cnt = 5
            If y > Cnt Then
                ErrorLogHandling.DoErrorsNoReturn(Msg, "WARNING" & vbTab & Msg, "Hit yes to retry, no to not write the file this time, Cancel to stop writting this file (a Save Settings will be required to write this file)", MsgBoxStyle.YesNo, CType(-3, MsgBoxResult), False, False, True, MsgBoxResult.Ok, True, Nothing)
                ' No abandons this write and exits False. Cancel sets DoNotCtlUpdate so later
                ' calls skip writing until forced, but this call still sleeps and retries.
                If retB = MsgBoxResult.No Then Resume XIT
                If retB = MsgBoxResult.Cancel Then DoNotCtlUpdate = True
            Else
            End If
            ' The wait is set in seconds and converted to milliseconds, so "3" gives Sleep(3000).
            ' Out-of-range values reset the setting text to "10" and wait 10000 ms.
            Cnt = Val(frmSettingsBase.txtFileRetrySleepSecs.Text)
            If Cnt < 0 Or Cnt > 30 Then
                frmSettingsBase.txtFileRetrySleepSecs.Text = "10"
                Cnt = 10000
            Else
                Cnt = Cnt * 1000
            End If
            ' Resume re-executes the statement that raised error 70, usually FileOpen, so the
            ' write continues from the failing line after the wait.
            fnDebug(Msg & "Sleep Resume " & CStr(Cnt), 5, False, True, True, False, False, 100000, 10000000) : Sleep(Cnt) : Resume : Resume
        End If
        ' Error 5 whose description contains "Value of '" is logged and skipped with Resume Next,
        ' so one bad control value does not stop the remaining lines.
        If Ern = 5 And InStr(Erd, "Value of '") > 0 Then fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000) : Resume Next
        ' Any other error is reported and the function leaves through XIT returning False.
        B = ErrorLogHandling.DoErrorsNoReturnCancelStop(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, MsgYesNoCancelStop, MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        If MyTesting = True Then Stop : Resume
        Resume XIT

    End Function

    ''' <summary>
    ''' Restores settings from two control files: first the company-wide file (update-items and
    ''' cleanup dates), then the store's own file (download fields and channel-linker targets). It
    ''' returns True only when the store file was found and read through. An empty pStoreName means
    ''' the current combo text, and a pStoreNdx below zero means the name is looked up.
    ''' </summary>
    Public Function ReadLastOrderFile(Optional pStoreName As String = "", Optional pStoreNdx As Int16 = -33, Optional ByRef pOutReason As String = "") As Boolean
        Dim I As Short, J As Int16, K As Int16, N As Int16, P As Int16
        Dim Cnt As Integer, Indx As Short, FName As String = ""
        Dim Words() As String = Nothing, ActuallyPOP As Boolean, ActuallyQBPOP As Boolean
        Dim DTT As DateTime, FNm As String, LineTxt As String
        Cnt = 0

        On Error GoTo Err_Renamed : WhereAT = "RLOF, Entry "

        FNm = pStoreName
        If FNm = "" Then FNm = frmMain.cboStoreCurrent.Text

        TheFFN = CTLPath & "CompFile" & QBCompanyName & CTLLastOrderFn

        ' When thisPV is below 3 nothing is read and the function returns False with an empty
        ' reason.
        If thisPV < 3 Then
            I = I
        Else
            If My.Computer.FileSystem.FileExists(TheFFN) = True Then
                J = FreeFile()
                fnDebug("Read Last Order QB File " & TheFFN, 5, False, True, True, False, False, 100000, 10000000)
                ' OpenShare.Shared lets other processes open the file while it is being read.
                FileOpen(J, TheFFN, OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
                Do Until EOF(J)
                    LineTxt = LineInput(J)
                    fnDebug("Last Order QB File " & LineTxt, 5, True, True, True, False, False, 100000, 10000000)
                    If LineTxt <> "" Then
                        ' Only lines whose value parses as a date and whose name matches one of
                        ' the two controls are applied; other lines are ignored.
                        Words = LineTxt.Split(CChar("="))
                        If Words.Length > 0 Then
                            If IsDate(Words(1)) = True Then
                                ActuallyQBPOP = False
                                If Words(0) = aaaBase.FormWebUpload.dtpFromUpdateItems.Name Then
                                    aaaBase.FormWebUpload.dtpFromUpdateItems.Value = CDate(Words(1))
                                ElseIf Words(0) = frmSettingsBase.dtpDoneCtlCleanup.Name Then
                                    frmSettingsBase.dtpDoneCtlCleanup.Value = CDate(Words(1))
                                End If
                            End If
                        End If
                    End If
                Loop
                If J > 0 Then FileClose(J)
                J = -4
            End If

            '----------------------------------------------------------------------------------
            ' see if non QB store file
            Indx = pStoreNdx

            ' The store name is matched case-insensitively against the combo items, and the first
            ' match gives the slot index.
            If Indx < 0 Then
                For N = 0 To frmMain.cboStoreCurrent.Items.Count - 1
                    If UCase(FNm) = UCase(Compatibility.VB6.Support.GetItemString(frmMain.cboStoreCurrent, N)) Then
                        Indx = N
                        Exit For
                    End If
                Next
            End If

            If Indx < 0 Then
                pOutReason = "Can't find store Name=" & FNm & " index=" & CStr(pStoreNdx)
                GoTo XIT
            End If
            If thisPV >= 8 Then
                ' ActuallyPOP is True when this store's target check state is nonzero. It decides
                ' below whether a stored target date may overwrite the current one.
                ActuallyPOP = frmChannelAdvisorLinker.chkTargetActive(Indx).CheckState
            End If

            TheFFN = CTLPath & FNm & CTLLastOrderFn

            J = FreeFile()
            WhereAT = "RLOF, if File Exists "
            If My.Computer.FileSystem.FileExists(TheFFN) Then
                fnDebug("Read Last Order File " & TheFFN, 5, False, True, True, False, False, 100000, 10000000)
                FileOpen(J, TheFFN, OpenMode.Input, OpenAccess.Read, OpenShare.Shared)

                Do Until EOF(J)
                    LineTxt = LineInput(J)
                    fnDebug(LineTxt, 5, True, True, True, False, False, 100000, 10000000)
                    If LineTxt = "" Then GoTo Nxt

                    ' Splitting on every "=" means only Words(0) and Words(1) are used, so a value
                    ' containing "=" is cut short. A line without "=" gives Cnt 0 and is skipped.
                    Words = Split(LineTxt, "=")
                    Cnt = UBound(Words)
                    If Cnt < 1 Then GoTo Nxt
                    ' DTT holds the parsed date, or DateNull when the value is not a date.
                    If IsDate(Words(1)) Then
                        DTT = CDate(Words(1))
                    Else
                        DTT = DateNull
                    End If

                    ' A key of the form Name(x) is split into KeyName and the text inside the
                    ' parentheses. "dtpTargetFrom(StoreA)" gives RV "StoreA", mapped to StoreA's
                    ' combo index. "(20)" gives K = 20 and "()" gives K = Indx. K stays -3 for
                    ' keys without parentheses or with unknown names.
                    I = InStr(Words(0), "(")
                    Dim KeyName As String = Words(0)
                    K = -3 : WhereAT = "RLOF, if i " & CStr(I) & " " & LineTxt
                    If I > 0 Then
                        Dim RV As String
                        P = InStr(I, KeyName, ")")
                        If P > 0 Then
                            RV = Mid(KeyName, I + 1, P - I - 1)
                            KeyName = Left(KeyName, I - 1)
                            If IsNumeric(RV) Then
                                K = Val(RV)
                            ElseIf RV = "" Then
                                K = Indx
                            ElseIf RV = "{QBPOS}" Then
                                K = 20
                            Else
                                For I = 0 To frmMain.cboStoreCurrent.Items.Count - 1
                                    If RV = frmMain.cboStoreCurrent.Items(I).ToString Then
                                        K = I : Exit For
                                    End If
                                Next
                            End If
                        End If
                    End If
                    ' "[FormName]" lines set the current section and "[]" clears it. Lines in an
                    ' empty section are handled as download-form lines; the writer emits no
                    ' section lines, so all its lines take that branch.
                    If LineTxt = "[]" Then
                        FName = ""
                        FRM = Nothing
                    ElseIf Left(LineTxt, 1) = "[" Then
                        ' Mid strips the brackets, so "[frmWebUpload]" gives "frmWebUpload". FRM
                        ' changes only for a recognised form name.
                        FName = Mid(LineTxt, 2, Len(LineTxt) - 2)
                        If FName = frmWebDownLoad.Name Then
                            FRM = frmWebDownLoad
                        ElseIf FName = frmWebUpload.Name Then
                            FRM = frmWebUpload
                        ElseIf FName = frmSettingsBase.Name Then
                            FRM = frmSettingsBase
                        ElseIf thisPV >= 8 AndAlso FName = frmChannelAdvisorLinker.Name Then
                            FRM = frmChannelAdvisorLinker
                        End If
                    Else
                        WhereAT = "RLOF, form name " & FName
                        If FName = frmWebDownLoad.Name OrElse FName = "" Then
                            With frmWebDownLoad
                                WhereAT = "RLOF, form name is " & FName
                                If KeyName = aaaBase.FormWebDownload.txtLastOrder(Indx).Name Then
                                    .txtLastOrder(Indx).Text = Words(1) : I = I
                                ElseIf KeyName = .txtLastOrderID(Indx).Name Then
                                    .txtLastOrderID(Indx).Text = Words(1)
                                ElseIf KeyName = .dtpFromLast(Indx).Name AndAlso IsDate(Words(1)) Then
                                    .dtpFromLast(Indx).Value = CDate(Words(1))
                                ElseIf KeyName = .dtpFromLastTime(Indx).Name AndAlso IsDate(Words(1)) Then
                                    .dtpFromLastTime(Indx).Value = CDate(Words(1))
                                ElseIf thisPV >= 8 AndAlso KeyName = frmChannelAdvisorLinker.dtpTargetFrom(20).Name AndAlso IsDate(Words(1)) Then
                                    With frmChannelAdvisorLinker
                                        If thisPV >= 8 Then
                                            If K < 0 Then K = 20
                                            DT1 = .dtpTargetFrom(K).Value
                                            ' For an active target, a store slot always takes the
                                            ' stored date, but slot 20 takes it only when earlier,
                                            ' so the shared date only moves back. With slot 20 at
                                            ' 5/1, a stored 4/1 replaces it and a stored 6/1 does
                                            ' not. For an inactive target, slot 20 is left
                                            ' untouched.
                                            If ActuallyPOP = True And (K <> 20 Or DTT < DT1) Then
                                                .dtpTargetFrom(K).Value = DTT
                                            ElseIf ActuallyPOP = True And (K <> 20 Or DTT >= DT1) Then
                                                I = I
                                            ElseIf ActuallyPOP = False And K <> 20 Then
                                                .dtpTargetFrom(K).Value = DTT
                                            End If
                                        End If
                                    End With
                                End If

                            End With
                        ElseIf FName = frmWebUpload.Name Then ' none
                        ElseIf thisPV >= 8 AndAlso FName = frmChannelAdvisorLinker.Name Then
                            With frmChannelAdvisorLinker
                                If thisPV >= 8 Then
                                    If K < 0 Then K = 20
                                    ' Same rule for lines inside a linker section. Here the raw
                                    ' text in Words(1) is assigned and converted to Date
                                    ' implicitly.
                                    DT1 = frmChannelAdvisorLinker.dtpTargetFrom(K).Value
                                    If ActuallyPOP = True AndAlso (K <> 20 Or DTT < DT1) Then
                                        frmChannelAdvisorLinker.dtpTargetFrom(K).Value = Words(1)
                                    ElseIf ActuallyPOP = False AndAlso K <> 20 Then
                                        .dtpTargetFrom(K).Value = DTT
                                    End If
                                End If
                            End With
                        End If
                    End If
Nxt:
                Loop
                ' The file is closed only after the whole loop; an error inside the loop goes to
                ' the handler instead.
                WhereAT = "RLOF, file close " & FName : If J > 0 Then FileClose(J)
            Else
                ' A missing store file returns False with the reason, even though the company file
                ' may already have been applied.
                pOutReason = "File Not Found " & TheFFN : GoTo XIT
            End If

            ReadLastOrderFile = True
        End If

XIT:
        fnDebug("Read Last Order File Exit " & CStr(ReadLastOrderFile) & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function

Err_Renamed:
        Ern = Err.Number : Erd = Err.Description : Msg = "Read Last Order File Err=" & CStr(Ern) & " " & Erd & " " & WhereAT
        If MyTesting = True Then Stop : Resume
        ' For a locked file, No ends the application through CloseEnd. Yes retries the failing
        ' statement at once, with no wait or retry limit.
        If Ern = 70 Then ' file locked
            Msg = "File " & TheFFN & " is locked by another process. Retry?" : fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
            retB = MyMsgBox(Msg, MsgBoxStyle.YesNo, "VelmeLor", Nothing, Nothing, Nothing) : If retB = MsgBoxResult.No Then CloseEnd()
            Resume
        End If
        If MyTesting = True Then Stop : Resume
        ' Other errors put the message in pOutReason, report it, and return False.
        pOutReason = Msg : B = ErrorLogHandling.DoErrorsNoReturnCancelStop(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, MsgYesNoCancelStop, MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume XIT
    End Function

    ''' <summary>
    ''' Puts the same text on the given label and on the main form's message label, and refreshes
    ''' both so the text shows immediately even while long work runs on the UI thread.
    ''' </summary>
    Public Sub LblMsgUpdate(ByVal pLabel As Label, ByVal pText As String, Optional ByRef pOutReason As String = "")
        pLabel.Text = pText : aaaBase.FormMain.lblMsg.Text = pText : pLabel.Refresh() : aaaBase.FormMain.lblMsg.Refresh()
    End Sub
End Module
