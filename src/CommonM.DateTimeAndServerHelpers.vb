Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility

Partial Module CommonM


    ''' <summary>
    ''' pS is returned unchanged unless a server name is found. GetServerFromStr overwrites the
    ''' shared sAR, and on the ODBC path also KeyWord and KeyVal.
    ''' </summary>
    Public Function GetServerFromStr(ByRef pS As Object, ByRef pCart As Object) As String
        Dim result As String
        Dim lastIx As Short = 0
        Dim ix As Short = 0
        Dim eqPos As Short = 0
        Dim server As String = ""
        Dim pair As String = ""
        result = CStr(pS)
        ' Without "{ODBC}" in pCart, pS is treated as a dotted name. With at least three
        ' segments the second one is taken, so "a.srv.b" gives "srv". "a.b" has only two
        ' segments and comes back whole.
        If InStr(CStr(pCart), "{ODBC}") = 0 Then
            sAR = Split(CStr(pS), ".")
            lastIx = UBound(sAR)
            server = CStr(pS)
            If lastIx > 1 Then server = sAR(1)
            result = server
        Else
            server = CStr(pS)
            ' An ODBC string is split into key=value pairs at each semicolon. The first key
            ' that trims and uppercases to SERVER wins, so "Driver=x; server = h1 ;Db=d" gives
            ' "h1". Pieces without "=" are skipped, and with no SERVER key the whole string is
            ' returned.
            sAR = Split(CStr(pS), ";")
            lastIx = UBound(sAR)
            For ix = 0 To lastIx
                pair = sAR(ix)
                eqPos = InStr(pair, "=")
                If eqPos > 0 Then
                    KeyWord = Trim(Left(pair, eqPos - 1))
                    KeyVal = Trim(Mid(pair, eqPos + 1))
                    If UCase(KeyWord) = "SERVER" Then
                        server = KeyVal
                        Exit For
                    End If
                End If
            Next
            result = server
        End If
        Return result
    End Function

    Public Function GetDateTimeDBFormat(ByVal pDate As Date, Optional ByRef pTime As Date = Nothing, Optional ByRef pDtSep As String = " ") As String
        Dim sepPos As Short = 0
        Dim mn, hr, sc As Short
        Dim dtStr As String = ""
        Dim outStr As String = ""
        Dim timeStr As String = ""
        Dim timeVal As Date = pTime
        ' This seed is what the caller gets if an error stops the function before the final
        ' assignment.
        GetDateTimeDBFormat = CStr(pDate)
        On Error GoTo L6
        If Not IsDate(pDate) Then
            Return ""
        End If
        hr = 0
        mn = 0
        sc = 0
        dtStr = GetDateTimeString(pDate, timeVal, Nothing, timeStr)
        ' The first eight characters of dtStr are sliced as year, month and day, so a leading
        ' "yyyymmdd" becomes "yyyy-mm-dd".
        outStr = Left(dtStr, 4) & "-" & Mid(dtStr, 5, 2) & "-" & Mid(dtStr, 7, 2)
        sepPos = InStr(dtStr, "_")
        ' dtStr always ends in "_hhmmss" and timeStr holds that time, which replaces the time
        ' passed in. It is appended only when pDate has a time of day or pTime is given.
        If sepPos > 0 Then
            timeVal = CDate(timeStr)
        End If
        If pTime <> Nothing OrElse pDate.TimeOfDay <> TimeSpan.Zero Then
            hr = Hour(timeVal)
            mn = Minute(timeVal)
            sc = Second(timeVal)
            ' Each field is padded to two digits and appended after pDtSep, which defaults to
            ' a space. For example, 9:05:07 becomes " 09:05:07".
            outStr = outStr & pDtSep & VB6.Format(hr, "00") & ":" & VB6.Format(mn, "00") & ":" & VB6.Format(sc, "00")
        End If
        GetDateTimeDBFormat = outStr
L0:
        Exit Function
