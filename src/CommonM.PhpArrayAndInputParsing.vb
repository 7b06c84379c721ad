Partial Module CommonM


    ''' <summary>
    ''' Parses a serialized PHP array into a 2-D table and a flat list that holds every scalar in
    ''' reading order, so a string key is directly followed by its value; nested "a" entries are
    ''' parsed by calling this function recursively on the same two output arrays.
    ''' </summary>
    Public Function ParsePHPArray(pS As String, ByRef pOutPHPComplexAR(,) As String, ByRef pOutSimpleAR() As String,
                                  Optional ByRef pHowManyPtr As Short = -1) As Boolean
        ' pHowManyPtr: row offset passed by a recursive call (-1 if not a recursive call)
        Static nestingSw As Int32
        Dim k As Int32 = 0
        Dim col As Int32 = 0
        Dim p As String = ""
        Dim j2 As String = ""
        Dim x As String = ""
        Dim endPos As Int64
        Dim j1 As Int64
        Dim howMany As Int32
        Dim mc As String = ""
        Dim frag As String = ""
        Dim n As Int32 = 0
        Dim rowBase As Int32 = 0
        Dim colNdx As Int32 = 0
        Dim j4 As Int32 = 0
        ' Static write position in the flat list, shared across recursive calls so nested values
        ' are appended after the outer ones instead of overwriting them.
        Static imgBaseNdx As Int32 = 0
        Dim tempCnt As Int32

        ' this form:     :a:4:{s:16:"pro_meta_inquiry";s:14:"a:1:{i:0:i:25;}";s:9:"inquiries";s:5:"19367";...}

        On Error GoTo ErrorR
        j4 = 1
        p = pS
        ' A recursive call passes its loop index, which becomes the row offset into the 2-D table.
        If pHowManyPtr > -1 Then
            rowBase = pHowManyPtr
        End If

        ' A depth of zero or less marks a top-level call, so the outputs are reallocated to (2,60)
        ' and 30 items; failures set the depth to -3 so the next call starts fresh.
        If nestingSw <= 0 Then  ' first time
            nestingSw = 0
            imgBaseNdx = 0
            ReDim pOutPHPComplexAR(2, 60)
            ReDim pOutSimpleAR(30)
        Else
            ' A nested call grows the flat list by 20 slots once the write position is within 5 of
            ' its end, keeping the existing values.
            If (imgBaseNdx + 5) >= UBound(pOutSimpleAR) Then
                ReDim Preserve pOutSimpleAR(imgBaseNdx + 20)
            End If

        End If
        nestingSw = nestingSw + 1
        ' The input must have ":" as its second character. For "a:2:{i:0;...}", k is 4, howMany is
        ' 2, and j4 becomes 6, the first character after "{".
        If Mid(p, j4 + 1, 1) <> ":" Then
            nestingSw = -3
            Return False
        End If
        k = InStr(j4 + 2, p, ":")
        j2 = Mid(p, j4 + 2, k - j4 - 2)
        howMany = Val(j2)
        j4 = k + 2

        For n = 0 To howMany - 1
            ' Each pass reads the type letter at j4 and moves j4 past that token; the loop stops
            ' once j4 reaches the last character, where the closing brace sits.
            Do While (Not ((j4 = 0) Or (j4 >= Len(p))))
                mc = Mid$(p, j4, 1)

                Select Case mc
                    Case "a"
                        colNdx = 1
                        ' A nested array is found by counting braces from the character after "{"
                        ' until the count returns to zero; endPos is left one position before the
                        ' matching "}".
                        k = InStr(j4 + 2, p, ":")
                        j1 = j4
                        If Mid(p, k + 1, 1) = "{" Then
                            tempCnt = 1
                            For k = k + 2 To Len(p)
                                If Mid(p, k, 1) = "{" Then
                                    tempCnt = tempCnt + 1
                                Else
                                    If Mid(p, k, 1) = "}" Then
                                        tempCnt = tempCnt - 1
                                        If tempCnt = 0 Then
                                            Exit For
                                        End If
                                    End If
                                End If
                            Next
                            endPos = k - 1
                            ' An unbalanced brace count fails the whole parse and resets the depth
                            ' so the next call reinitializes.
                            If tempCnt <> 0 Then
                                nestingSw = -3
                                Return False
                            End If
                        End If
                        ' The fragment runs from the "a" through the matching closing brace, so
                        ' the recursive call sees a complete "a:n:{...}" string.
                        frag = Mid(p, j1, endPos - j1 + 2)

                        If ParsePHPArray(frag, pOutPHPComplexAR, pOutSimpleAR, n) = False Then
                            nestingSw = -3
                            Return False
                        End If

                        ' Parsing resumes at the character after the nested array's closing brace.
                        j4 = endPos + 2
                        k = k

                    ' Handles s:len:"text". The value is taken using the declared length, read
                    ' into col, and surrounding quotes are removed, so s:5:"19367"; yields 19367.
                    Case "s"
                        j4 = j4 + 2
                        k = InStr(j4, p, ":")
                        If k = 0 Then
                            nestingSw = -3
                            Return False
                        End If
                        j2 = Mid(p, j4, k - j4)
                        col = Val(j2)
                        j4 = k + 1
                        k = j4 + col + 2
                        ' The declared length counts bytes; where it does not end at the closing
                        ' quote and ";" (multi-byte characters), the value runs to the next quote
                        ' and ";".
                        If Mid(p, k - 1, 2) <> """;" Then
                            k = InStr(j4 + 1, p, """;")
                            If k = 0 Then
                                nestingSw = -3
                                Return False
                            End If
                            k = k + 1
                        End If
                        x = Mid(p, j4, k - j4)
                        If (Right$(x, 1) = """") And (Left$(x, 1) = """") Then  ' strip off these double quotes
                            x = Mid(x, 2, Len(x) - 2)
                        End If
                        j4 = k + 1
                        If colNdx > UBound(pOutPHPComplexAR, 2) Then ReDim Preserve pOutPHPComplexAR(UBound(pOutPHPComplexAR, 1), colNdx + 20)
                        pOutPHPComplexAR(rowBase + n, colNdx) = x
                        If imgBaseNdx > UBound(pOutSimpleAR) Then ReDim Preserve pOutSimpleAR(imgBaseNdx + 20)
                        pOutSimpleAR(imgBaseNdx) = x
                        imgBaseNdx = imgBaseNdx + 1
                        colNdx = colNdx + 1

                    ' Integer and double tokens such as i:25; are stored as their text, "25"; a
                    ' missing ";" fails the parse.
                    Case "i", "d"
                        j4 = j4 + 2
                        k = InStr(j4, p, ";")
                        If k = 0 Then
                            nestingSw = -3
                            Return False
                        End If
                        x = Mid(p, j4, k - j4)
                        If colNdx > UBound(pOutPHPComplexAR, 2) Then ReDim Preserve pOutPHPComplexAR(UBound(pOutPHPComplexAR, 1), colNdx + 20)
                        pOutPHPComplexAR(rowBase + n, colNdx) = x
                        If imgBaseNdx > UBound(pOutSimpleAR) Then ReDim Preserve pOutSimpleAR(imgBaseNdx + 20)
                        pOutSimpleAR(imgBaseNdx) = x
                        imgBaseNdx = imgBaseNdx + 1
                        j4 = k + 1
                        colNdx = colNdx + 1

                    Case Else
                        j4 = j4 + 1
                End Select
            Loop
        Next
        ' Leaving a level lowers the depth, clamped at zero so the next top-level call
        ' reinitializes the outputs.
        nestingSw = nestingSw - 1
        If nestingSw < 0 Then
            nestingSw = 0
        End If

        Return True   ' true success
' Records the error and shows a yes/no prompt through DoErrorsNoReturn, then reports failure.
ErrorR:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Parse Php Array err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, MsgYesNo, MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        nestingSw = -3
        Return False   ' no success
    End Function

    ''' <summary>
    ''' Chooses a parser from an option string and returns the extracted value. The option comes
    ''' from GetOptIfThere when pNdx is 0 or more (the default -22 means unused), otherwise from
    ''' pOpts.
    ''' </summary>
    Public Function ParseInput(ByVal pS As String, Optional pOpts As String = "",
                Optional pNdx As Integer = -22, Optional pOffset As Integer = 0,
                Optional pBlankIfNotThere As Boolean = False, Optional ByRef pOutReason As String = "") As String
        Dim x As String = ""
        Dim enclosedVal As String = pS
        Dim tempValue As String = ""

        enclosedVal = Trim(pS)
        x = Trim(pS)
        If x = "" Then
            Return ""
        End If

        If pNdx > -1 Then
            tempValue = GetOptIfThere(pNdx)
        Else
            If pOpts <> "" Then tempValue = pOpts
        End If

        ' With no option, the trimmed input is returned, or "" when pBlankIfNotThere is set.
        If tempValue = "" Then
            If pBlankIfNotThere Then
                Return ""
            End If
            Return enclosedVal
        End If

        ' ParseSimple's prefix "Parse" is also the start of every other prefix, so it is tested
        ' last. If it were tested earlier, options such as ParseMulti(...) would be sent to
        ' ParseSimple. If no prefix matches, the trimmed input is returned.
        If UCase(Left(tempValue, Len(ParseMultiCon))) = UCase(ParseMultiCon) Then
            ' ParseMulti receives pOpts and pNdx instead of the option already resolved here, and
            ' it looks the option up again itself.
            enclosedVal = ParseMulti(pS, pOpts, pNdx, True, pOffset, pBlankIfNotThere)
        Else
            If UCase(Left(tempValue, Len(ParseWdCon))) = UCase(ParseWdCon) Then
                enclosedVal = ParseWd(pS, tempValue, ",", pOffset) ' funct, opts, Dlm, offset
            ElseIf UCase(Left(tempValue, Len(PHParSimpleCon))) = PHParSimpleCon Then
                enclosedVal = ParsePHPARSimpleFun(pS, tempValue, -22, True, pOffset, pBlankIfNotThere)
            ElseIf UCase(Left(tempValue, Len(ParseInMiddleCon))) = UCase(ParseInMiddleCon) Then
                enclosedVal = ParseInMiddle(pS, tempValue, ",", False, False, "", "", False, "")
            ElseIf UCase(Left(tempValue, Len(ParseSimpleCon))) = UCase(ParseSimpleCon) Then
                enclosedVal = ParseSimple(pS, tempValue, pOffset, True, "")
            End If
        End If

        Return enclosedVal
    End Function


    ''' <summary>
    ''' Handles an option of the form PARSEPHPARSIMPLE(key,offset). It parses pS as a PHP array and
    ''' returns the flat-list entry that lies offset places after the position PHPArraySimpleFind
    ''' reports for key.
    ''' </summary>
    Public Function ParsePHPARSimpleFun(pS As String, Optional pOpts As String = "",
             Optional pNdx As Integer = -22, Optional pTrim As Boolean = True,
                    Optional pOffset As Integer = 0, Optional pBlankIfNotThere As Boolean = False) As String
        Dim phpAR(,) As String
        Dim simpleAR() As String
        Dim s As String
        Dim e As Integer
        Dim e2 As Integer
        Dim OffsetInAR As Short
        Dim SearchKey As String
        Dim findKey As String


        s = pS
        On Error GoTo ErrorR

        ' Every early exit returns s, which is the input unchanged unless pBlankIfNotThere is set,
        ' in which case it is "".
        If pBlankIfNotThere Then s = "" 'if nothing found blank

        e = InStr(pOpts, "(")
        If e = 0 Then
            Msg = "Parse PHP AR Simple No open Paren " & pOpts
            fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
            Return s
        End If
        ' The closing paren is searched for from the open paren onward, and the text between them
        ' is the parameter list.
        e2 = InStr(e, pOpts, ")")
        If e2 = 0 Then
            Msg = "Parse PHP AR Simple No Closing Paren " & pOpts
            fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
            Return s
        End If
        SearchKey = Mid(pOpts, e + 1, e2 - e - 1)
        If SearchKey = "" Then
            Msg = "Parse PHP AR Simple No Parse Parms "
            fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
            Return s
        End If

        sAR = Split(SearchKey, ",")
        sarCnt = UBound(sAR)
        ' sarCnt is the UBound, so this requires at least one comma, meaning a key and an offset.
        If sarCnt < 1 Then
            Msg = "Parse PHP AR Simple parse parms < 1 "
            fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
            Return s
        End If
        findKey = sAR(0)
        OffsetInAR = Val(sAR(1))
        ' The offset must be 1 or more, where 1 means the entry right after the key, which is
        ' normally the key's value.
        If OffsetInAR <= 0 Then
            Msg = "Parse PHP AR Simple No Offset cannot be zero or negative " & findKey
            fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
            Return s
        End If

        ' Both arrays are passed unallocated, and ParsePHPArray sizes them on its top-level call.
        If ParsePHPArray(pS, phpAR, simpleAR) Then
            If phpAR Is Nothing Then
                Msg = "Parse PHP AR Simple No PHP AP is nothing " & findKey
                fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
                Return s
            End If
            ' An offset beyond the flat list's last index is rejected before any lookup.
            If OffsetInAR > UBound(simpleAR) Then
                Msg = "Parse PHP AR Simple No PHP Offset > size " & findKey & "/" & UBound(simpleAR)
                fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
                Return s
            End If

            If simpleAR Is Nothing Then
                Msg = "Parse PHP AR Simple No is nothing " & pS
                fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
                Return s
            End If
            e = PHPArraySimpleFind(simpleAR, findKey)
            ' Only a result above zero counts as found. For example, with e = 2 and offset 1 for
            ' the list {"pro_meta_inquiry", "...", "inquiries", "19367"}, the result is "19367".
            If e > 0 Then
                SearchKey = simpleAR(e + 1)
                s = simpleAR(e + OffsetInAR)
            Else
                If pBlankIfNotThere Then s = ""
            End If

        Else

            Msg = "Parse PHP AR Simple Parse PHP Array failed " & findKey
            fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
            Return s
        End If

        Return s
' Unlike the early exits, the handler always returns the original input, whatever pBlankIfNotThere
' says.
ErrorR:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Parse PHP AR Simple Parse PHP Array Err=" & Ern & " " & Erd & " " & WhereAT
        If MyTesting Then Stop : Resume
        If MyTesting Then Stop : Resume
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
        Return pS

    End Function


    ''' <summary>
    ''' Handles an option of the form ParseMulti(brk,nth,a,b). The input is split on brk, and the
    ''' nth piece (counting from 1) is passed to ParseSimple with "Parse(a,b)". For example, "x|y|z"
    ''' with ParseMulti(|,2,K,V) passes "y".
    ''' </summary>
    Public Function ParseMulti(pS As String, Optional pOpts As String = "",
                Optional pNdx As Integer = -22, Optional pTrim As Boolean = True,
                Optional pOffset As Integer = 0, Optional pBlankIfNotThere As Boolean = False) As String

        Dim t As String
        Dim k As Integer
        Dim mc As String
        Dim xar() As String
        Dim lcBrk As String
        Dim workOnAR() As String
        Dim inPR As String
        Dim nthResolved As Integer
        Dim justSearchString As String
        Dim rn As String

        On Error GoTo ErrorR
        WhereAT = "Parse Multi Enter "
        ParseMulti = pS

        t = Trim(pS)
        If t = "" Then
            Exit Function
        End If

        If pNdx > -1 Then
            mc = GetOptIfThere(pNdx)
        Else
            If pOpts <> "" Then
                mc = pOpts
            End If
        End If

        ' With no option, the input is returned unchanged, or "" when pBlankIfNotThere is set.
        If mc = "" Then
            If pBlankIfNotThere Then
                ParseMulti = ""
            End If
            Exit Function
        End If

        ' Once an option exists, any later failed check returns "".
        ParseMulti = ""       ' init

        ' Mid from position 12 skips the 11 characters of "ParseMulti(", and the next line removes
        ' the final ")".
        k = Len(ParseMultiCon) + 2
        t = Mid$(mc, k)        ' drop off FUNCTION(     pointer past 
        t = Left(t, Len(t) - 1)    ' drop off last paren )

        WhereAT = "Parse Multi MIDDLE "

        ' All spaces are removed from the option before it is split, so neither the break string
        ' nor the search terms can contain a space.
        t = Replace(t, " ", "")
        workOnAR = Split(t, ",")
        k = UBound(workOnAR)
        ' At least four parameters are required, because k is the UBound of the split option.
        If k < 3 Then Exit Function
        lcBrk = workOnAR(0)
        nthResolved = Val(workOnAR(1))
        If nthResolved < 1 Then Exit Function
        nthResolved = nthResolved - 1
        justSearchString = workOnAR(2) & "," & workOnAR(3)
        inPR = pS

        xar = Split(pS, lcBrk)
        nthResolved = UBound(xar)

        inPR = "Parse(" & justSearchString & ")"
        ' nth is recomputed from the option, converting the 1-based piece number into a 0-based
        ' index into xar.
        nthResolved = Val(workOnAR(1)) - 1

        If nthResolved > UBound(xar) Then Exit Function

        rn = xar(nthResolved)
        WhereAT = "Parse Multi Do Parse Simple "
        rn = ParseSimple(rn, inPR, pOffset, True, "")
        WhereAT = "Parse Multi Do Parse Simple Return " & rn

        ' Trimming is the default and can be turned off with pTrim = False.
        If pTrim Then      ' default is to trim it
            rn = Trim(rn)
        End If

        ParseMulti = rn
        k = k
        Exit Function

