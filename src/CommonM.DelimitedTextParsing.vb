Partial Module CommonM

    '===============================

    ''' <summary>
    ''' Returns the text between the isN-th pair of delimiters in pS; if no pair is found the result
    ''' stays pS, or "" when pBlankIfNotThere is set, and pOutReason says why.
    ''' </summary>
    Public Function ParseWithin(ByRef pS As String,
                             ByRef pOpt As String,
                       Optional ByRef pOptDlm As String = ",",
                       Optional ByRef pOffset As Short = 0,
                       Optional ByRef pBlankIfNotThere As Boolean = False,
                       Optional ByRef pOutReason As String = "",
                       Optional ByRef pNoDlmIsErr As Boolean = False,
                       Optional ByRef pTrim As Boolean = False) As String

        pOutReason = "Parse Within entry " & pOpt
        fnDebug(pOutReason, 5, False, True, True, False, False, 100000, 10000000L)

        Dim aa As String
        Dim s, lDlm, rDlm, x, ss As String
        Dim sI, eI As Short
        Dim z, zC As Short
        Dim xL As Integer
        Dim isN As Short

        x = pS
        lDlm = "("
        rDlm = ")"
        isN = 1

        On Error GoTo L0

        WhereAT = "Parse Within Enter "

        xL = 99999

        x = pS

        ' x is the fallback result for every early exit through label 0.
        If pBlankIfNotThere = True Then x = ""

        s = UCase(Trim(pS))
        ' Blank or all-space input returns at once, before the option is even checked.
        If s = "" Then GoTo 0

        '======================
        If UCase(pOpt).StartsWith(ParseWithinCon.ToUpper) = False Then
            pOutReason = "Parse Within error - not parseWithin " & pOpt
            GoTo 0
        End If

        ss = Mid(pOpt, Len(ParseWithinCon) + 1)
        If Left(ss, 1) <> "(" Or Right(ss, 1) <> ")" Then
            pOutReason = "Parse Within error - missing parens " & pOpt
            GoTo 0
        End If

        ' Drops the surrounding parentheses, so "(<,>,2)" becomes "<,>,2".
        ss = Mid(ss, 2, Len(ss) - 2)

        '=====================
        WhereAT = "Parse Within Middle "

        sAR = Split(ss, pOptDlm, , CompareMethod.Binary)
        sarCnt = UBound(sAR)

        ' Empty entries keep the defaults "(" and ")" and index 1, so "(,,3)" takes the third
        ' parenthesised part.
        If sarCnt >= 0 AndAlso sAR(0) <> "" Then
            lDlm = sAR(0)
        End If
        If sarCnt >= 1 AndAlso sAR(1) <> "" Then
            rDlm = sAR(1)
        End If
        If sarCnt >= 2 AndAlso sAR(2) <> "" Then
            ' A negative or non-numeric index ends the parse with pOutReason set and x left as the
            ' fallback.
            If IsNumeric(sAR(2)) = False OrElse Val(sAR(2)) < 0 Then
                pOutReason = "Index paramamter (" & sAR(2) & ") is not numeric or invalid "
                GoTo 0
            End If
            isN = Val(sAR(2))
        End If

        Dim X9 As String() = Split(pS, aa, , CompareMethod.Binary)
        Dim X9L As Short = UBound(X9)

        zC = 0

        For z = 1 To Len(pS)
            zC = zC + 1

            ' Each pass finds the next left delimiter at or after z; content starts just
            ' past it and runs up to the next right delimiter.
            sI = InStr(z, pS, lDlm, CompareMethod.Binary)
            If sI = 0 Then
                If isN = 0 AndAlso zC > 1 Then Exit For
                pOutReason = "Start DLM not found "
                GoTo 0
            End If
            sI = sI + Len(lDlm)
            eI = InStr(sI, pS, rDlm, CompareMethod.Binary)
            If eI = 0 Or sI > eI Then
                pOutReason = "End DLM not found or out of place "
                GoTo 0
            End If

            ' With index 0 every pair is read in turn, so x keeps being replaced by later pairs
            ' instead of stopping at the first.
            If zC = isN OrElse isN = 0 Then
                ' Example: pS "a(1)b(22)", isN 2: first pass sI=3, eI=4, zC=1; z becomes 4, Next
                ' makes it 5; second pass sI=7, eI=9, so x = Mid(pS,7,2) = "22".
                x = Mid(pS, sI, eI - sI)
                If isN <> 0 Then
                    Exit For
                End If
            End If
            ' Setting z to the right delimiter makes Next resume the search just past it, so pairs
            ' never overlap.
            z = eI

        Next

        WhereAT = "Parse Within Exit "

        If pTrim = True Then
            ' xL caps the length at 99999 characters; pTrim only decides whether spaces are
            ' stripped as well.
            x = Trim(Left(x, xL))
        Else
            x = Left(x, xL)
        End If


