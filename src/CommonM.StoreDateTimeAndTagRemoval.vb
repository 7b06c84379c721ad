Imports System.Data.SqlClient
Imports System.Net.Http
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.FileIO
Imports Newtonsoft.Json.Linq

Imports System.Web

Imports System.Linq
Imports System.Management

Partial Module CommonM

    Public Const Colon As String = ":"
    ''' <summary>
    ''' These tokens, and any other text in the chosen format string, are matched by the Select Case
    ''' in ConvertToStoreDateTime.
    ''' </summary>
    Public Const DateFormatUUTCCon As String = "UUTC"
    Public Const DateFormatYYYYmmDD As String = "YYYYmmDD"
    Public Const DateFormatDBF As String = "DBF"
    Public Const DateFormatVar As String = "VAR"
    Public Const DateFormatYYYYmmDDTime As String = "YYYYmmDDTime"
    Public Const DateFormatYYYYmmDDTimeT As String = "YYYYmmDDTimeT"

    ' Message Boxes

    ''' <summary>
    ''' Picks a format in this order: pForceFormat, then the pgmfDBDateTime option, then the
    ''' pgmFTrnsDate option. The CartProfile "Miva5" then overrides all of them with UUTC. A still
    ''' blank format falls back to pDefaultFormat, and then to VAR for StoreFront.
    ''' </summary>
    Public Function ConvertToStoreDateTime(ByVal pDt As String, Optional ByVal pForceFormat As String = "", Optional ByVal pDefaultFormat As String = "", Optional ByVal pDoDate As Boolean = True) As String

        Const WhereAmI As String = "Convert TO Store DateTime"

        On Error GoTo PROC_ERR

        Dim Df As String

        Dim D1 As String
        Dim FromStr As String
        Dim ToStr As String
        Dim DateSet As Date
        Dim ErrNum As Integer


        ' The input is the default result, so every early Exit Function returns pDt unchanged.
        ' This includes the paths taken after a non-date has been reported.
        ConvertToStoreDateTime = pDt

        FromStr = pForceFormat
        '1) force format


        '2) 
        If FromStr = "" Then
            Df = GetOptIfThere(pgmfDBDateTime)
            If Df = "" Then
                Df = GetOptIfThere(pgmFTrnsDate)
            End If
            FromStr = Df
        End If

        ' This check runs after the forced format is applied, so a Miva5 profile ignores
        ' pForceFormat as well.
        Select Case CartProfile
            Case "Miva5"
                FromStr = DateFormatUUTCCon

            Case Else
        End Select

        '3)
        If FromStr = "" Then
            FromStr = pDefaultFormat
        End If


        If FromStr = "" Then
            If CartProfile = "StoreFront" Then
                FromStr = DateFormatVar    '   ' Convert (smalldatetime, '6/28/2018')    '   
            End If
        End If


        ' A leading double quote marks a user pattern. The quotes are stripped and the rest goes
        ' straight to Format, bypassing the named tokens.
        If Left(FromStr, 1) = """" Then
            'Format Format by invoking format function w/ pDt as arg
            FromStr = Replace(FromStr, """", "")
            If IsDate(pDt) Then
                ConvertToStoreDateTime = Format(CDate(pDt), FromStr)
            Else
                ConvertToStoreDateTime = pDt
            End If
            Exit Function


        End If ' Convert userdef format quoted
        '4) BC comes in in what it has in the ini (currently) Set to interface date so do this .
        Select Case (FromStr)
            ' No format was found anywhere, so pDt is returned as given.
            Case ""

            Case DateFormatYYYYmmDD
                ' With pDoDate False, the date tokens return pDt untouched.
                If Not pDoDate Then
                    Exit Function
                End If
                '   ' dt format 1 - YYYYmmDD  w/o Time
                If IsDate(pDt) Then
                    ConvertToStoreDateTime = YYYYmmDD(CDate(pDt), False)
                Else
                    Msg = "The date field is not a date for YYYYmmDD conversion" & CStr(pDt)
                    ' The user is shown a cancelable error. The function then returns the original
                    ' pDt rather than an empty string.
                    Call DoErrorsNoReturnStdCancel(Msg, "ERROR", MsgYesNoCancelStop, MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    Exit Function
                End If


            Case DateFormatYYYYmmDDTime
                If Not pDoDate Then
                    Exit Function
                End If
                If IsDate(pDt) Then
                    ConvertToStoreDateTime = YYYYmmDDTime(CDate(pDt), False, " ")
                Else
                    Msg = "The date field is not a date for YYYYmmDD Time conversion" & CStr(pDt)
                    Call DoErrorsNoReturnStdCancel(Msg, "ERROR", MsgYesNoCancelStop, MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    Exit Function
                End If

            '2019-02-08
            Case DateFormatYYYYmmDDTimeT
                If Not pDoDate Then
                    Exit Function
                End If
                If IsDate(pDt) Then
                    ConvertToStoreDateTime = YYYYmmDDTime(CDate(pDt), False, "T")
                Else
                    Msg = "The date field is not a date for YYYYmmDD Time conversion" & CStr(pDt)
                    Call DoErrorsNoReturnStdCancel(Msg, "ERROR", MsgYesNoCancelStop, MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    Exit Function
                End If


            ' Result is whole seconds since midnight 1/1/1970, as counted by ConvertToUTC,
            ' returned as text.
            Case DateFormatUUTCCon

                If Not pDoDate Then
                    Exit Function
                End If


                If IsDate(pDt) Then
                    ConvertToStoreDateTime = CStr(ConvertToUTC(CStr(pDt)))
                Else
                    Msg = "The date field is not a date for UTC conversion pDT=" & CStr(pDt)
                    Call DoErrorsNoReturnStdCancel(Msg, "ERROR", MsgYesNoCancelStop, MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    Exit Function
                End If

            ' VAR builds SQL text rather than a formatted date. With pDt "6/28/2018" and pDoDate
            ' True the result is " Convert (smalldatetime, '6/28/2018') ".
            Case DateFormatVar

                If Not pDoDate Then

                    ' With pDoDate False, no quotes are added, so pDt must already be a valid SQL
                    ' expression.
                    ConvertToStoreDateTime = "Convert (smalldatetime, " & pDt & ") "

                    Exit Function
                End If

                '0 = verbatim
                ' Convert (smalldatetime, '6/28/2018')
                If IsDate(pDt) Then
                    ConvertToStoreDateTime = " Convert (smalldatetime, '" & pDt & "') "
                Else
                    Msg = "The date field is not a date for UTC conversion pDT=" & CStr(pDt)
                    Call DoErrorsNoReturnStdCancel(Msg, "ERROR", MsgYesNoCancelStop, MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    Exit Function
                End If


            ' DBF does not check pDoDate. It always converts a valid date.
            Case DateFormatDBF '8

                If (IsDate(pDt)) Then
                    DateSet = CDate(pDt)
                    ConvertToStoreDateTime = GetDateTimeDBFormat(DateSet, Date.MinValue, "T")
                Else
                    Msg = "The date field is not a date for DB Date conversion pDT=" & CStr(pDt)
                    Call DoErrorsNoReturnStdCancel(Msg, "ERROR", MsgYesNoCancelStop, MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                End If

            ' Any other text is used as a Format pattern with its quotes removed. A value that is
            ' not a date passes through unchanged.
            Case Else
                D1 = Replace(FromStr, """", "")
                If IsDate(pDt) Then
                    DateSet = CDate(pDt)
                    ErrNum = 0
                    ConvertToStoreDateTime = Format(DateSet, D1)
                    ErrNum = 0
                Else
                    ConvertToStoreDateTime = pDt
                End If
                ErrNum = 0
        End Select

        Exit Function


' Only a runtime error yields an empty string. Every other failure path returns pDt.
PROC_ERR:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Convert To Interface Date Time Err=" & CStr(Ern) & " " & Erd & " " & WhereAT
        If MyTesting Then
            Debugger.Break()
            ' Resume
        End If
        Call DoErrorsNoReturn(Msg, "CRITICAL" & Msg, MsgYesNo, MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
        ConvertToStoreDateTime = ""

    End Function 'Convert To Store DateTime

    ''' <summary>
    ''' Counts seconds from 1/1/1970 00:00 to pDate, both read as local times with no zone shift.
    ''' For example, "1/2/1970 00:00" gives 86400. A value that is not a date returns -3. There is
    ''' no handler, so any error reaches the caller's handler.
    ''' </summary>
    Public Function ConvertToUTC(ByVal pDate As String) As Integer

        'the number of seconds since 1/1/1970 converted to Universal & timezone
        ' /* 
        ' * DATE_TO_UTC
        ' * returns utc seconds represending a date/time
        ' *
        ' * @param (str) $date: the mysql date/time
        ' * @param (int) $tz_offset: offset from GMT value
        ' * @param (bool) $use_gmt_tz: place holder for future method
        ' * @return (int) UNIX timestamp


        Dim TimeZoneStr As String
        Dim TimeZoneOffset As String
        ConvertToUTC = -3
        TimeZoneStr = ""
        TimeZoneOffset = ""
        If Not (IsDate(pDate)) Then
            Exit Function
        End If
        ConvertToUTC = DateDiff(DateInterval.Second, CDate(CStr("01/01/1970 00:00")), CDate(CStr(pDate)))

    End Function

    ''' <summary>
    ''' Cleans text in a fixed order: line-break tags, paragraph tags, special characters, hex
    ''' controls, named entities, leftover entity runs, the caller's table, then remaining tags.
    ''' Named entities must be mapped before RemoveAmpColon, which would otherwise delete them.
    ''' Anything the table inserts inside angle brackets is stripped afterwards.
    ''' </summary>
    Public Function RemoveTags(ByVal pS As String, Optional ByVal pReplaceBr As Boolean = True,
          Optional ByVal pReplacePwithNL As Boolean = True, Optional ByVal pRepTableAR As String(,) = Nothing,
          Optional ByVal pRepSpec As Boolean = True, Optional ByVal pReplaceHex As Boolean = True,
          Optional ByVal pRepAmps As Boolean = True) As String

        Const FormName As String = "Remove tags"

        On Error GoTo PROC_ERR

        Dim i As Integer
        Dim NumLI As Integer
        Dim J As Integer
        Dim I1 As Integer
        Dim Z As Integer
        Dim L1 As Integer
        Dim a As String
        Dim a1 As String
        Dim z1 As String
        Dim Rest1 As String
        Dim Rest2 As String
        Dim st_Renamed As String

        Dim Rest3 As String
        Dim Rest4 As String
        Dim B1 As String
        Dim C2 As String
        Dim C3 As String
        Dim D1 As String
        '
        Dim L2 As Integer

        ' Set first so the error handler returns the untouched input.
        RemoveTags = pS

        st_Renamed = UCase(pS) ' one case for sensing

        Rest1 = pS

        If pReplaceBr Then
            ' Only these exact spellings become newlines. Variants such as "<Br>" or "<br/>" are
            ' later removed by the tag loop with no newline.
            Rest1 = Replace(Replace(Replace(Rest1, "<BR>", NL), "<br>", NL), "<br />", NL)
        End If

        If pReplacePwithNL Then
            ' An opening paragraph becomes a newline, while closing and self-closed ones become a
            ' space.
            Rest1 = Replace(Replace(Replace(Replace(Rest1, "<P>", NL), "<p>", NL), "</p>", " "), "<p />", " ")
        End If

        If pRepSpec Then
            ' Passing "™" as the question-mark replacement means every "?" in the text becomes
            ' "™".
            Rest1 = SpecCharConvert(Rest1, "A", False, "™", False)
        End If

        If pReplaceHex Then
            Rest1 = ReplaceHexCtls(Rest1)
        End If

        If pRepAmps Then
            Rest1 = Replace(Replace(Rest1, "&quot;", "'"), "&nbsp;", " ")
            Rest1 = Replace(Replace(Rest1, "&copy;", " "), "&reg;", " ")
            Rest1 = Replace(Rest1, "&bull;", " ")
            Rest1 = Replace(Replace(Replace(Rest1, "&rdquo;", "'"), "&ldquo;", "'"), "&rsquo;", "'")
            ' &frac13; becomes a plain space, unlike the other fractions, which map to the Char
            ' fields.
            Rest1 = Replace(Replace(Replace(Replace(Replace(Rest1, "&frac34;", Char34), "&frac14;", Char14), "&frac12;", Char12), "&frac13;", " "), "&frac23;", Char23)
            J = 1
            ' Removes any "&...;" run under 9 characters with no space in it. For example,
            ' "&hellip;" spans 7 positions from & to ;, so it is deleted.
            Rest1 = RemoveAmpColon(Rest1, 9)    '   find all the ampersand colon sets - 1 & 9 char
        End If

        ' The table is two-dimensional. Column 0 holds the search text and column 1 the
        ' replacement. UBound reads the first dimension, guarded so a bad array skips the table.
        If IsArray(pRepTableAR) And pRepTableAR IsNot Nothing Then
            'Returns the Highest element subscript (Greatest value)   NumLI
            On Error Resume Next
            NumLI = UBound(pRepTableAR)
            Ern = Err.Number
            Erd = Err.Description
            On Error GoTo PROC_ERR
            If Ern = 0 Then
                For J = 0 To UBound(pRepTableAR)
                    Rest1 = Replace(Rest1, pRepTableAR(J, 0), pRepTableAR(J, 1))
                Next
            End If
        End If

        ' L1 starts as the text length, so empty or one-character text never enters the loop.
        I1 = 1
        L1 = Len(Rest1)

        ' Each pass deletes from the first "<" through the next ">". For example, "a<b>c" becomes
        ' "ac". The loop stops when no "<" remains, or when a "<" has no later ">" (L1 becomes 0).
        ' A stray "<" that is followed later by a tag swallows all text up to that tag's ">".
        Do While Not (I1 = 0 Or I1 >= L1)
            I1 = InStr(Rest1, "<")
            If I1 > 0 Then
                L1 = InStr(I1, Rest1, ">")
                If L1 > 0 Then 'FoundAny

                    Rest2 = Left(Rest1, I1 - 1) & Mid(Rest1, L1 + 1)
                    Rest1 = Rest2
                End If
            End If 'Start of Bracket
        Loop    'find <>

        RemoveTags = Rest1

        Exit Function