' Errors are logged along with the record number. The return value is then whatever ParseMulti
' held at the time: the input if the error came before the "" initialization, otherwise "".
ErrorR:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Parse Simple Multi Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        Msg = "An Internal program has occurred " & vbCrLf & vbCrLf & Msg _
        & vbCrLf & "Rec#=" & InCntWorkingOn

        WriteLog(Msg, False, "", "", "", "", "", "")
    End Function


    ''' <summary>
    ''' Handles an option of the form ParseWd(dlm,pattern,useName,label,sep,nth,pad). It splits the
    ''' input on dlm and finds the first name=value piece whose upper-cased name matches the
    ''' upper-cased pattern with Like, so matching ignores case and allows * and ?.
    ''' </summary>
    Public Function ParseWdNew(ByVal pS As String, ByVal pOpt As String,
        Optional ByRef pOptDlm As String = ",", Optional ByVal pOffset As Short = 0,
        Optional ByVal pTrim As Boolean = False) As String
        Dim ar() As String
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim k As Integer = 0
        Dim x As String = ""
        Dim y As String = ""
        Dim tName As String = ""
        Dim out As String = ""
        Dim rtn As String = ""
        Dim dlm As String
        Dim tempValue As String
        Dim ts0 As String
        Dim s2 As String
        Dim isTrue As Boolean
        Dim xx As String
        Dim nthIsOffset As Short

        On Error GoTo ErrorR
        WhereAT = "Parse Wd Enter "
        x = UCase(Trim(pS))

        If x = "" Then Return ""

        If UCase(Left(pOpt, Len(ParseWdCon))) <> UCase(ParseWdCon) Then
            fnDebug("Parse Simple error - not parsesimple " & pOpt, 5, False, True, True, False, False, 100000, 10000000)
            Return ""
        End If

        xx = Mid(pOpt, Len(ParseWdCon) + 1)
        If Left(xx, 1) <> "(" Or Right(xx, 1) <> ")" Then
            fnDebug("Parse Wd error - missing parens " & pOpt, 5, False, True, True, False, False, 100000, 10000000)
            Return ""
        End If
        ' The first and last characters are removed, on the assumption that they are the parens.
        x = Mid(xx, 2, Len(xx) - 2)
        ts0 = " "

        s2 = ""

        ar = Split(x, ",")

        i = UBound(ar)

        For j = 0 To i
            ar(j) = Trim(ar(j))
        Next

        If UBound(ar) >= 2 Then
            ' The third parameter counts as true when it begins with T or Y or equals 1; when
            ' true, a label is placed before the value.
            isTrue = UCase(Left(ar(2), 1)) = "T" Or UCase(Left(ar(2), 1)) = "Y" Or UCase(ar(2)) = "1"
        End If

        ' The seventh parameter is padding placed between the value and the offset value, with ~
        ' standing for a space; it defaults to one space.
        If UBound(ar) >= 6 Then
            ts0 = Replace(ar(6), "~", " ")   ' this character substutue for lead or trailing spaces
        End If

        dlm = ar(0)
        If dlm = "" Then dlm = ","
        sAR = Split(pS, dlm)
        sarCnt = UBound(sAR)


        out = ""
        nthIsOffset = 0
        ' A nonzero sixth parameter also takes the value of the piece that many positions after
        ' the match. For example, with "A=1,B=2,C=3", pattern A and offset 2, s2 is "3".
        If UBound(ar) >= 5 Then nthIsOffset = Val(ar(5))  ' if there is another PXRENXXX= then use this one
        tempValue = UCase(ar(1))      ' the first value is the text to look for
        For i = 0 To sarCnt
            j = InStr(sAR(i), "=")
            If j > 0 Then
                tName = Trim(Left(sAR(i), j - 1))
                y = Trim(Mid(sAR(i), j + 1))
                If UCase(tName) Like tempValue Then

                    If nthIsOffset Then    ' is default nthOffset = 0 means first occurance if not = 0 then this is an ofset
                        If (i + nthIsOffset) <= sarCnt Then
                            k = InStr(sAR(i + nthIsOffset), "=")   ' then try to find this field 2 up
                            If k > 0 Then
                                s2 = Trim(Mid(sAR(i + nthIsOffset), k + 1))
                            End If
                        End If
                    End If

                    ' With label "Count" and sep ":~", the value 5 becomes "Count: 5". Without a
                    ' label, the matched field name is used; without a sep, "=" is used.
                    If isTrue Then   ' if this is true then use the frstparam = to what they want, else return value
                        If UBound(ar) >= 3 AndAlso ar(3) <> "" Then
                            If UBound(ar) >= 4 Then     ' number of parse identifiers (a`=b>) if > 3 then it has other than =
                                out = out & ar(3) & Replace(ar(4), "~", " ") & y  ' Yyy`aa`bbb
                            Else
                                out = out & ar(3) & "=" & y  ' Aa`B`Yyy
                            End If

                        Else
                            If UBound(ar) >= 4 Then
                                out = out & tName & Replace(ar(4), "~", " ") & y
                            Else
                                out = out & tName & "=" & y  ' Aa`B`Yyy
                            End If
                        End If

                    Else
                        out = out & y

                    End If
                    ' With the default pad and an empty s2, the untrimmed result ends in a space,
                    ' for example "Count: 5 ".
                    If pTrim Then
                        rtn = Trim(out & ts0 & s2)
                    Else
                        rtn = out & ts0 & s2
                    End If
                    ' Only the first matching piece is used.
                    Exit For
                End If
            End If
        Next
        Return rtn
' Shows a yes/no/cancel prompt through DoErrorsNoReturnStdCancel. The function then ends without
' assigning a result, so it returns Nothing.
ErrorR:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Parse Wd Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        Msg = "An Internal program has occurred " & vbCrLf & vbCrLf & Msg
        DoErrorsNoReturnStdCancel(Msg, "CRITICAL", MsgYesNoCancelStop, MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function


End Module
