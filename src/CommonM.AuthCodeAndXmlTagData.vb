Partial Module CommonM


    ''' <summary>
    ''' Once set, a missing auth file stops in the debugger only the first time during testing.
    ''' </summary>
    Private bg As Boolean
    ' pass in the reason in case we put it into a task
    Public Function GetAuthCode(Optional ByVal pS As String = "", Optional ByRef pOutKeyLen As Short = -2, Optional pStoreNdx As Short = -4, Optional ByRef pOutReason As String = "") As String

        Dim Key As Int32 = 0
        Dim i As Int32 = 0
        Dim n As Int32 = 0

        Dim x1 As String = ""
        Dim x2 As String = ""
        Dim x As String = ""

        Dim a As String = ""
        Dim b As String = ""
        Dim z As String = ""
        Dim sEscape As String = ""
        Dim KeyLen As Int32


        Dim t1 As Int32 = 0

        ' A pStoreNdx of zero or more overrides the current store; the default of -4 keeps
        ' ThisStoreNdx.
        Dim tstNdx As Short = ThisStoreNdx
        If (pStoreNdx > -1) Then
            tstNdx = pStoreNdx
        End If
        Dim dbgStr1 As String
        Dim dbgStr2 As String
        On Error GoTo L7
        dbgStr1 = ""
        dbgStr2 = ""
        ' Only a code that starts with "**" is read from the data file; for any other text the
        ' function returns an empty string and leaves pOutKeyLen unchanged.
        x = Trim(FormStores.txtAuthCode(tstNdx).Text)
        pOutReason = ""
        If (Left(x, 2) = "**") Then
            fnDebug("GAC, aster ", 5, False, True, True, False, False, 100000, 10000000L)
            ' The data file name joins the product path, the company name and "extra.dat"; its
            ' absence is reported through pOutReason rather than raised.
            AuthFFn = ProdPath & QBCompanyName & "extra.dat"

            If My.Computer.FileSystem.FileExists(AuthFFn) Then
                ' 3196 chars in a page, 3203 is offset to next page
                Dim AuthReader As System.IO.StreamReader
                AuthReader = My.Computer.FileSystem.OpenTextFileReader(AuthFFn)
                sEscape = AuthReader.ReadToEnd()
                AuthReader.Close()

                ' The file is cut into 21 fixed pages of 3203 characters, one per store index from
                ' 0 to 20, and a short file gives empty pages. This overwrites the shared sAR
                ' array that PutWhereInSQL also fills. A store index above 20 raises an error,
                ' which goes to the handler.
                ReDim sAR(20)
                i = 1
                Dim iY As Int32 = 0
                For iY = 0 To 20
                    sAR(iY) = Mid(sEscape, (iY * 3203) + 1, 3203)
                Next

                b = sAR(tstNdx)
                ' Characters 2 to 5 of the store's page hold the key length as four digits in
                ' scrambled order.
                a = Mid(sAR(tstNdx), 2, 4)
                KeyLen = Len("ww8vwbtbldi1tbadhbd389705vj5he")
                ' A non-numeric length field skips the key entirely: the jump returns an empty
                ' code without setting pOutKeyLen.
                If (IsNumeric(a)) Then
                    x2 = a
                    dbgStr2 = a
                    ' The digits are reordered as third, first, fourth, second, so a stored field
                    ' of "1234" becomes "3142" and gives a key length of 3142.
                    a = Mid(x2, 3, 1) & Mid(x2, 1, 1) & Mid(x2, 4, 1) & Mid(x2, 2, 1)
                    i = i ' dmy loc
                    KeyLen = Val(a)
                    If (i > 50) Then
                        KeyLen = Len("ww8vwbtbldi1tbadhbd389705vj5he")
                    End If
                Else
                    i = i ' dummy location
                    dbgStr1 = ""
                    GoTo L6
                End If
                ' The key itself starts at character 6 of the page, just after the length field.
                x1 = Mid(b, 6, KeyLen)
                dbgStr1 = ""
                ' The key is stored reversed, so reading it from the last character to the first
                ' restores it; for example, "abc" becomes "cba".
                For i = KeyLen To 1 Step -1
                    dbgStr1 = dbgStr1 & Mid(x1, i, 1)
                Next
                i = i ' dmy loc
            Else
                If (MyTesting) Then
                    If (Not bg) Then
                        bg = True
                        Debugger.Break()
                    End If
                End If
                fnDebug("GAC, Key  - Auth file not found ", 5, False, True, True, False, False, 100000, 10000000L)
                pOutReason = "Auth File not found "
            End If
            ' pOutKeyLen is set on both the found and not-found paths once the code starts with
            ' "**". When the file is missing it receives KeyLen's default of zero.
            pOutKeyLen = KeyLen
        Else
            i = i ' dummy location
        End If
L6:
        ' Both the normal path and the error path end here, so the returned code is whatever
        ' dbgStr1 held when control arrived.
        fnDebug("GAC, sss 45241" & dbgStr1 & "3104 " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        Return dbgStr1
L7:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Auth Code Err=" & Ern & " " & Erd

        If MyTesting = True Then
            Debugger.Break()
            ' Resume retries the statement that failed, so in testing the debugger can be used to
            ' fix the state and continue.
            Resume
        End If
        ' Outside testing, the caller gets the error text in pOutReason and the partial result
        ' from L6.
        pOutReason = Msg
        DoErrorsNoReturn(Msg, "ERROR" & t & t & t & t & Msg, MsgYesNo, MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume L6
    End Function
    Public Function GetAuthCodeOld(Optional ByVal pS As String = "") As String

        Dim Key As Int32 = 0
        Dim i As Int32 = 0
        Dim n As Int32 = 0
        Dim x As String = ""
        Dim Escape As String
        Dim a As String = ""
        Dim b As String = ""
        Dim c As String = ""
        Dim KeyLen As Int32


        On Error GoTo L0
        ' This variant reads the code from frmMain rather than FormStores and always uses
        ' ThisStoreNdx.
        x = Trim(My.Forms.frmMain.txtAuthCode(ThisStoreNdx).Text)

        If (Left(x, 2) = "**") Then
            fnDebug("GAC, aster ", 5, False, True, True, False, False, 100000, 10000000L)
            AuthFFn = ProdPath & QBCompanyName & "extra.dat"

            ' If the code does not start with "**", or the file is missing, the trimmed text box
            ' value itself is returned.
            If My.Computer.FileSystem.FileExists(AuthFFn) Then
                Dim AuthStream As Object
                ' SysFileObj must already hold a FileSystemObject, because this call goes through
                ' it.
                AuthStream = SysFileObj.GetFile(AuthFFn).OpenAsTextStream(Scripting.IOMode.ForReading, Scripting.Tristate.TristateFalse)
                Escape = AuthStream.ReadToEnd()
                AuthStream.close()
                ' Here the file is cut into 100 pages of the same 3203-character size.
                ReDim sAR(99)
                i = 1
                Dim iY As Int32 = 0
                For iY = 0 To 99
                    sAR(iY) = Mid(Escape, (iY * 3203) + 1, 3203)
                Next
                b = sAR(ThisStoreNdx)
                ' In this layout the length is the first two characters of the page, with the
                ' digits swapped, so "21" gives a key length of 12.
                x = Mid(sAR(ThisStoreNdx), 1, 2)
                KeyLen = Len("ww8vwbtbldi1tbadhbd389705vj5he")  ' 30 able to put in kbd when set up on extended character map for kbd
                If (IsNumeric(x)) Then
                    a = Mid(x, 1, 1)
                    c = Mid(x, 2, 1)
                    x = c & a
                    KeyLen = Val(x)
                    If (i > 50) Then
                        KeyLen = Len("ww8vwbtbldi1tbadhbd389705vj5he")
                    End If
                End If
                ' The key begins at character 3, directly after the two-digit length, and is
                ' reversed the same way as in GetAuthCode.
                a = Mid(b, 3, KeyLen)
                x = ""
                For i = KeyLen To 1 Step -1
                    x = x & Mid(a, i, 1)
                Next
                i = i ' dmy loc
            Else
                fnDebug("GAC, Key ", 5, False, True, True, False, False, 100000, 10000000L)
            End If
        End If
        Return x

L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Auth Code Err=" & Ern & " " & Erd

        If MyTesting = True Then
            Debugger.Break()
            ' In testing, the function exits after the break, so the Resume below is never
            ' reached.
            Exit Function
            Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & t & t & t & t & Msg, MsgYesNo, MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function

    ' Replace the Carraige return, line feed, and tabs with null
    ' This is a good routine as the first L-R sets of quotes allow it to eat up all the formatting 
    ' and leave a condensed string
    ' BUT, there can be formatting between tags that must be retained and not eaten,
    ' So the later RemoveNonXML routine strips on the spacing AFTER a greater than symbol and before the next ">
    Public Function RemoveWhites(pS As String) As String

        On Error GoTo L6
        Dim a As String = pS

        ' The input is returned exactly as passed in.
        Return a

        Dim i As Int32
        Dim c As Int32
        Dim nAdj As Int32

        Dim s1 As String
        Dim b As String
        b = Trim(pS)
        If (b = "") Then
            Return a
        End If
        Dim n As Int32


        Dim x As Int32
        Dim y As Int32

        n = Len(b) + 1
        x = 1
        y = 1
        ' Each pass finds the text between a ">" and the next "<", which is the gap after a
        ' closing bracket, and removes line breaks, tabs and spaces from it.
        Do While (x > 0) And (x < Len(b)) And (y > 0) And (y < Len(b))
            x = InStr(x, b, ">")
            If (x > 0) Then

                y = InStr(x, b, "<")
                If (y > 0) Then

                    ' Have the limits
                    c = y - x
                    nAdj = 0

                    If (c > 1) Then
                        s1 = Mid(b, x + 1, y - x - 1)
                        If (s1 <> "") Then
                            c = Len(s1)
                            s1 = Replace(Replace(Replace(Replace(Replace(s1, NL, ""), vbCr, ""), vbLf, ""), t, ""), " ", "")

                            ' nAdj is the change in length, which is zero or less, so the next
                            ' search starts at the same place relative to the shortened text.
                            nAdj = nAdj + Len(s1) - c
                            b = Left(b, x) & s1 & Mid(b, y)
                        End If
                    End If
                    x = y + 1 + nAdj
                End If
            End If

        Loop
        ' stub
        If (MyTesting = True) Then
            ' This testing check stops when a ">" is still followed by a space, line feed or
            ' carriage return, away from the last two characters.
            c = InStr(b, "> ") ' Leave 1 white
            i = InStr(b, ">" & vbLf)
            nAdj = InStr(b, ">" & vbCr)
            If ((c > 0) Or (i > 0 Or nAdj > 0)) Then

                If (i < (Len(b) - 2)) Then
                    Debugger.Break()
                End If
            End If
        End If
        a = b
        Return a

L6:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Remove Whites Err=" & Ern & " " & Erd

        If MyTesting = True Then
            Debugger.Break()
            Resume
        End If
        ' This reporter also offers Cancel, and the input is then returned unchanged as the
        ' result.
        DoErrorsNoReturnCancelStop(Msg, "CRITICAL", MsgYesNoCancelStop, MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Return a
    End Function
    Public Function RemoveWhiteSpaces(pS As String, Optional pRepStr As String = "") As String

        ' Each line break or tab becomes pRepStr. For example, "a" & vbCrLf & "b" with a
        ' replacement of " " gives "a b", because the CRLF pair is replaced before its single
        ' characters.
        Return Replace(Replace(Replace(Replace(pS, NL, pRepStr), vbCr, pRepStr), vbLf, pRepStr), t, pRepStr)
    End Function
    Public Function GetTagDataOld(pS As String, pFnd As String, Optional pStartLng As Integer = 1, Optional pEndDLM As String = "<", Optional pEndTagDLM As String = ">", Optional ByRef pOutPtr As Long = -3) As String
        Dim nPos As Int32
        Dim nEnd As Int32
        Dim nEndTag As Int32
        Dim sData As String = ""
        ' pOutPtr stays -33 when the tag or its end delimiter is not found.
        pOutPtr = -33
        nPos = InStr(pStartLng, pS, pFnd)
        If (nPos > 0) Then
            nPos = nPos + Len(pFnd)
            If (Right(pS, Len(pEndTagDLM)) <> pEndTagDLM) Then nEndTag = InStr(nPos, pS, pEndTagDLM)
            nEnd = InStr(nPos, pS, pEndDLM)
            If (nEnd > 0) Then
                ' The value runs from just after pFnd up to, but not including, the next pEndDLM.
                sData = Mid(pS, nPos, nEnd - nPos)
                pOutPtr = nPos
            End If
        End If
        Return sData
    End Function
    Public Function GetTagData(pS As String, pFnd As String, Optional pStartLng As Integer = 1, Optional pEndDlm As String = "<", Optional pEndTagDLM As String = ">", Optional ByRef pOutTagPtrLng As Integer = 0, Optional ByRef pOutEndPtrLng As Integer = 0, Optional ByRef pOutEndTagPtrLng As Integer = 0) As String
        Dim nPos As Int32
        Dim nEnd As Int32
        Dim nEndTag As Int32
        Dim sData As String = ""
        On Error GoTo L6
        ' A start of zero or less is raised to 1, because InStr needs a start position of 1 or
        ' more.
        If Not (pStartLng > 1) Then
            pStartLng = 1
        End If
        nPos = InStr(pStartLng, pS, pFnd)
        If (nPos > 0) Then
            nPos = nPos + Len(pFnd)
            If (Right(pS, Len(pEndTagDLM)) <> pEndTagDLM) Then
                nEndTag = InStr(nPos, pS, pEndTagDLM)
            End If
            nEnd = InStr(nPos, pS, pEndDlm)
            If (nEnd > 0) Then
                ' For example, with "<Name>Bob</Name>" and pFnd "<Name>", the value starts at 7
                ' and the "<" is found at 10. This gives "Bob", a tag pointer of 7, an end pointer
                ' of 10 and an end-tag pointer of 11.
                sData = Mid(pS, nPos, nEnd - nPos)
                pOutTagPtrLng = nPos
                pOutEndPtrLng = nEnd
                pOutEndTagPtrLng = nEnd + Len(pEndTagDLM)
            End If
        End If
L0:
        Return sData
L6:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Put Where In SQL Err=" & Ern & " " & Erd

        If MyTesting = True Then
            Debugger.Break()
            Resume
        End If
        DoErrorsNoReturn(Msg, "CRITICAL" & t, MsgYesNo, MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        ' After the error is reported, the function returns the data collected so far, which is an
        ' empty string if the failure came before the value was extracted.
        Resume L0
    End Function
    Public Function GetTagDataNew(pS As String, pFnd As String, Optional pStartLng As Integer = 1, Optional pEndDlm As String = "<", Optional pEndTagDLM As String = ">", Optional ByRef pOutTagPtrLng As Integer = 0, Optional ByRef pOutEndPtrLng As Integer = 0, Optional ByRef pOutEndTagPtrLng As Integer = 0, Optional pFndAttribNotUsed As String = "", Optional pOrderIDAttrKW As String = "", Optional pSkipAttrbs As Boolean = True, Optional pDQ As String = """", Optional ByRef pOutFndPtr As Integer = 0) As String
        Dim nPos As Int32
        Dim nEnd As Int32
        Dim nEndTag As Int32
        Dim nValPtr As Int32 = 0
        Dim nTagClose As Int32 = 0
        Dim sEndDlm As String = ""
        Dim sData As String = ""
        Dim sEndTagDlm As String = pEndTagDLM
        nPos = InStr(pStartLng, pS, pFnd)
        If (nPos > 0) Then
            ' pOutFndPtr gives the position where pFnd itself starts, not where its value starts.
            pOutFndPtr = nPos
            nPos = nPos + Len(pFnd)
            If (Right(pS, Len(sEndTagDlm)) <> sEndTagDlm) Then nEndTag = InStr(nPos, pS, sEndTagDlm)
            sEndDlm = pEndDlm
            ' With pSkipAttrbs set, the value begins after the next ">", which skips any
            ' attributes in the opening tag.
            If (pSkipAttrbs) Then nPos = InStr(nPos, pS, ">") + 1
            ' When an attribute keyword is given, the value is taken from inside that attribute's
            ' quotes instead of from the element body. The search begins one character back, so a
            ' space right after pFnd still matches.
            If (pOrderIDAttrKW <> "") Then
                nTagClose = InStr(nPos, pS, ">")
                nEndTag = 1
                nPos = nPos - 1
                nEndTag = InStr(nPos, pS, " " & pOrderIDAttrKW & "=" & pDQ)
                If (nEndTag > 0) Then
                    ' For example, with `<Order id="42">`, pFnd "<Order" and keyword "id", the
                    ' match is at 7. The value starts at 12 and ends at the quote at 14, so the
                    ' function returns "42" and sets the end-tag pointer to 15.
                    nValPtr = InStr(nEndTag, pS, pDQ) + 1
                    sEndTagDlm = pDQ
                    nPos = nValPtr
                Else
                    nPos = nPos
                End If
                sEndDlm = pDQ
            End If
            nEndTag = InStr(nPos, pS, pEndTagDLM)
            nEnd = InStr(nPos, pS, sEndDlm)
            ' If no end delimiter is found, the end falls back to the next pEndTagDLM; if neither
            ' is found, the function returns an empty string and leaves the pointers unchanged.
            If (nEnd = 0) Then nEnd = nEndTag
            If (nEnd > 0) Then
                sData = Mid(pS, nPos, nEnd - nPos)
                pOutTagPtrLng = nPos
                pOutEndPtrLng = nEnd
                pOutEndTagPtrLng = nEnd + Len(sEndTagDlm)
            End If
        End If
        Return sData
    End Function
    Public Function RemoveNonXMLVars(pS As String) As String
        Dim a As String
        Dim b As String
        Dim i As Int32
        Dim n As Int32

        Dim c As Int32
        Dim x As Int32
        Dim e As Int32

        b = Trim(pS)
        a = b

        If (b = "") Then
            Return a
        End If
        c = 1
        ' This loop removes every element whose body starts with "%" and ends with "%", which
        ' marks a placeholder, and restarts from the beginning after each removal.
        Do Until c = 0
            c = InStr(c, b, ">%")
            If c > 0 Then

                c = c + Len(">%")
                e = InStr(c, b, "%<")
                If (e = 0) Then
                    GoTo L7
                End If

                If (e > 0) Then

                    ' It walks back from the "%" to the nearest "<", which is the start of that
                    ' element's opening tag.
                    For i = c To 1 Step -1
                        If (Mid(b, i, Len("<")) = "<") Then
                            Exit For
                        End If
                    Next
                    If (i = 0) Then
                        GoTo L7
                    End If

                    e = e + Len("%<")
                    n = InStr(e, b, ">")
                    If (n = 0) Then
                        GoTo L7
                    End If
                    Dim s1 As String
                    ' Everything from that "<" through the ">" of the closing tag is dropped. For
                    ' example, "<a>%x%</a><b>1</b>" becomes "<b>1</b>".
                    s1 = Left(b, i - 1) & Mid(b, n + 1)
                    b = s1
                    a = s1
                    c = 1
                End If
            End If
        Loop
        c = 1
' If any expected marker is missing, the function returns the text with the removals made so far.
L7:
        Return a
    End Function


    Public Function MySendKeys(ByVal Keys As String, Optional ByVal pNow As Boolean = True)
        ' SendWait blocks until the target application has processed the keys; the function then
        ' returns True.
        SendKeys.SendWait(Keys)
        Return True ' end MySendKeys
    End Function
    Public Sub DoEvents()
        ' This processes pending Windows messages so that forms stay responsive during long loops.
        Application.DoEvents()
    End Sub

    Public Function PutWhereInSQL(pSQL As String) As String

        Dim n As Int32
        Dim i As Int32

        Dim s1 As String = ""
        Dim s2 As String = ""
        On Error GoTo L0

        ' On the development computer, the SQL passed in is replaced by a fixed sample query, and
        ' execution stops in the debugger.
        If (MyComputer = True) Then
            Debugger.Break()
            pSQL = "SELECT * FROM PRODUCTS " & NL & "LEFT OUTER JOIN INVENTORY" & NL & "" &
            "ON INV_ProdID = PR_ProductID AND INV_Flags = 1" & NL & NL &
            "WHERE lorvetor_dt_modified >= '%DateTime%'" & NL & "ORDER BY PR_ProductID LIMIT 0, 10;" & NL & NL & "SELECT PRIM_ID, PRIM_ProdID, PRIM_Index, PRIM_URL FROM PRODUCT_IMAGES" & NL & "WHERE PRIM_ProdID = %productid% " & NL & "Order by PRIM_index  "
            Dim xx As Int32
            xx = xx
        End If
        ' Line breaks become spaces and runs of three or two spaces become single spaces. Longer
        ' runs can still leave doubles, which Split turns into empty entries.
        s1 = Replace(Replace(Replace(Replace(pSQL, NL, " "), vbCr, " "), SP3, " "), SP2, " ")


        s2 = s1
        ' s2 keeps the original case, and the uppercase copy lets keywords match whatever case the
        ' query uses.
        s1 = UCase(s1)
        sAR = Split(s1, " ")
        sarCnt = UBound(sAR)

        Dim Loc0, Loc1, Loc5 As Int16
        Loc0 = -5
        Loc1 = -5
        ' The scan moves backwards from near the end. It stops at the first " SELECT " it meets,
        ' so Loc0 records a " WHERE " only if it belongs to the last statement in the text.
        For n = Len(s1) - 10 To 10 Step -1
            If (Mid(s1, n, Len(" SELECT ")) = " SELECT ") Then
                Exit For
            End If
            If (Mid(s1, n, Len(" WHERE ")) = " WHERE ") Then
                Loc0 = n
                Exit For
            End If
        Next

        If (Loc0 < 1) Then
        Else
        End If
        For n = sarCnt - 1 To 1
            If (sAR(n) = "WHERE") Then
                Continue For
            End If
            ' Empty entries come from leftover double spaces or from trailing spaces.
            If (sAR(n) = "") Then
                Continue For
            End If

        Next
        Exit Function ' end of function PutWhereInSQL()
L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Put Where In SQL Err=" & Ern & " " & Erd

        If MyTesting = True Then
            Debugger.Break()
            Resume
        End If
        DoErrorsNoReturn(Msg, "CRITICAL" & t, MsgYesNo, MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Return Nothing
    End Function

End Module
