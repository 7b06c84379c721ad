Imports Microsoft.VisualBasic.Compatibility

Partial Module CommonM
    ''' <summary>
    ''' Format pattern that FixDate's comma-and-offset branch applies, so that branch builds
    ''' year-month-day text such as 2019-08-28, while most other branches build month/day/year text.
    ''' </summary>
    Public Const FormatDateYYYY As String = "yyyy-MM-dd"

    Function FixDate(ByRef pTo As String, ByRef pFrom As String) As Boolean
        'convert a textual date for storage
        Dim bOK As Boolean
        Dim o As String = ""
        Dim q As String = ""
        Dim Q1 As String = ""
        Dim Q2 As String = ""
        Dim Q3 As String = ""
        Dim Q4 As String = ""
        Dim Q0 As String = ""
        Dim QX As String = ""
        Dim d0 As Date
        Dim y1 As String
        Dim y2 As String
        Dim y3 As String
        Dim y5 As Short
        Dim mX As Short
        Dim mY As Short
        Dim mM As Short
        bOK = False
        Dim iM As Short
        Dim iD As Short
        iM = 0
        iD = 0

        On Error GoTo ErrorHandler

        ' On most failures pTo ends up holding the first word of pFrom rather than empty text, so
        ' callers must test the return value.
        pTo = ""
        If Len(pFrom) = 0 Then Return False

        '-------- check if Java Date
        mX = InStr(pFrom, " ")
        o = pFrom
        pTo = o
        If mX > 0 Then o = Trim(Left(o, mX - 1))
        pTo = o
        ' Text with a comma, a space and a sign, such as "Wed, 28 Aug 2019 00:00:00 +0000", is cut
        ' after the comma and before the first plus (or, failing that, the first minus); if the
        ' sign comes before the comma, the first word is handled below instead.
        If (pFrom.Contains(",")) AndAlso (pFrom.Contains(" ")) AndAlso ((pFrom.Contains("+") OrElse pFrom.Contains("-"))) Then
            'Wed Aug 28 2019 00:00:00 GMT-0300 (Hora de Brasília)
            mX = pFrom.IndexOf(",")
            mY = pFrom.IndexOf("+")
            If mY < 0 Then mY = pFrom.IndexOf("-")
            If mY > mX Then
                o = Left(pFrom, mY)
                ' IndexOf is zero-based and Mid is one-based, so mX + 2 starts just past the comma
                ' and its space: mX is 3 and "28 Aug 2019 00:00:00" is parsed with the current
                ' culture's rules.
                o = Trim(Mid(o, mX + 2))
                If IsDate(o) Then
                    d0 = CDate(o)
                    pTo = Format(d0, FormatDateYYYY)
                    bOK = True
                    GoTo finishit
                End If
            End If
        End If
        '=========================
        mX = InStr(o, "-")
        ' Only a dash in the fifth position, with a four-digit year first, is converted:
        ' "2020-9-7" becomes 09/07/2020. A dash anywhere else returns False, and fewer than three
        ' parts raise an error that ErrorHandler catches.
        If mX > 0 Then
            If mX = 5 Then
                sAR = Split(o, "-")
                mY = UBound(sAR)
                y3 = Trim(sAR(0))
                y2 = VB6.Format(Val(sAR(1)), "00")
                y1 = VB6.Format(Val(sAR(2)), "00")
                ' An all-zero date counts as success with an empty result.
                If y1 = "00" And y2 = "00" And y3 = "0000" Then
                    pTo = ""
                    Return True
                End If
                pTo = y2 & "/" & y1 & "/" & y3
                bOK = True
            End If
            GoTo finishit
        End If
        iM = -1
        If IsNumeric(Left(o, 1)) = False Then   'alpha month
            q = pFrom
            mX = 1
            Do While mX <= 12
                ' Only the first three letters are compared, so "Sep", "Sept" and "September" all
                ' give 9.
                If UCase(Left(o, 3)) = UCase(Left(MonthsAR(mX), 3)) Then iM = mX : Exit Do
                mX += 1
            Loop
            If iM > -1 Then 'alpha is month
                y2 = VB6.Format(iM, "00")
                ' "Dec 16, 2016" splits into "Dec 16" and "2016". The day is the text between the
                ' first space and the comma ("16"), giving 12/16/2016. Without a comma, the
                ' missing second part raises an error that goes to ErrorHandler.
                sAR = Split(pFrom, ",")
                mY = UBound(sAR)
                If mY > 0 Then
                    For mX = 0 To mY
                        sAR(mX) = Trim(sAR(mX))
                    Next mX
                End If
                ' A two-digit year such as 16 is read as 2016.
                If Len(sAR(1)) = 2 Then sAR(1) = "20" & sAR(1)
                'finish y3
                mX = InStr(pFrom, " ")
                mY = InStr(mX, pFrom, ",")
                q = Trim(Mid(pFrom, mX + 1, mY - mX - 1))
                y1 = VB6.Format(Val(q), "00")
                y3 = VB6.Format(Val(sAR(1)), "0000")
                pTo = y2 & "/" & y1 & "/" & y3
                bOK = True
            Else
                ' Sentinel value: only a match at DaysAR index 1 to 7 is treated as a weekday.
                iD = -8 'NOT!!
                For mX = 0 To 7
                    If UCase(Left(o, 3)) = UCase(Left(DaysAR(mX), 3)) Then iD = mX : Exit For
                Next mX
                If iD > 0 Then 'alpha is weekday
                    o = pFrom
                    mX = InStr(o, " ")
                    If mX <= 0 Then GoTo finishit   'invalid data
                    ' The weekday word is dropped, so o now starts with either a day number or a
                    ' month name.
                    o = Trim(Mid(o, mX + 1))
                    mX = mX
                    For mY = 1 To Len(o)
                        If Mid(o, mY, 1) <> " " Then o = Trim(Mid(o, mY)) : Exit For
                    Next mY
                    mX = InStr(o, " ")
                    If mX <= 0 Then GoTo finishit   'invalid data
                    Q1 = Trim(Left(o, mX - 1)) 'Dec 16, 2016
                    iD = Val(Q1)
                    ' Month-first form. Success needs the word after the day to contain a colon
                    ' and the rest to be a year: "Wed Aug 28 00:00:00 2019" leaves o = "Aug 28
                    ' 00:00:00 2019", the day is 28, Q2 is "00:00:00", y3 is "2019", and the
                    ' result is 2019-08-28. Any other layout ends with False.
                    If iD = 0 Then  ' check jan
                        Q1 = UCase(Left(Q1, 3))
                        For mM = 1 To UBound(MonthsAR)
                            If Q1 = UCase(Left(MonthsAR(mM), 3)) Then
                                mX = mX
                                iM = mM
                                mY = InStr(mX + 1, o, " ")
                                mX = mX
                                q = Trim(Mid(o, mX + 1, mY - mX))
                                iD = Val(q)
                                If iD > 0 And iD < 32 Then
                                    y5 = InStr(mY + 1, o, " ")
                                    If y5 > 0 Then
                                        Q2 = Trim(Mid(o, mY + 1, y5 - mY))
                                        If InStr(Q2, ":") > 0 Then  'has TIME
                                            y3 = Trim(Mid(o, y5 + 1)) ' "GMT-0300 (Hora de Brasília)"
                                            q = y3 & "-" & Format(iM, "00") & "-" & Format(iD, "00")
                                            If IsDate(q) Then
                                                pTo = q
                                                Return True
                                            End If
                                        End If
                                    End If
                                End If
                                Exit For
                            End If
                        Next mM
                        mX = mX
                    Else
                        ' Day-first form: "Fri 16 Dec 2016" gives iD 16. The loop then cuts o to
                        ' "Dec 2016", the month matches 12, the next space leaves "2016", and the
                        ' result is 12/16/2016. A two-digit year is again read as 20xx.
                        If iD < 32 And iD > 0 Then
                            For mY = mX To Len(o)
                                If Mid(o, mY, 1) <> " " Then o = Trim(Mid(o, mY)) : Exit For
                            Next mY
                            For mX = 1 To 12
                                If UCase(Left(o, 3)) = UCase(Left(MonthsAR(mX), 3)) Then iM = mX : Exit For
                            Next mX
                            If iM > 0 Then   'maybe is
                                'arrived at day xx
                                mX = InStr(mY, o, " ")
                                If mX > 0 Then
                                    For mY = mX To Len(o)
                                        If Mid(o, mY, 1) <> " " Then o = Trim(Mid(o, mY)) : Exit For
                                    Next mY
                                    'finally -the year
                                    mY = Val(o)
                                    If mY > 0 Then   'completed
                                        q = mY   'new year
                                        If Len(q) = 2 Then q = "20" & q
                                        pTo = Format(iM, "00") & "/" & Format(iD, "00") & "/" & q
                                        bOK = True
                                    End If
                                Else
                                    'invalid
                                End If
                            End If
                        End If
                    End If
                Else    'invalid
                End If
            End If
        Else
            'dates have no delimiters perhaps
            If IsDate(o) Then
                d0 = o
                y2 = VB6.Format(Month(d0), "00")
                y3 = VB6.Format(DateAndTime.Day(d0), "00")
                y1 = VB6.Format(Year(d0), "00")
                If Len(y1) = 2 Then y1 = "20" & y1
                pTo = y2 & "/" & y3 & "/" & y1
                bOK = True
            Else
                ' Eight undelimited characters are read as yyyyMMdd: "20200917" becomes
                ' 2020-09-17, then 09/17/2020.
                If Len(o) = 8 Then
                    q = Left(o, 4) & "-" & Mid(o, 5, 2) & "-" & Right(o, 2)
                    If IsDate(q) Then
                        d0 = q
                        y2 = VB6.Format(Month(d0), "00")
                        y3 = VB6.Format(DateAndTime.Day(d0), "00")
                        y1 = VB6.Format(Year(d0), "00")
                        If Len(y1) = 2 Then y1 = "20" & y1
                        pTo = y2 & "/" & y3 & "/" & y1
                        bOK = True    'finished 8 char
                    End If
                Else
                    ' Ten characters are read as seconds after 1970-01-01: 1600300800 is 18522
                    ' whole days, giving 09/17/2020. Non-numeric text raises an error that
                    ' ErrorHandler catches.
                    If Len(o) = 10 Then
                        D2 = o
                        Dim d1 As Date = "1970-01-01"
                        d0 = DateAdd(DateInterval.Second, D2, d1)  ' epoch base
                        Q2 = Year(d0)
                        If Len(Q2) = 2 Then Q2 = "20" & Q2
                        pTo = Format(Month(d0), "00") & "/" & Format(DateAndTime.Day(d0), "00") & "/" & Q2
                        bOK = True
                        mX = mX
                    Else
                        'invalid format
                    End If
                End If
            End If
        End If