' The error number and description go into the shared Ern, Erd and Msg. Under MyTesting execution
' halts and retries the failing line. Otherwise the error is reported and the function exits with
' the seeded value.
L6:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Date Time DB Format Err=" & Ern & " Hex(" & Hex(Ern) & ") " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        ErrorLogHandling.DoErrorsNoReturn(Msg, "CRITICAL" & t & Msg, MsgYesNo, MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume L0
    End Function

    Public Function AddToTime(ByRef pTo As String, ByRef pAddTime As String, Optional ByRef pTime As String = Nothing, Optional ByRef pOutDate As String = "", Optional ByRef pOutTime As String = "", Optional ByVal pTimeIsSecsNotMins As Boolean = False) As Boolean
        On Error GoTo L0
        pOutDate = ""
        pOutTime = ""
        Dim timeStr As String
        Dim dayDate, newDateTime, fullDate, baseTime As Date
        Dim mins, hrs, secs As Short
        ' A non-numeric amount is logged as INFO and returns False before pTo is touched.
        If Not IsNumeric(pAddTime) Then
            Msg = "AddToTime, Add Min is not numeric " & pAddTime
            ErrorLogHandling.DoErrorsNoReturn(Msg, "INFO" & t & t & t & t & Msg, MsgYesNo, MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            Exit Function
        End If
        ' From here on, an early exit leaves pTo empty and returns False, as with a pTime that
        ' is not a date.
        pTo = ""
        ' With no pTime the current time of day is used. The date part is always today.
        baseTime = TimeOfDay
        If Not IsNothing(pTime) Then
            If Not IsDate(pTime) Then
                Exit Function
            End If
            baseTime = CDate(pTime)
        End If
        dayDate = Today
        fullDate = CDate(dayDate & " " & baseTime)
        hrs = Hour(fullDate)
        mins = Minute(fullDate)
        secs = Second(fullDate)
        ' pAddTime is added to the seconds or to the minutes, as pTimeIsSecsNotMins selects.
        D = Val(pAddTime)
        If pTimeIsSecsNotMins Then
            secs = secs + D
        Else
            mins = mins + D
        End If
        ' Each overflow step repeats until its field is in range, carrying seconds into minutes, minutes into
        ' hours and hours into the next day. Example: a base of 23:50:00 plus 15 minutes gives
        ' 65 minutes, then 5 minutes with hour 24, then hour 0 on the following day.
        Do While secs > 59
            mins = mins + 1
            secs = secs - 60
        Loop
        Do While secs < 0
            mins = mins - 1
            secs = secs + 60
        Loop
        Do While mins > 59
            mins = mins - 60
            hrs = hrs + 1
        Loop
        Do While mins < 0
            mins = mins + 60
            hrs = hrs - 1
        Loop
        Do While hrs > 23
            hrs = hrs - 24
            dayDate = Date.FromOADate(dayDate.ToOADate + 1)
        Loop
        Do While hrs < 0
            hrs = hrs + 24
            dayDate = Date.FromOADate(dayDate.ToOADate - 1)
        Loop
        ' The fields are joined without padding, so pOutTime reads like "0:5:0". pTo holds the
        ' combined date and time as a string.
        timeStr = hrs & ":" & mins & ":" & secs
        newDateTime = CDate(dayDate & " " & CDate(timeStr))
        pOutDate = dayDate.ToString
        pOutTime = timeStr
        pTo = CStr(newDateTime)
        AddToTime = True
        Exit Function
' Errors are logged as ERROR and the function returns False. Output parameters already cleared
' stay empty.
L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Add to Time Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & Msg, MsgYesNo, MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        AddToTime = False
    End Function

    ''' <summary>
    ''' Converts between "Last, First" and "First Last" forms. Blank or whitespace-only input
    ''' returns an empty string.
    ''' </summary>
    Public Function NameReverse(ByRef pS As Object, Optional ByRef pTo As Object = "") As String
        Dim result As String
        Dim sepPos As Short = 0
        Dim src As String = ""
        Dim firstPart As String = ""
        Dim secondPart As String = ""
        result = Trim(CStr(pS))
        If result <> "" Then
            src = Trim(CStr(pS))
            sepPos = InStr(src, ",")
            ' When a comma is present the name is turned into "First Last", so "Last, First"
            ' becomes "First Last". pTo = "L" keeps the comma form as it is.
            If sepPos > 0 Then
                If pTo = "L" Then Return result
                firstPart = Trim(Left(src, sepPos - 1))
                secondPart = Trim(Mid(src, sepPos + 1))
                result = secondPart & " " & firstPart
            Else
                ' Without a comma, pTo = "F" keeps the text as it is, and a single word is
                ' returned unchanged. Otherwise the split falls at the first space, so "A B C"
                ' becomes "B C, A".
                If pTo = "F" Then Return result
                sepPos = InStr(src, " ")
                If sepPos = 0 Then Return result
                firstPart = Trim(Left(src, sepPos - 1))
                secondPart = Trim(Mid(src, sepPos + 1))
                If secondPart <> "" Then
                    result = secondPart & ", " & firstPart
                Else
                    result = firstPart
                End If
            End If
        End If
        Return result
    End Function

    Function AdjustFraBase(Optional ByRef Index As Object = Nothing, Optional ByRef pForm As Object = Nothing) As Boolean
        Dim AdjustFraBaseRet As Boolean = True
        Return AdjustFraBaseRet
errorH:
        Ern = Err.Number : Erd = Err.Description
        Msg = "Adjust Fra Base Err=" & Err.Number & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
        Return AdjustFraBaseRet
    End Function 'AdjustFraBase

    Public Function LogAllCtls(Optional ByRef pForm As System.Windows.Forms.Form = Nothing, Optional ByRef pOutReason As String = "") As Boolean
        Dim slashPos As Short = 0
        Dim nameStr, logLine, ctlIxStr As String
        Dim ctlIx As Short = 0
        Dim ctlValue As String = ""
        Dim errCnt As Short
        Dim frmIx As Short = 0
        Dim frmName As String
        On Error GoTo L6
        pOutReason = ""
        ' pOutReason is cleared first, so the call to CheckDesignerStud is the only thing here
        ' that can set it.
        LorveTorShoppingCartIntegratorM.CheckDesignerStud("Log All Ctls", True, pOutReason)
        If Not aaaBase.DoingPollNowBol Then
            LogAllCntsDone = False
        End If
        If LogAllCntsDone Then
            LogAllCtls = True
            Exit Function
        End If
        If aaaBase.DoingPollNowBol Then
            LogAllCntsDone = True
        Else
            LogAllCntsDone = False
        End If
        fnDebug("Log All Ctls Entered ", 5, False, True, False, False, False, 100000, 10000000)
        For frmIx = 0 To UBound(FormsAR) - 1
            FRM = FormsAR(frmIx)
            frmName = FRM.Name
            errCnt = 0
            ' The bracketed header is written for every visited form, before the pForm filter
            ' decides whether its controls are logged.
            fnDebug("[" & FormsAR(frmIx).Name & "]", 5, True, True, True, False, False, 100000, 10000000)
            If pForm IsNot Nothing Then
                nameStr = pForm.Name
                If nameStr <> frmName Then Continue For
            End If
            For Each CTL In CtlCollectionAR(frmIx)
                ' Only the part of Tag before the first backslash, trimmed, names the control.
                ' Controls whose name is empty are not logged.
                nameStr = CStr(CTL.Tag)
                slashPos = InStr(nameStr, "\")
                If slashPos > 0 Then
                    nameStr = Trim(Left(nameStr, slashPos - 1))
                End If
                If nameStr <> "" Then
                    If MyTesting Then
                        If aaaBase.GetCTLIndex(CTL) = 1 Then
                            slashPos = slashPos
                        End If
                    End If
                    ctlIxStr = ""
                    ' CheckBox and RadioButton log their Checked state as True or False. Other
                    ' controls log their Text.
                    ctlValue = CTL.Text
                    If TypeOf CTL Is System.Windows.Forms.CheckBox Then
                        CHK = CTL
                        ctlValue = CStr(CHK.Checked)
                    ElseIf TypeOf CTL Is System.Windows.Forms.RadioButton Then
                        OPT = CTL
                        ctlValue = CStr(OPT.Checked)
                    End If
                    logLine = CTL.Tag & "=" & ctlValue
                    ' The preset negative index keeps the plain "Tag=value" line if
                    ' GetCTLIndex raises and the handler resumes past it. A non-negative index
                    ' gives "name(index)=value".
                    ctlIx = -19
                    ctlIx = aaaBase.GetCTLIndex(CTL)
                    If Not (ctlIx < 0) Then
                        ctlIxStr = CStr(aaaBase.GetCTLIndex(CTL))
                        logLine = nameStr & "(" & ctlIxStr & ")=" & ctlValue
                        slashPos = slashPos
                    End If
                    fnDebug(logLine, 5, True, False, False, False, False, 100000, 10000000)
                End If
                On Error GoTo L6
            Next
            fnDebug("[]", 5, True, False, False, False, False, 100000, 10000000)
            ' When pForm is given, the scan stops after the first form that reaches this
            ' point, so later forms get no header.
            If Not IsNothing(pForm) Then
                Exit For
            End If
        Next
        fnDebug("Log All Ctls Exit  ", 5, False, False, True, False, False, 100000, 10000000)
        LogAllCtls = True
        Exit Function
L6:
        ' errCnt is reset for each form, so up to nine errors per form are skipped with Resume
        ' Next. The tenth ends the function and returns False.
        errCnt = errCnt + 1
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Log All Ctls Err=" & Err.Number & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
        If errCnt < 10 Then
            Resume Next
        End If
        LogAllCtls = False
    End Function

End Module
