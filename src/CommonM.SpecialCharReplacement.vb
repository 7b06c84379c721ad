Imports VelmeLor.QBPOSCommon
Imports VelmeLor.ErrorLogHandling
Imports VelmeLor.CommonCharReplace

Partial Module CommonM

    ''' <summary>
    ''' Cleans product text in four steps, in order: fixed single-character mappings, an optional
    ''' blanket replacement of codes 129 to 255, pairs from ReplaceCharsAR, and then ampersand and
    ''' TM handling. Doing pDoEach before pAll lets the mapped characters become ASCII
    ''' approximations before the blanket step can replace them with pRepChar.
    ''' </summary>
    Function ReplaceSpecChars(ByRef pS As String,
                          Optional ByRef pAll As Boolean = False,
                          Optional ByRef pRepChar As String = "!",
                          Optional ByRef pDoAmps As Boolean = True,
                          Optional ByRef pDoEach As Boolean = True,
                          Optional ByRef pToXML As Boolean = False) As String

        Dim i As Integer = 0
        Dim k As Integer = 0
        Dim h As Integer = 0
        Dim j As Integer = 0
        Dim s As String
        Dim pSorig As String = pS

        On Error GoTo ErrorHandler

        ' Preloading the result with the input means an empty string, or an error caught by
        ' ErrorHandler, returns pS unchanged.
        ReplaceSpecChars = pS
        s = pS
        If pS = "" Then Exit Function

        If pDoEach Then
            s = Replace(s, Chr(186), " ")
            s = Replace(s, Chr(160), " ")
            s = Replace(s, Chr(188), " 1/4 ")
            s = Replace(s, Chr(189), " 1/2 ")
            s = Replace(s, Chr(190), " 3/4 ")
            s = Replace(s, Chr(193), "A")
            s = Replace(s, Chr(209), "N")
            s = Replace(s, Chr(211), "O")
            s = Replace(s, Chr(223), "ss")
            s = Replace(s, Chr(228), "a")
            s = Replace(s, Chr(229), "a")
            s = Replace(s, Chr(232), "e")
            s = Replace(s, Chr(233), "e")
            s = Replace(s, Chr(237), "i")
            s = Replace(s, Chr(241), "n")
            s = Replace(s, Chr(252), "u")
        End If
        If pAll Then
            For k = 129 To 255
                s = Replace(s, Chr(k), pRepChar)
            Next

        End If
        ' UBound raises an error when ReplaceCharsAR was never allocated, so the call runs under
        ' Resume Next and that case is detected through Ern. The -9 sentinel, together with k > 0,
        ' also skips an array of one element.
        k = -9
        On Error Resume Next
        k = UBound(ReplaceCharsAR)
        Ern = Err.Number
        Erd = Err.Description
        On Error GoTo ErrorHandler
        If Ern = 0 And k > 0 Then
            ' ReplaceCharsAR holds search/replacement pairs. With three elements (UBound 2), i=0
            ' replaces element 0 with element 1, and at i=2 the guard sees 3 > 2 and ignores the
            ' unpaired last element.
            For i = 0 To UBound(ReplaceCharsAR) Step 2
                If (i + 1) > UBound(ReplaceCharsAR) Then Exit For
                s = Replace(s, ReplaceCharsAR(i), ReplaceCharsAR(i + 1))
            Next

        End If
        If pDoAmps Then

            ' pToXML escapes ampersands; otherwise "&amp;" is turned back into "&". Both branches
            ' rewrite TM as "TM ".
            If pToXML Then
                s = Replace(
                    Replace(s, "&", "&amp;"),
                        TM, "TM ")
            Else
                s = Replace(
                    Replace(s, "&amp;", "&"),
                    TM, "TM ")
            End If

        End If

        ReplaceSpecChars = s
        Exit Function