finishit:
        Return bOK
' Records the error, stops under MyTesting and logs through fnDebug. The function then ends
' without assigning a result, so it returns False and pTo keeps whatever it held when the error
' occurred.
ErrorHandler:
        Ern = Err.Number : Erd = Err.Description
        Msg = "Fix Date Err=" & Ern & " " & Erd
        If MyTesting = True Then Stop
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
    End Function

    ''' <summary>
    ''' The key field read first decides the handling. An empty key joins fields pgmFCX1 to pgmFCX9
    ''' in order after stripping separators, so "12-34" and "(56) 78" yield "12345678".
    ''' </summary>
    Function CreditCardDecode() As String
        Dim s0, s1, s2, s3, s4 As String, i As Short

        CreditCardDecode = ""
        s1 = "" : s2 = ""
        GetFldIfThere(s4, pgmFCCkey, False, 0, False, Nothing, True)
        Select Case s4
            Case "" 'unencrypted
                GetFldIfThere(s0, pgmFCX0, False, 0, False, Nothing, True)
                For i = pgmFCX1 To pgmFCX9
                    GetFldIfThere(s3, i, False, 0, False, Nothing, True)
                    ' Empty fields are skipped, so later fields close up behind earlier ones.
                    If s3 = "" Then Continue For
                    s3 = Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(s3, "-", ""), " ", ""), ":", ""), ")", ""), "(", ""), "X", ""), ".", ""), "$", ""), ",", "")
                    s2 = s2 & Trim(s3)
                Next i
                s1 = Replace(Replace(Replace(s2, "-", ""), " ", ""), ":", "")
                CreditCardDecode = s1

            ' Every non-empty key value leaves the result as empty text.
            Case "0"
            Case "1"
            Case "2"

            Case "A"
            Case "B"
            Case "C"

        End Select
    End Function

    Function MyMsgBox(ByVal Prompt As String, Optional ByVal pButtons As Object = Nothing, Optional ByVal Title As String = "", Optional ByVal HelpFile As Object = Nothing, Optional ByVal Context As Object = Nothing, Optional ByRef pForm As System.Windows.Forms.Form = Nothing) As MsgBoxResult
        Dim s1 As MsgBoxResult
        Dim a As MsgBoxResult
        Dim tt As Short
        On Error GoTo ErrorHandler
        ' Before MainComplete, a dialog is always shown. After it, a checked system-service box
        ' writes Prompt to the log and returns 0 with no dialog, so unattended runs never block.
        If MainComplete = False Then
            If IsMissing(pButtons) = True Then
                If pForm Is Nothing Then
                    s1 = MsgBox(Prompt, MsgBoxStyle.OkOnly, Title)
                Else
                    ' This result goes to retB, not to the returned value.
                    retB = MessageBox.Show(pForm, Prompt, "VelmeLor", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                If pForm Is Nothing Then
                    If Title = "" Then s1 = MsgBox(Prompt, pButtons, Nothing) Else s1 = MsgBox(Prompt, pButtons, Title)
                Else
                    ' When a form is given, the caption is always "VelmeLor" and Title is
                    ' ignored; pButtons is cast to MessageBoxButtons and shown with a question
                    ' icon.
                    s1 = MessageBox.Show(pForm, Prompt, "VelmeLor", CType(pButtons, MessageBoxButtons), MessageBoxIcon.Question)
                End If
            End If
        Else
            If frmMain.chkSystemService.Checked Then
                If ErrLogOpened = False Then
                    OpenErrLog("OUTPUT", True, True)
                End If
                WriteLog(Prompt, False, "", "", "", "", "", "")
                s1 = 0 'ok
            Else
                If IsNothing(pButtons) = True Then
                    If pForm Is Nothing Then
                        s1 = MsgBox(Prompt, MsgBoxStyle.OkOnly, Title)
                    Else
                        s1 = MessageBox.Show(pForm, Prompt, "VelmeLor", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                Else
                    If pForm Is Nothing Then
                        s1 = MsgBox(Prompt, pButtons, Title)
                    Else
                        Dim q1 = MessageBox.Show(pForm, Prompt, "VelmeLor", CType(pButtons, MessageBoxButtons), MessageBoxIcon.Question)
                        s1 = q1
                    End If
                End If
            End If
        End If
        Return s1
ErrorHandler:
        Ern = Err.Number : Erd = Err.Description
        Msg = "My Msg Box ErrX=" & Erd & " " & Ern
        ' Under MyTesting, execution stops, then Resume re-runs the failing statement. Otherwise
        ' the error is logged and the default result of 0 is returned.
        If MyTesting = True Then
            Stop
            Resume
        End If
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
    End Function

    ''' <summary>
    ''' The input is returned unchanged unless it converts. pOutTime, when given, is cleared first
    ''' and gets the time only on success.
    ''' </summary>
    Function PDGDate2GlbDate(ByRef pS As Object, Optional ByRef pOutTime As Object = Nothing) As String
        Dim s0, s1, s2, s3 As String
        Dim i1, i2, i3, i4 As Short

        '9/17/2020 22:57
        '9/17/2020

        PDGDate2GlbDate = pS
        If IsNothing(pOutTime) = False Then pOutTime = ""

        ' "Thu Sep 17 22:57:00 2020" splits into five words: the month comes from the second, the
        ' day from the third and the year from the last, giving 2020-09-17, and pOutTime receives
        ' "22:57:00". A zone word before the year still works, because the year is always the last
        ' word.
        Dim sA() As String = Split(pS, " ")    '4-29-2020 4:59 PM
        i2 = UBound(sA)
        ' Fewer than five words, such as "9/17/2020 22:57" or "4-29-2020 4:59 PM", are returned
        ' exactly as given.
        If i2 < 4 Then
        Else
            If IsNumeric(sA(2)) = False Then GoTo bye
            s2 = UCase(sA(1))
            i1 = 1
            Do While i1 <= 12
                ' The word is compared with the same number of leading letters of each month. With
                ' no match, i1 ends at 13, which fails IsDate, so the input is returned unchanged.
                If s2 = UCase(Left(CommonM.MonthsAR(i1), Len(s2))) Then Exit Do
                i1 += 1
            Loop
            s3 = VB6.Format(i1, "00")
            s2 = sA(i2) & "-" & s3 & "-" & VB6.Format(Val(sA(2)), "00")
            If IsDate(s2) = False Then GoTo bye
            PDGDate2GlbDate = s2
            If IsDate(sA(3)) Then If IsNothing(pOutTime) = False Then pOutTime = sA(3)
        End If

bye:
        Return PDGDate2GlbDate
    End Function

    ''' <summary>
    ''' Errors are ignored, so closing an unopened number does nothing. A number of zero or less
    ''' skips the close, and the result is always True.
    ''' </summary>
    Public Function CloseFileNo(Optional ByRef pNo As Object = 1, Optional ByRef pCloseFSOs As Object = True) As Boolean
        On Error Resume Next
        If pNo > 0 Then FileClose(pNo)
        If pCloseFSOs AndAlso GenTextStr IsNot Nothing Then GenTextStr.Close() : GenTextStr = Nothing
        Return True
    End Function

End Module