' Errors are reported and the original pS is returned.
PROC_ERR:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Remove" + " tags Err=" & CStr(Ern) + " " & Erd + " " + WhereAT
        If MyTesting Then
            Debugger.Break()
            ' Resume
        End If
        Call DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, MsgYesNo, MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function

    ''' <summary>
    ''' Scans left to right for "&amp;". When the matching ";" is fewer than pLen positions away and
    ''' no space lies between, the run is cut out. Scanning then resumes at the same spot, because
    ''' the text has shifted.
    ''' </summary>
    Public Function RemoveAmpColon(ByVal pS As String, Optional ByVal pLen As Short = 9) As String

        Const FormName As String = "Remove Amp Colon"

        On Error GoTo PROC_ERR

        Dim i As Integer
        Dim i1 As Integer
        Dim LI As Integer
        Dim Z As Integer

        Dim rest As String
        Dim Rest2 As String


        Dim c As String
        Dim L1 As Integer

        RemoveAmpColon = pS

        rest = pS
        i = 1

        ' Z caps the work at 30000 passes, so odd input cannot spin forever.
        Do While Not (i <= 0 Or i > Len(rest) Or Z > 30000)
            Z = Z + 1
            i = InStr(i, rest, "&")
            If i > 0 Then
                i1 = InStr(i, rest, ";")
                If i1 > 0 Then
                    LI = i1 - i
                    If LI < pLen Then
                        ' "Tom & Jerry; x" keeps its text because the span from & to ; contains a
                        ' space. The scan just steps one character past the &.
                        If InStr(Mid(rest, i, LI), " ") = 0 Then
                            Rest2 = Left(rest, i - 1) & Mid(rest, i1 + 1)
                            rest = Rest2
                        Else
                            i = i + 1
                        End If
                    Else
                        ' The ";" is too far away, so the scan steps one character past the &.
                        i = i + 1
                    End If
                Else
                    i = i + 1
                End If
            End If
        Loop

        If Z > 30000 Then
            fnDebug("Remove Amp Colon Maxed out", 5, False, True, True, False, False, 100000, 10000000)
        End If

        RemoveAmpColon = rest

        Exit Function

' Errors go only to the debug log, and the original pS is returned unchanged.
PROC_ERR:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Remove Ampt Colon Err=" & CStr(Ern) + " " & Erd + " " + WhereAT
        If MyTesting Then
            Debugger.Break()
            ' Resume
        End If
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
        RemoveAmpColon = pS

    End Function

    ''' <summary>
    ''' Sets up the shared pair table lazily, then applies it. "A" optionally runs ReplaceSpecChars,
    ''' applies the pairs forward and replaces "?". "X" only applies the pairs in reverse. Any other
    ''' code, matched case-sensitively, returns the text with at most the hex removal. There is no
    ''' error handler, so errors reach the caller.
    ''' </summary>
    Public Function SpecCharConvert(ByRef pS As String, ByRef pConverTo As String, Optional ByRef pConvertASCIAcc As Boolean = False, Optional ByRef pConvertQ2 As String = "™", Optional ByVal pHexRemove As Boolean = False) As String

        Const WhereAmI As String = "Spec Char"

        Dim s1 As String
        Dim L1 As Short
        Dim Ndx As Short

        SpecCharConvert = pS

        s1 = pS
        If pHexRemove Then
            s1 = ReplaceHexCtls(s1)
        End If
        If SpecCharNdx > 0 Then

        ElseIf SpecCharNdx = 0 Then
            Call SpecCharHouseKeeping()
            If SpecCharNdx < 0 Then
                SpecCharNdx = -3
            End If
        Else
        End If

        Select Case pConverTo
            Case "A"
                If pConvertASCIAcc Then
                    s1 = ReplaceSpecChars(s1, False, "!", True, True, False)
                End If
                L1 = SpecCharNdx
                ' Each even Ndx up to SpecCharNdx also reads Ndx+1. For example, SpecCharNdx 3
                ' uses pairs (0,1) and (2,3). An even SpecCharNdx needs an entry just past it.
                For Ndx = 0 To L1 Step 2
                    s1 = Replace(s1, SpecCharRepAR(Ndx), SpecCharRepAR(Ndx + 1))
                Next
                ' This runs after the pair table, so a "?" produced by a pair is also replaced.
                If pConvertQ2 <> "" Then
                    s1 = Replace(s1, "?", pConvertQ2)
                End If
            Case "X"
                L1 = SpecCharNdx
                For Ndx = 0 To L1 Step 2
                    s1 = Replace(s1, SpecCharRepAR(Ndx + 1), SpecCharRepAR(Ndx))
                Next
        End Select

        SpecCharConvert = s1

    End Function

End Module