' The function result still holds the original pS set at entry, so after logging the caller gets
' the input back untouched.
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description

        Msg = "Collection Replace Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Function
    End Function
    ''' <summary>
    ''' Converts between entities and literal characters using the lazily built SpecCharRepAR table.
    ''' "A" replaces each even-index entity with its odd-index literal, "X" goes the other way, and
    ''' any other code delegates to ReplaceSpecChars2Norm.
    ''' </summary>
    Public Function SpecCharConvertOld(ByVal pS As String, pConverTo As String, Optional pConvertASCIAcc As Boolean = False,
                                    Optional pConvertQ2 As String = "™") As String

        Dim i As Integer = 0
        Dim pOut As String = ""
        Dim ConvertTo As String = ""

        SpecCharConvertOld = pS

        pOut = pS
        ' The first call finds SpecCharNdx at zero and builds the table. Later calls reuse it,
        ' because SpecCharHouseKeeping leaves the index positive.
        If SpecCharNdx > 0 Then
        ElseIf SpecCharNdx = 0 Then
            SpecCharHouseKeeping()
            If SpecCharNdx < 0 Then
                SpecCharNdx = -3
            End If
        Else
            'ERROR
        End If

        If pConverTo = "A" Then  'from XML
            If pConvertASCIAcc Then

            End If
            ' With SpecCharNdx = 13, i runs 0, 2, …, 12, so i + 1 reaches 13 at most and every
            ' pair is used exactly once.
            For i = 0 To SpecCharNdx Step 2
                pOut = Replace(pOut, SpecCharRepAR(i), SpecCharRepAR(i + 1))

            Next

        ElseIf pConverTo = "X" Then
            For i = 0 To SpecCharNdx Step 2
                pOut = Replace(pOut, SpecCharRepAR(i + 1), SpecCharRepAR(i))

            Next

        Else
            pOut = SpecialCharReplacmentsM.ReplaceSpecChars2Norm(pOut, False, "!", "XML")
            ConvertTo = pConverTo

        End If


        SpecCharConvertOld = pOut

    End Function
    ''' <summary>
    ''' Fills SpecCharRepAR with seven entity/literal pairs and then shrinks it to fit. The nonzero
    ''' SpecCharNdx it sets is what stops SpecCharConvertOld from rebuilding the table.
    ''' </summary>
    Public Sub SpecCharHouseKeeping()
        Dim i As Integer

        SpecCharNdx = 0
        ' 101 slots give room to add pairs without resizing; the ReDim Preserve at the end trims
        ' the spare slots.
        ReDim SpecCharRepAR(SpecCharNdx + 100)
        i = 0
        SpecCharRepAR(i) = "&copy;"
        SpecCharRepAR(i + 1) = CR
        i = i + 2
        SpecCharRepAR(i) = "&reg;"
        SpecCharRepAR(i + 1) = TM
        i = i + 2
        SpecCharRepAR(i) = "&amp;"
        SpecCharRepAR(i + 1) = "&"
        i = i + 2
        SpecCharRepAR(i) = "&acute;"
        SpecCharRepAR(i + 1) = "´"
        i = i + 2

        SpecCharRepAR(i) = "&lt;"
        SpecCharRepAR(i + 1) = "<"
        i = i + 2
        SpecCharRepAR(i) = "&gt;"
        SpecCharRepAR(i + 1) = ">"
        i = i + 2

        SpecCharRepAR(i) = "&#8482;"
        SpecCharRepAR(i + 1) = "™"
        i = i + 2

        ' After the last pair, i is the next free even index (14); subtracting one gives the last
        ' filled index, 13.
        i = i - 1
        SpecCharNdx = i
        ReDim Preserve SpecCharRepAR(i)
    End Sub

    ''' <summary>
    ''' Decodes numeric character references such as "&amp;#39;" (decimal) and "&amp;#x4b;" (hex)
    ''' into single characters. Each pass finds the next "&amp;#" after the previous one and the ";"
    ''' after it, and splices in the decoded character.
    ''' </summary>
    Public Function ReplaceHexCtls(ByVal pS As Object) As String

        Dim Ptr1 As Short = 0
        Dim Ptr2 As Short = 0
        Dim Len1 As Short = 0
        Dim cntr As Short = 0
        Dim HexDigit As Integer = 0
        Dim HexDigitConv As Integer = 0
        Dim HexDigitPow As Integer = 0
        Dim pOut As String = ""
        Dim pIn As String = ""
        Dim Msg1 As String = ""
        Dim ctlStr As String = ""
        Dim tHexU As String = ""
        Dim tchar As String = ""
        Dim loPtrU As Short = 0
        Dim hiPtrU As Short = 0
        Dim zeroU As Short = 0
        Dim SumNdx As Integer = 0
        Dim LastLen As Integer = 0
        Dim CtlLen As Integer = 0
        Dim Msg2 As String = ""

        On Error GoTo ErrorHandler

        loPtrU = Asc("a")
        hiPtrU = Asc("A")
        zeroU = Asc("0")
        pIn = "123&#39;"
        pIn = "123&#x4b;" & "456" & pIn & "9876"

        ReplaceHexCtls = pS
        If pS = "" Then Exit Function

        Msg1 = pIn
        CtlLen = Len("&#")
        pIn = pS
        pOut = pIn
        Ptr1 = 1
        LastLen = 4
        Dim TooLong As Boolean
        Dim icnt As Integer
        Dim SrchFrom As Integer = 1
        ' The loop ends when no "&#" remains or after six passes, so at most six references are
        ' decoded per call.
        While Not (Ptr1 = 0 Or icnt > 5)
            icnt = icnt + 1
            SumNdx = 0
            CtlLen = Len("&#")
            HexDigitConv = 0
            TooLong = False

            Ptr1 = InStr(SrchFrom, pOut, "&#")

            If Ptr1 > 0 Then
                SrchFrom = Ptr1 + 1

                Ptr1 = Ptr1 + Len("&#")
                Ptr2 = InStr(Ptr1, pOut, ";")

                ' Without a semicolon nothing is replaced, and the pass counter alone ends the
                ' loop.
                If Ptr2 > 0 Then
                    ' Counts the digits between the marker and the semicolon. For "123&#39;", Ptr1
                    ' becomes 6, Ptr2 is 8 and Len1 is 2.
                    Len1 = Ptr2 - Ptr1
                Else
                    GoTo FinishI
                End If
                ' Skips the hex marker, drops it from the digit count and grows CtlLen to 3, so
                ' the splice also removes "&#x".
                If Mid(pOut, Ptr1, 1) = "x" Then
                    LastLen = LastLen + 1
                    TooLong = True
                    Ptr1 = Ptr1 + 1
                    Len1 = Len1 - 1
                    CtlLen = CtlLen + 1

                End If

                ' A reference with too many digits is left in place. The next pass searches on
                ' from just after its "&", so it is not found again.
                If Len1 < LastLen Then
                    Ptr2 = Ptr2 + 1

                    tHexU = Mid(pOut, Ptr1, Len1)

                    If TooLong Then
                        tHexU = LCase(tHexU)
                        For cntr = Len(tHexU) To 1 Step -1
                            tchar = Mid(tHexU, cntr, 1)
                            ' Each digit is weighted by 16 to the power of its distance from the
                            ' right end. For "4b": b gives (98-97+10)*1 = 11 and 4 gives 4*16 =
                            ' 64, a sum of 75, which becomes Chr(75).
                            HexDigitPow = 16 ^ (Len(tHexU) - cntr)
                            If tchar >= "0" And tchar <= "9" Then
                                HexDigit = Asc(tchar) - zeroU
                                HexDigitConv = HexDigit * HexDigitPow
                                SumNdx = SumNdx + HexDigitConv
                            Else
                                HexDigit = Asc(tchar) - loPtrU
                                HexDigitConv = (HexDigit + 10) * HexDigitPow
                                SumNdx = SumNdx + HexDigitConv
                            End If

                        Next 'Find x number within 0-255
                        ' A value above 255 stops the whole loop, so this reference and any later
                        ' ones stay unconverted.
                        If SumNdx > 255 Then
                            Exit While
                        End If
                        ctlStr = Chr(SumNdx)

                    Else
                        ' Decimal digits go through CInt; non-numeric text raises an error and
                        ' lands in ErrorHandler, which returns the input unchanged.
                        ctlStr = Chr(CInt(tHexU))

                    End If

                    ' Keeps the text before "&" and the text after ";". For "123&#39;456": Left(…,
                    ' 6-2-1) gives "123", Ptr2 was advanced to 9 so Mid gives "456", and the
                    ' result is "123" & Chr(39) & "456".
                    pOut = Left(pOut, Ptr1 - CtlLen - 1) & ctlStr & Mid(pOut, Ptr2)

                    pIn = pOut
                End If

                Ptr1 = 1
            End If