0:      '=======
        fnDebug("Parse Within Exit " & x & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        Return x
        '=======================

L0:     '========================================
        Ern = Err.Number
        Erd = Err.Description

        Msg = "Parse Within Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            ' Resume re-runs the statement that raised, so a debugger can step back into the
            ' failure.
            Resume
        End If
        Msg = "An Internal program has occurred " & vbCrLf & vbCrLf & Msg
        DoErrorsNoReturnStdCancel(Msg, "CRITICAL", MsgYesNoCancelStop, MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function


    ''' <summary>
    ''' Keeps the text between the first and last occurrence of a delimiter, optionally replaces a
    ''' substring in it, and turns the delimiters left inside into spaces.
    ''' </summary>
    Public Function ParseInMiddle(ByRef pS As String,
                             ByRef pOpt As String,
                       Optional ByRef pOptDlm As String = ",",
                       Optional ByRef pBlankIfNotThere As Boolean = False,
                       Optional ByRef pNoDlmIsErr As Boolean = False,
                       Optional ByVal pReplaceStr As String = "",
                       Optional ByVal pReplaceWith As String = "",
                       Optional ByRef pTrim As Boolean = False,
                       Optional ByRef pOutReason As String = "") As String

        '=====================================
        '=====================================

        Dim sT, rT As String
        ' Caller-supplied replace pair; the second and third option entries override it.
        sT = pReplaceStr
        rT = pReplaceWith
        pOutReason = "Parse In Middle " & pOpt
        fnDebug(pOutReason, 5, False, True, True, False, False, 100000, 10000000L)

        Dim aa As String
        Dim s, lDlm, rDlm, x, ss As String
        Dim xL As Integer
        Dim isN As Short

        x = pS
        lDlm = "("
        rDlm = ")"
        ss = ""
        aa = ""
        isN = 1

        On Error GoTo L0

        WhereAT = "Parse Within Enter "

        xL = 99999

        x = pS

        If pBlankIfNotThere = True Then x = ""

        s = UCase(Trim(pS))
        If s = "" Then GoTo 0

        '======================
        If UCase(pOpt).StartsWith(ParseInMiddleCon.ToUpper) = False Then
            pOutReason = "Parse Within error - not parseWithin " & pOpt
            GoTo 0
        End If

        ss = Mid(pOpt, Len(ParseInMiddleCon) + 1)
        If Left(ss, 1) <> "(" Or Right(ss, 1) <> ")" Then
            pOutReason = "Parse Within error - missing parens " & pOpt
            GoTo 0
        End If

        ss = Mid(ss, 2, Len(ss) - 2)

        '=====================
        WhereAT = "Parse Within Middle "

        sAR = Split(ss, pOptDlm, , CompareMethod.Binary)
        sarCnt = UBound(sAR)

        If sarCnt >= 0 AndAlso sAR(0) <> "" Then
            lDlm = sAR(0)
            ' aa is the single delimiter that the split, join and final space conversion all use.
            aa = sAR(0)
        End If
        If sarCnt >= 1 AndAlso sAR(1) <> "" Then
            sT = sAR(1)
        End If

        ' The replacement is taken even when empty, so "(|,X,)" deletes every "X".
        If sarCnt >= 2 Then
            rT = sAR(2)
        End If

        ' With aa empty the split gives one element, so the length test fails and the result is
        ' "".
        Dim X9 As String() = Split(pS, aa, , CompareMethod.Binary)
        Dim X9L As Short = UBound(X9)
        Dim X9Ct As Short = 0

        ' At least two delimiters are needed, i.e. three or more segments; otherwise the result is
        ' blank.
        If X9.Length > 2 Then
            ' Blanking the first segment and dropping the last keeps only the middle ones; the
            ' empty first element makes Join start with aa, which the next line strips.
            X9(0) = ""
            ReDim Preserve X9(X9.Length - 2)
            x = Join(X9, aa)
            If Left(x, Len(aa)) = aa Then x = Mid(x, Len(aa) + 1)

            If sT <> "" Then
                x = Replace(x, sT, rT)
            End If

            If pTrim = True Then x = Trim(x)

            ' Runs after the replace and trim, so replace patterns see the delimiters and spaces
            ' coming from delimiters are not trimmed.
            x = x.Replace(aa, " ")

        Else
            x = ""
        End If

0:      '=======
        fnDebug("Parse Within Exit " & x & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        Return x
        '=======================

L0:     '========================================
        Ern = Err.Number
        Erd = Err.Description

        Msg = "Parse Within Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        Msg = "An Internal program has occurred " & vbCrLf & vbCrLf & Msg
        DoErrorsNoReturnStdCancel(Msg, "CRITICAL", MsgYesNoCancelStop, MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        ' Resume 0 clears the error and jumps to label 0, so the caller still gets x as it stood
        ' when the error hit.
        Resume 0
    End Function

    ''' <summary>
    ''' Same steps as ParseInMiddle, except the inner delimiters stay in the result and the handler
    ''' does not resume at label 0.
    ''' </summary>
    Public Function ParseInMiddleOld(ByRef pS As String,
                             ByRef pOpt As String,
                       Optional ByRef pOptDlm As String = ",",
                       Optional ByRef pBlankIfNotThere As Boolean = False,
                       Optional ByRef pNoDlmIsErr As Boolean = False,
                       Optional ByVal pReplaceStr As String = "",
                       Optional ByVal pReplaceWith As String = "",
                       Optional ByRef pTrim As Boolean = False,
                       Optional ByRef pOutReason As String = "") As String

        '=====================================
        '=====================================

        Dim sT, rT As String
        sT = pReplaceStr
        rT = pReplaceWith
        pOutReason = "Parse In Middle " & pOpt
        fnDebug(pOutReason, 5, False, True, True, False, False, 100000, 10000000L)

        Dim aa As String
        Dim s, lDlm, rDlm, x, ss As String
        Dim xL As Integer
        Dim isN As Short

        x = pS
        lDlm = "("
        rDlm = ")"
        ss = ""
        aa = ""
        isN = 1

        On Error GoTo L0

        WhereAT = "Parse Within Enter "

        xL = 99999

        x = pS

        If pBlankIfNotThere = True Then x = ""

        s = UCase(Trim(pS))
        If s = "" Then GoTo 0

        '======================
        If UCase(pOpt).StartsWith(ParseInMiddleCon.ToUpper) = False Then
            pOutReason = "Parse Within error - not parseWithin " & pOpt
            GoTo 0
        End If

        ss = Mid(pOpt, Len(ParseInMiddleCon) + 1)
        If Left(ss, 1) <> "(" Or Right(ss, 1) <> ")" Then
            pOutReason = "Parse Within error - missing parens " & pOpt
            GoTo 0
        End If

        ss = Mid(ss, 2, Len(ss) - 2)

        '=====================
        WhereAT = "Parse Within Middle "

        sAR = Split(ss, pOptDlm, , CompareMethod.Binary)
        sarCnt = UBound(sAR)

        If sarCnt >= 0 AndAlso sAR(0) <> "" Then
            lDlm = sAR(0)
            aa = sAR(0)
        End If
        If sarCnt >= 1 AndAlso sAR(1) <> "" Then
            sT = sAR(1)
        End If

        If sarCnt >= 2 Then
            rT = sAR(2)
        End If

        Dim X9 As String() = Split(pS, aa, , CompareMethod.Binary)
        Dim X9L As Short = UBound(X9)
        Dim X9Ct As Short = 0

        If X9.Length > 2 Then
            X9(0) = ""
            ReDim Preserve X9(X9.Length - 2)
            x = Join(X9, aa)
            If Left(x, Len(aa)) = aa Then x = Mid(x, Len(aa) + 1)

            If sT <> "" Then
                x = Replace(x, sT, rT)
            End If

            If pTrim = True Then x = Trim(x)

        Else
            x = ""
        End If

0:      '=======
        fnDebug("Parse Within Exit " & x & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        Return x
        '=======================

L0:     '========================================
        Ern = Err.Number
        Erd = Err.Description

        Msg = "Parse Within Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        Msg = "An Internal program has occurred " & vbCrLf & vbCrLf & Msg
        DoErrorsNoReturnStdCancel(Msg, "CRITICAL", MsgYesNoCancelStop, MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function


    ''' <summary>
    ''' Finds the first name=value field in pS whose name matches a Like pattern and returns its
    ''' value, optionally prefixed by a label, plus a suffix taken from a field some positions
    ''' later; returns "" when none matches.
    ''' </summary>
    Public Function ParseWd(ByVal pS As String,
                             ByVal pOpt As String,
                       Optional ByVal pOptDlm As String = ",",
                       Optional ByVal pOffset As Integer = 0) As String
        ParseWd = ""
        On Error GoTo L0
        WhereAT = "Parse Wd Enter "

        Dim i, dI, iM, zI As Integer
        Dim sF, rC, x, s, ss, ParseParmIN, typ, fN As String
        s = UCase(Trim(pS))
        If s = "" Then Exit Function


        If UCase(Left(pOpt, Len(ParseWdCon))) <> UCase(ParseWdCon) Then
            fnDebug("Parse Simple error - not parsesimple " & pOpt, 5, False, True, True, False, False, 100000, 10000000L)
            Exit Function
        End If

        ' Option entries, split on commas: field separator, name pattern, show-name flag, label,
        ' joiner, offset, suffix separator; "~" stands for a space in the last two and in the
        ' joiner.
        ss = Mid(pOpt, Len(ParseWdCon) + 1)
        If Left(ss, 1) <> "(" Or Right(ss, 1) <> ")" Then
            fnDebug("Parse Wd error - missing parens " & pOpt, 5, False, True, True, False, False, 100000, 10000000L)
            Exit Function
        End If

        s = Mid(ss, 2, Len(ss) - 2)

        '===============================
        sF = " "
        ParseParmIN = ""


        '==========
        Dim AR9 As String() = Split(s, ",", , CompareMethod.Binary)

        zI = UBound(AR9)
        For i = 0 To zI
            AR9(i) = Trim(AR9(i))
        Next

        Dim TF As Boolean

        ' Only a first letter of T or Y, or exactly "1", turns on the name=value form.
        If UBound(AR9) >= 2 Then TF = (UCase(Left(AR9(2), 1)) = "T" Or UCase(Left(AR9(2), 1)) = "Y" Or
                UCase(AR9(2)) = "1")
        If UBound(AR9) >= 6 Then sF = Replace(AR9(6), "~", " ")


        '======================
        typ = AR9(0)
        ' Because the option itself is split on commas, a comma cannot be written as the
        ' separator; an empty first entry stands for it.
        If typ = "" Then typ = ","


        sAR = Split(pS, typ, , CompareMethod.Binary)
        sarCnt = UBound(sAR)

        x = ""
        dI = 0

        If UBound(AR9) >= 5 Then
            dI = Val(AR9(5))
        End If

        ' At least two entries are required; with fewer, this index raises and the critical dialog
        ' is shown.
        ss = UCase(AR9(1))

        For zI = 0 To sarCnt

            ' Fields without "=" are skipped; only the first "=" splits name from value, so values
            ' may contain "=".
            i = InStr(sAR(zI), "=", CompareMethod.Binary)

            If i > 0 Then
                fN = Trim(Left(sAR(zI), i - 1))
                rC = Trim(Mid(sAR(zI), i + 1))

                ' Both sides are upper-cased, so the Like wildcards (*, ?, #) match without case.
                If UCase(fN) Like (ss) Then

                    '=============
                    If dI <> 0 Then
                        ' The offset picks a later field, e.g. 1 is the next one; its value after
                        ' "=" becomes the suffix only when that field exists and has an "=".
                        If zI + dI <= sarCnt Then
                            iM = InStr(sAR(zI + dI), "=", CompareMethod.Binary)
                            If iM > 0 Then
                                ParseParmIN = Trim(Mid(sAR(zI + dI), iM + 1))
                            End If
                        End If

                    End If
                    '=============

                    If TF = True Then
                        If UBound(AR9) >= 3 AndAlso AR9(3) <> "" Then

                            If UBound(AR9) >= 4 Then
                                ParseWd = ParseWd & AR9(3) & Replace(AR9(4), "~", " ") & rC
                            Else
                                ParseWd = ParseWd & AR9(3) & "=" & rC
                            End If
                        Else

                            If UBound(AR9) >= 4 Then
                                ParseWd = ParseWd & fN & Replace(AR9(4), "~", " ") & rC
                            Else
                                ParseWd = ParseWd & fN & "=" & rC
                            End If

                        End If

                    Else
                        ' Without the flag only the value is kept; the separator and suffix are
                        ' still appended below.
                        ParseWd = ParseWd & rC
                    End If

                    '=============
                    ParseWd = ParseWd & sF & ParseParmIN
                    '=============

                    Exit Function
                End If
            End If
        Next

        ' Reached when no field matches, so the result stays "".
        Exit Function


L0:    '========================================
        Ern = Err.Number
        Erd = Err.Description

        Msg = "Parse Wd Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        Msg = "An Internal program has occurred " & vbCrLf & vbCrLf & Msg
        DoErrorsNoReturnStdCancel(Msg, "CRITICAL", MsgYesNoCancelStop, MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function

    ''' <summary>
    ''' Reads the first line of a text file through file number 1, closing it before use, and passes
    ''' it to ParseInput with a fixed option string.
    ''' </summary>
    Public Sub TestParsePHPAr()
        Dim s, s1, x As String
        Dim isVar As Short

        s = ""
        s1 = ""
        x = ""
        isVar = -33

        '=======================
        FileOpen(1, "z:\php.txt", OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
        Try
            s = LineInput(1)
        Finally
            FileClose(1)
        End Try
        s1 = "PARSEPHPARSIMPLE(Color,2)"


        x = ParseInput(s, s1, CommonHeadingsM.pgmFSize, 0, False, "")

    End Sub

    ''' <summary>
    ''' Returns the index of the first non-empty element that matches pFind as a Like pattern
    ''' without case, -1 when pFind is blank, and 0 when nothing matches.
    ''' </summary>
    Public Function PHPArraySimpleFind(ByVal pAR() As String, ByVal pFind As String) As Integer
        Dim i, t1 As Integer
        Dim rV, s, s1 As String

        i = 0
        t1 = 0
        s = ""
        s1 = ""
        rV = ""

        PHPArraySimpleFind = -1

        s = UCase(Trim(pFind))
        If s = "" Then Exit Function

        For t1 = 0 To UBound(pAR)

            s1 = UCase(pAR(t1))
            ' Empty elements are skipped, so a pattern such as "*" cannot match them.
            If s1 = "" Then Continue For

            If s1 Like (s) Then
                Return t1
            End If
        Next

        PHPArraySimpleFind = 0

    End Function

End Module