FinishI:
        End While

        ReplaceHexCtls = pOut
        Exit Function

ErrorHandler:

        Ern = Err.Number
        Erd = Err.Description

        Msg = "Replace Hex Ctls Err=" & Ern & " Hex(" & Hex(Ern) & ") " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Function
    End Function
    Public Function IsNull(pV As Object) As Boolean
        Return pV Is Nothing OrElse TypeOf pV Is System.DBNull

    End Function
    ''' <summary>
    ''' Returns a 1-based count of the non-Nothing slots in CtlCollectionAR up to the first one
    ''' whose first item's Name matches pName, ignoring case; it returns 0 when nothing matches.
    ''' Empty collections are counted but never matched. For example, {Nothing, Nothing, colC} with
    ''' colC matching returns 1, not the array index 2.
    ''' </summary>
    Function GetARCollNdxFromFormName(ByVal pName As String) As Short
        Dim FormI As System.Windows.Forms.Control
        Dim ColI As Collection
        Dim AddtlNdx As Short = 0

        On Error GoTo ErrorHandler
        ' WhereAT is a breadcrumb that the error message below appends, showing whether the
        ' failure happened during the scan.
        WhereAT = "Get AR Coll Ndx from From Name Enter " & pName
        For Each ColI In CtlCollectionAR
            If Not (ColI Is Nothing) Then
                AddtlNdx += 1
                If ColI.Count > 0 Then
                    ' Collection items are 1-based, so Item(1) is the form stored first.
                    FormI = ColI.Item(1)
                    If UCase(pName) = UCase(FormI.Name) Then
                        Return AddtlNdx
                    End If

                End If
            End If
        Next
        WhereAT = "Get AR Coll Ndx from From Name Exit " & pName
        Return 0
' An unallocated CtlCollectionAR makes For Each fail; after logging, the function returns the
' default value 0.
ErrorHandler:

        Ern = Err.Number
        Erd = Err.Description

        Msg = "Get AR Coll Ndx From Form Name Err=" & Ern & " " & Erd & " " & WhereAT
        If MyTesting Then
            Stop
            Resume
        End If
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Function
    End Function
    ''' <summary>
    ''' Climbs the Parent chain from pCtl and returns the first ancestor (or pCtl itself) that is a
    ''' Form, or Nothing when the chain ends first. Errors are reported through DoErrorsNoReturn,
    ''' and the function then returns Nothing.
    ''' </summary>
    Public Function GetFormFromCtl(ByRef pCtl As System.Windows.Forms.Control,
            Optional ByRef pStopAtName As Object = "me") As Object
        Dim NameI As String
        Dim CtlI As System.Windows.Forms.Control

        On Error GoTo ErrorHandler
        CtlI = pCtl
        If CtlI IsNot Nothing Then NameI = CtlI.Name
        Do While Not (CtlI Is Nothing Or TypeOf CtlI Is System.Windows.Forms.Form Or NameI = pStopAtName)
            CtlI = CtlI.Parent
            If CtlI IsNot Nothing Then NameI = CtlI.Name
        Loop

        Return CtlI
        Exit Function

ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description

        Msg = "Get Form From Ctl Err=" & Ern & " " & Erd

        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, MsgYesNo, MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Return Nothing
    End Function
    ''' <summary>
    ''' Validates a UPC string. When item 5 of lstOptsAddtlSettings is checked, a numeric value
    ''' shorter than 12 characters is zero-padded, so "12345" becomes "000000012345", and "0"
    ''' becomes "". Any other non-12-character value is flagged "len". When that item is unchecked,
    ''' or the value has exactly 12 characters, only non-numeric text is flagged.
    ''' </summary>
    Public Function CheckUPC(ByVal pS As String, Optional ByRef pOutReason As String = "") As String
        Dim tType As String = ""
        Dim iVali As String = ""

        If pS = "" Then
            Return pS
        End If

        If Len(pS) <> 12 AndAlso aaaBase.FormMain.lstOptsAddtlSettings.GetItemChecked(5) Then
            If pS = "0" OrElse pS = "" Then
                Return ""
            End If

            If IsNumeric(pS) AndAlso Len(pS) < 12 Then
                Return Format(Val(pS), "000000000000")

            Else
                pOutReason = "len"
            End If

        ElseIf Not IsNumeric(pS) Then
            pOutReason = "not numeric"
        End If

        If Len(pS) = 12 Then
            UPC = "0" & UPC
        End If
        ' A value with no reason recorded is returned as given.
        If pOutReason = "" Then
            Return pS

        Else

            ' A bad UPC is a warning, raised to ERROR when item lookup by UPC is selected. After
            ' the dialog there is no explicit return, so the result is Nothing.
            tType = Warning
            If aaaBase.FormMain.optItemNameLookupItemUPC.Checked Then
                tType = "ERROR"
            End If

            If pOutReason <> "" Then
                Msg = "UPC Code invalid " & pOutReason
                DoErrorsNoReturnCancelStop(Msg, tType, MsgYesNoCancelStop, MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            End If

        End If

    End Function
    ''' <summary>
    ''' Picks one delimited field using an option string of the form
    ''' "Parse(&lt;delimiter&gt;,&lt;field&gt;)" with a 1-based field number. For example, "A|B|C"
    ''' with "Parse(|,2)" gives tOpts "|,2", so sAR is {"|","2"}, tField is 1 and the result is "B".
    ''' Failures set pOutReason and return Nothing.
    ''' </summary>
    Public Function ParseSimple(ByVal pS As String, ByVal pOpt As String, Optional pOffset As Short = 0, Optional pTrim As Boolean = True,
                                Optional ByRef pOutReason As String = "") As String
        Dim j As Short = 0
        Dim k As Short = 0
        Dim Ptr As String = ""
        Dim pBStr As String = ""
        Dim tOpts As String = ""
        Dim tField As Short = 0
        Dim LookForC As String = ""


        On Error GoTo ErrorHandler
        pOutReason = ""
        pBStr = pS
        Ptr = UCase(Trim(pS))

        ' Blank or whitespace-only input returns Nothing with no reason set.
        If Ptr = "" Then
            Exit Function
        End If
        If UCase(Left(pOpt, Len(ParseSimpleCon))) <> UCase(ParseSimpleCon) Then
            pOutReason = "Parse Simple error - not parsesimple " & pOpt
            Exit Function
        End If

        tOpts = Mid(pOpt, Len(ParseSimpleCon) + 1)
        If Left(tOpts, 1) <> "(" Or Right(tOpts, 1) <> ")" Then
            pOutReason = "Parse Simple error - missing parens " & pOpt
            Exit Function
        End If

        ' Drops the first and last characters, which are taken to be the parentheses.
        tOpts = Mid(tOpts, 2, Len(tOpts) - 2)
        sAR = Split(tOpts, ",")
        sarCnt = UBound(sAR)
        ' The options must split into exactly two parts, so a comma cannot serve as the delimiter.
        ' This failure is logged and also recorded in pOutReason.
        If sarCnt <> 1 Then
            pOutReason = "Parse Simple error - invalid opts " & pOpt
            fnDebug("Parse Simple error - invalid opts " & pOpt, 5, False, True, True, False, False, 100000, 10000000L)
            Exit Function
        End If

        If Not IsNumeric(sAR(1)) Then
            pOutReason = "Parse Simple error - invalid numeric " & pOpt
            Exit Function
        End If
        tField = Val(sAR(1))
        ' Converts the field number to a 0-based index, so a field number of 0 or less is rejected
        ' below.
        tField = tField - 1
        If tField < 0 Then
            pOutReason = "Parse Simple error - invalid numeric < 0 " & pOpt
            Exit Function
        End If
        LookForC = sAR(0)
        Dim pAR() As String
        pAR = Split(pS, LookForC)
        Dim pArCnt As Short = UBound(pAR)
        ' The delimiter must occur at least once in pS, otherwise the data counts as invalid.
        If pArCnt < 1 Then
            pOutReason = "Parse Simple error - data invalid " & pS
            Exit Function
        End If

        If tField > UBound(pAR) Then
            pOutReason = "Parse Simple error - fld > size " & pS & " / " & pOpt & " == " & tField
            Exit Function
        End If

        pBStr = pAR(tField)

        If pTrim Then
            pBStr = Trim(pBStr)
        End If
        fnDebug("Parse Simple Exit " & pBStr & "/End", 5, False, True, True, False, False, 100000, 10000000L)
        Return pBStr

' Reaching this handler shows a CRITICAL dialog; the result is then Nothing, because no value was
' returned before the error.
ErrorHandler:

        Ern = Err.Number
        Erd = Err.Description

        Msg = "Parse Simple Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        Msg = "An Internal program has occurred " & vbCrLf & vbCrLf & Msg

        DoErrorsNoReturnStdCancel(Msg, "CRITICAL", MsgYesNoCancelStop, MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)


        Exit Function

    End Function

End Module
