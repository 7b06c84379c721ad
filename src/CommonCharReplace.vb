Module CommonCharReplace
    ''' <summary>
    ''' Each table is a flat array of find/replace pairs: an even index holds the text to find and
    ''' the next odd index holds its replacement. LoadReplaceCharsDat fills this one, and
    ''' ReplaceChars2Norm and ReplaceSpecChars2NormOld read it. Until it is loaded the array is
    ''' Nothing, and both functions skip their table step.
    ''' </summary>
    Public ReplaceCharsAR() As String
    ''' <summary>
    ''' Filled by LoadPgmReplaceChars and applied by ReplacePgmCharsHTM2Norm.
    ''' </summary>
    Public PgmReplaceCharsAR() As String
    ''' <summary>
    ''' Filled by LoadHtmlReplaceChars and applied by ReplaceHTMLChars2Norm and
    ''' RemoveHtmlTagsNotUsed.
    ''' </summary>
    Public HTMLReplaceCharsAR() As String
    Public GenOutCharsAR() As String
    ''' <summary>
    ''' Applies the caller's pair table to a copy of pS in array order and returns the copy. Each
    ''' pair runs on the output of the previous one, so order matters: with pairs {"é","e","e","E"}
    ''' the input "é" ends as "E".
    ''' </summary>
    Public Function ReplaceGenChars(ByRef pS As String, pReplaceCharAR() As String,
            Optional ByRef pAll As Boolean = Nothing, Optional ByRef pRepChar As String = "!") As String

        Dim x, n, i, o, s As Short
        Dim xS As String = ""
        Dim xT As String = ""
        Dim xU As String = ""

        ReplaceGenChars = ""
        xS = pS
        ' UBound on an array that was never loaded raises an error. Resume Next swallows it, Ern
        ' records it and n keeps -9, so the loop is skipped and the input comes back unchanged. An
        ' upper bound beyond the Short range fails the same way.
        On Error Resume Next
        n = -9
        n = UBound(pReplaceCharAR)
        Ern = Err.Number
        Erd = Err.Description
        On Error GoTo L0
        ' n > 0 needs at least two elements, so a one-element table, which the loaders leave after
        ' rejecting an odd count, is ignored.
        If Ern = 0 And n > 0 Then
            x = UBound(pReplaceCharAR)
            For n = 0 To x Step 2

                ' A trailing entry with no partner is dropped rather than read past the end of the
                ' array.
                If n + 1 > UBound(pReplaceCharAR) Then Exit For
                xS = Replace(xS, pReplaceCharAR(n), pReplaceCharAR(n + 1))

            Next n
        End If

        ReplaceGenChars = xS
        Exit Function

L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Replace Gen Chars Err=" & Ern & " " & Erd
        ' In testing mode, Stop breaks into the debugger and Resume retries the failing statement.
        ' Otherwise the error goes to DoErrorsNoReturn.
        If MyTesting Then
            Stop : Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Return False
    End Function

    ''' <summary>
    ''' Normalizes text in three passes: fixed single-character swaps, an optional blanket
    ''' replacement of the high range, then the loaded ReplaceCharsAR table. The fixed swaps run
    ''' first, so those characters get a readable letter before pAll could turn them into pRepChar.
    ''' </summary>
    Public Function ReplaceSpecChars2NormOld(ByRef pS As String, Optional ByRef pAll As Boolean = False,
             Optional ByRef pRepChar As String = "!", Optional pTo As String = "") As String

        Dim x, n, i, o, s As Short
        Dim xS As String = ""
        Dim xT As String = ""
        Dim xU As String = ""

        ReplaceSpecChars2NormOld = ""
        xS = pS
        ' Chr maps these codes through the system's ANSI code page, so the character each line
        ' matches depends on that page.
        xS = Replace(xS, Chr(186), " ")
        xS = Replace(xS, Chr(160), " ")
        xS = Replace(xS, Chr(188), " 1/4 ")
        xS = Replace(xS, Chr(189), " 1/2 ")
        xS = Replace(xS, Chr(190), " 3/4 ")
        xS = Replace(xS, Chr(193), "A")
        xS = Replace(xS, Chr(209), "N")
        xS = Replace(xS, Chr(211), "O")
        xS = Replace(xS, Chr(223), "ss")
        xS = Replace(xS, Chr(228), "a")
        xS = Replace(xS, Chr(229), "a")
        xS = Replace(xS, Chr(232), "e")
        xS = Replace(xS, Chr(233), "e")
        xS = Replace(xS, Chr(237), "i")
        xS = Replace(xS, Chr(241), "n")
        xS = Replace(xS, Chr(252), "u")
        If pAll = True Then
            ' Every code from 129 to 255 becomes pRepChar. With the default "!", any high
            ' character the fixed swaps did not cover turns into "!".
            For x = 129 To 255
                xS = Replace(xS, Chr(x), pRepChar)
            Next x
        End If

        ' Same guarded table pass as ReplaceGenChars, over ReplaceCharsAR.
        On Error Resume Next
        n = -9
        n = UBound(ReplaceCharsAR)
        Ern = Err.Number
        Erd = Err.Description
        On Error GoTo L0
        If Ern = 0 And n > 0 Then
            x = UBound(ReplaceCharsAR)
            For n = 0 To x Step 2

                If n + 1 > UBound(ReplaceCharsAR) Then Exit For
                xS = Replace(xS, ReplaceCharsAR(n), ReplaceCharsAR(n + 1))

            Next n
        End If

        ' Unless the text is bound for XML, the entity "&amp;" is turned back into "&" and "®"
        ' into "TM ". For XML the entity is kept, so the output stays escaped. Example: "A&amp;B®"
        ' becomes "A&BTM ".
        If pTo <> "XML" Then
            xS = Replace(Replace(xS, "&amp;", "&"), "®", "TM ")
        End If


        If InStr(xS, "®") > 0 Then n = n

        ReplaceSpecChars2NormOld = xS
        Exit Function

L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Replace Spec Chars Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop : Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Return False
    End Function

    ''' <summary>
    ''' Same table pass as ReplaceSpecChars2NormOld, without the fixed swaps or the pAll step, and
    ''' here the "&amp;amp;"/"®" clean-up always runs. The default table already maps "®" to "c", so
    ''' the "TM " swap only acts when a file-loaded table leaves "®" in place.
    ''' </summary>
    Public Function ReplaceChars2Norm(ByRef pS As String, Optional ByRef pAll As Boolean = Nothing,
                    Optional ByRef pRepChar As String = "!") As String

        Dim x, n, i, o, s As Short
        Dim xS As String = ""
        Dim xT As String = ""
        Dim xU As String = ""

        ReplaceChars2Norm = ""
        xS = pS
        On Error Resume Next
        n = -9
        n = UBound(ReplaceCharsAR)
        Ern = Err.Number
        Erd = Err.Description
        On Error GoTo L0
        If Ern = 0 And n > 0 Then
            x = UBound(ReplaceCharsAR)
            For n = 0 To x Step 2

                If n + 1 > UBound(ReplaceCharsAR) Then Exit For
                xS = Replace(xS, ReplaceCharsAR(n), ReplaceCharsAR(n + 1))

            Next n
        End If

        xS = Replace(Replace(xS, "&amp;", "&"), "®", "TM ")
        If InStr(xS, "®") > 0 Then n = n

        ReplaceChars2Norm = xS
        Exit Function

L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Replace Chars Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop : Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Return False
    End Function

    ''' <summary>
    ''' Applies PgmReplaceCharsAR, then the same "&amp;amp;"/"®" clean-up. Its counters are Integer,
    ''' so a table too large for the Short-based siblings does not overflow here.
    ''' </summary>
    Public Function ReplacePgmCharsHTM2Norm(ByRef pS As String, Optional ByRef pAll As Boolean = False,
             Optional ByRef pRepChar As String = "!") As String

        Dim x, n, i, o, s As Integer
        Dim xS As String = ""
        Dim xT As String = ""
        Dim xU As String = ""
        Static FirstTime As Boolean

        ReplacePgmCharsHTM2Norm = ""
        xS = pS
        On Error Resume Next
        n = -9
        n = UBound(PgmReplaceCharsAR)
        Ern = Err.Number
        Erd = Err.Description
        On Error GoTo L2
        If Ern = 0 And n > 0 Then
            x = UBound(PgmReplaceCharsAR)
            For n = 0 To x Step 2

                If n + 1 > UBound(PgmReplaceCharsAR) Then Exit For
                xS = Replace(xS, PgmReplaceCharsAR(n), PgmReplaceCharsAR(n + 1))

            Next n
        End If

        xS = Replace(Replace(xS, "&amp;", "&"), "®", "TM ")
        If InStr(xS, "®") > 0 Then n = n

        If MyTesting = True Then
            If Not FirstTime Then FirstTime = True
        End If

        ReplacePgmCharsHTM2Norm = xS
        Exit Function

L2:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Replace Pgm Chars Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop : Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Return False
    End Function
    ''' <summary>
    ''' Applies HTMLReplaceCharsAR, whose default pairs turn paragraph, line-break and list tags
    ''' into spaces, then the shared "&amp;amp;"/"®" clean-up.
    ''' </summary>
    Public Function ReplaceHTMLChars2Norm(ByRef pS As String, Optional ByRef pAll As Boolean = Nothing,
                Optional ByRef pRepChar As String = "!") As String

        Dim x, n, i, o, s As Short
        Dim xS As String = ""
        Dim xT As String = ""
        Dim xU As String = ""

        ReplaceHTMLChars2Norm = ""
        xS = pS
        On Error Resume Next
        n = -9
        n = UBound(HTMLReplaceCharsAR)
        Ern = Err.Number
        Erd = Err.Description
        On Error GoTo L0
        If Ern = 0 And n > 0 Then
            x = UBound(HTMLReplaceCharsAR)
            For n = 0 To x Step 2

                If n + 1 > UBound(HTMLReplaceCharsAR) Then Exit For
                xS = Replace(xS, HTMLReplaceCharsAR(n), HTMLReplaceCharsAR(n + 1))

            Next n
        End If

        xS = Replace(Replace(xS, "&amp;", "&"), "®", "TM ")
        If InStr(xS, "®") > 0 Then n = n

        ReplaceHTMLChars2Norm = xS
        Exit Function

L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Replace HTML Chars Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop : Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Return False
    End Function


    ''' <summary>
    ''' Deletes elements whose opening tag is followed directly by its closing tag, scanning only
    ''' after the first occurrence of pStartHere. If pStartHere is absent, n stays 0 and only the
    ''' flattening below is applied.
    ''' </summary>
    Public Function RemoveBlankTagsOld(ByVal pXML As String, Optional pStartHere As String = "<web:InventoryItemSubmit>") As String
        Dim n, x, i, j, y, ln As Integer
        Dim xP, xTxP, xS, xT, xU As String

        xP = pXML
        ' Line breaks are removed so each tag and its closing tag sit in one continuous string.
        ' Runs of spaces are shortened in one pass each, so four spaces become one but five end as
        ' two.
        xP = Replace(Replace(Replace(xP, vbCrLf, ""), vbCr, ""), vbLf, "")
        xP = Replace(Replace(xP, "   ", " "), "  ", " ")
        n = InStr(xP, pStartHere)
        If n > 0 Then n += Len(pStartHere)
        Do Until (n = 0 Or n >= Len(xP))
            ' The tag name is everything between "<" and ">", so a tag carrying attributes never
            ' matches its closing tag and is always kept. A closing tag read here gives "/name",
            ' and the search for "<//name" fails, so it is stepped over.
            n = InStr(n, xP, "<")
            If n > 0 Then
                x = InStr(n + 1, xP, ">")
                If x > 0 Then
                    ln = x + 1
                    xS = Mid(xP, n + 1, x - n - 1)
                    y = InStr(ln, xP, "</" & xS)
                    n = n
                    If y > 0 Then
                        xT = Mid(xP, ln, y - ln)
                        If xT = "" Then n = n
                        ' For an empty element, the cut runs from its "<" through the closing tag,
                        ' which is Len(xS)+3 long ("</", the name and ">"). Example: in
                        ' "<x><a></a><b>1</b></x>" after "<x>", "<a></a>" is removed and
                        ' "<b>1</b>" stays. n steps back one so the next search finds the
                        ' following tag. A parent emptied this way has already been passed, so it
                        ' remains as an empty element.
                        If y - ln = 0 Then
                            xP = Left(xP, n - 1) & Mid(xP, y + Len(xS) + 3)
                            n -= 1
                        Else
                            n += 1
                        End If
                    Else
                        n += 1
                    End If
                Else
                    n = 0
                End If
            End If
        Loop

        Return xP

    End Function

    ''' <summary>
    ''' Builds ReplaceCharsAR from ReplaceChars2Norm.dat in ProdPath, or from the built-in pairs
    ''' when that file is absent. Line breaks in the file count as commas, so entries may be one per
    ''' line or comma-separated. Either way, no entry can contain a comma. Returns False on the
    ''' normal path.
    ''' </summary>
    Public Function LoadReplaceCharsDat() As Boolean
        Dim x, i, y As Integer
        Dim xS As String = ""
        Dim xT As String
        Dim xU As String

        On Error GoTo L0
        TheFFN = ProdPath & "ReplaceChars2Norm.dat"
        Dim xFS As Scripting.TextStream
        If My.Computer.FileSystem.FileExists(TheFFN) Then
            fnDebug("Pre Do It - have Replace Char Table", 5, False, True, True, False, False, 100000, 10000000)
            ' Mode 1 opens the file for reading, and format 0 reads it as ASCII in the system code
            ' page, not as Unicode.
            xFS = SysFileObj.GetFile(TheFFN).OpenAsTextStream(1, 0)
            xS = xFS.ReadAll()
            If Right(xS, 2) = vbCrLf Then xS = Left(xS, Len(xS) - 2)
            xS = Replace(xS, vbCrLf, ",")
            xFS.Close()
            xFS = Nothing
        Else 'substitution values - char to replace, replacement
            ' Default pairs, each a find then its replacement: accented and typographic characters
            ' map to a plain letter, digit or symbol, and the final pair turns the ellipsis into a
            ' space.
            xS =
                "†,+,‡,+,‰,%,™,tm,~,s,–,-,—,-,¡,i,¢,c,£,e,¤,c,¥,y,¦,l,§,s,¨,.,©,c,ª,a,«,',¬,],­,-,®,c,¯,-,°,o,±,+,²,2,³,3,´,',µ,u,¶,p,·,.,¸,.,¹,1,º,0,»,),¼,4,½,2,¾,3,¿,?,À,A,Á,A,Â,A,Ã,A,Ä,A,Å,A,Æ,E,Ç,C,È,E,É,E,Ê,E,Ë,E,Ì,I,Í,I,Î,I,Ï,I,Ð,D,Ñ,N,Ò,O,Ó,O,Ô,O,Õ,0,Ö,0,×,x,Ø,O,Ù,U,Ú,u,Û,u,Ü,u,Ý,y,Þ,t,ß,b,à,a,á,a,â,a,ã,a,ä,a,å,a,æ,e,ç,c,è,e,é,e,ê,e,ë,e,ì,i,í,i,î,i,ï,i,ð,o,ñ,n,ò,o,ó,o,ô,o,õ,o,ö,o,÷,/,ø,o,ù,u,ú,u,û,u,ü,u,ý,y,þ,p,ÿ,y,ž,z,…, "
        End If
        ReplaceCharsAR = Split(xS, ",")
        x = UBound(ReplaceCharsAR)

        ' UBound is even exactly when the count is odd; for example, 5 entries give UBound 4. An
        ' unpaired list cannot be read as pairs, so the table shrinks to a single empty element
        ' before validation.
        i = x Mod 2
        If i = 0 Then
            fnDebug("Main - Odd number of replacements entries.  Should be even " & x, 5, False, True, True, False, False, 100000, 10000000)
            ReDim ReplaceCharsAR(0)
        End If
        y = UBound(ReplaceCharsAR)
        ' Only find entries (even indexes) are checked. Replacements are taken as written.
        For x = 0 To y Step 2
            xS = UCase(ReplaceCharsAR(x))
            If x + 1 > UBound(ReplaceCharsAR) Then Exit For 'dangeling 
            If Len(xS) > 1 Then

                ' A find entry of two or more characters that starts with "A" or "a" is a
                ' character code: "A233" becomes Chr(233), so a file can name characters it cannot
                ' easily hold. Other multi-character entries stay literal text.
                If Left(xS, 1) = "A" Then
                    xU = Mid(xS, 2)
                    i = Val(xU)
                    xS = Chr(i)
                    ReplaceCharsAR(x) = xS
                End If

            Else
                If Len(xS) = 1 Then
                    ' A single find character that is an ordinary letter, digit or listed
                    ' punctuation mark would alter plain text, so the user is asked. Yes keeps it,
                    ' No calls CloseEnd, and Cancel empties the table and returns False.
                    For i = 1 To Len("ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz0123456789.+-()%,$=_'""")
                        If Mid(xS, 1, 1) = Mid("ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz0123456789.+-()%,$=_'""", i, 1) Then
                            x = x
                            Msg = "Valid character " & Mid(xS, 1, 1) & " beging replaced by " & ReplaceCharsAR(x + 1) & vbCrLf &
                            "Yes to Continue, No to Terminate, Cancel to Ignore Replacement Characters"
                            retB = MyMsgBox(Msg, MsgBoxStyle.YesNoCancel, "WARNING", Nothing, Nothing, Nothing)
                            If retB = vbNo Then CloseEnd()
                            If retB = vbCancel Then ReDim ReplaceCharsAR(0) : Return False
                            x = x
                        End If
                    Next i
                End If
            End If
        Next x
        ' Two more pairs map Chr(148) and Chr(147) to a plain double quote. They are added after
        ' validation, so they never trigger the warning.
        xT = Chr(148)
        xU = Chr(147)
        i = UBound(ReplaceCharsAR)
        If i = 0 Then i = -1
        ReDim Preserve ReplaceCharsAR(i + 4)
        ReplaceCharsAR(i + 1) = xT
        ReplaceCharsAR(i + 2) = """"
        ReplaceCharsAR(i + 3) = xU
        ReplaceCharsAR(i + 4) = """"

        ' Logs the number of pairs as (UBound + 1) / 2.
        fnDebug("Load Replacment chars Exit Sets=" & (UBound(ReplaceCharsAR) + 1) / 2, 5, False, True, True, False, False, 100000, 10000000)

        Return False

L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Load Replace Chars Dat err=" & Ern & " " & Erd
        If MyTesting Then
            Stop : Resume
        End If
        DoErrorsNoReturn(Msg, "WARNING" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Return LoadReplaceCharsDat
    End Function
    ''' <summary>
    ''' Loads PgmReplaceChars.dat with the same file and odd-count rules as LoadReplaceCharsDat, but
    ''' without code entries, the plain-character warning or the added pairs. Escape sequences are
    ''' not translated here, so the default "\l", "\r" and "\t" entries match those two-character
    ''' texts literally and turn them into spaces.
    ''' </summary>
    Public Function LoadPgmReplaceChars() As Boolean
        Dim x, i, y As Integer
        Dim xS As String = ""
        Dim xU As String

        On Error GoTo L0
        TheFFN = ProdPath & "PgmReplaceChars.dat"
        Dim xFS As Scripting.TextStream
        If My.Computer.FileSystem.FileExists(TheFFN) Then
            fnDebug("Pre Do It - have C Replace Char Table", 5, False, True, True, False, False, 100000, 10000000)
            xFS = SysFileObj.GetFile(TheFFN).OpenAsTextStream(1, 0)
            xS = xFS.ReadAll()
            If Right(xS, 2) = vbCrLf Then xS = Left(xS, Len(xS) - 2)
            xS = Replace(xS, vbCrLf, ",")
            xFS.Close()
            xFS = Nothing
        Else 'substitution values - char to replace, replacement
            xS = "\l, ,\r, ,\t, "
        End If
        PgmReplaceCharsAR = Split(xS, ",")
        x = UBound(PgmReplaceCharsAR)

        i = x Mod 2
        If i = 0 Then
            fnDebug("Main - Odd number of C replacements entries.  Should be even " & x, 5, False, True, True, False, False, 100000, 10000000)
            ReDim PgmReplaceCharsAR(0)
        End If

        fnDebug("Load C Replacment chars Exit Sets=" & (UBound(PgmReplaceCharsAR) + 1) / 2, 5, False, True, True, False, False, 100000, 10000000)

        Return False

L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Load C Replace Chars Dat err=" & Ern & " " & Erd
        If MyTesting Then
            Stop : Resume
        End If
        DoErrorsNoReturn(Msg, "WARNING" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Return LoadPgmReplaceChars
    End Function
    Public Function LoadHtmlReplaceChars() As Boolean
        Dim x, i, y As Integer
        Dim xS As String = ""
        Dim xU As String

        On Error GoTo L0
        TheFFN = ProdPath & "HtmlReplaceChars.dat"
        Dim xFS As Scripting.TextStream
        If My.Computer.FileSystem.FileExists(TheFFN) Then
            fnDebug("Pre Do It - have HTML Replace Char Table", 5, False, True, True, False, False, 100000, 10000000)
            xFS = SysFileObj.GetFile(TheFFN).OpenAsTextStream(1, 0)
            xS = xFS.ReadAll()
            If Right(xS, 2) = vbCrLf Then xS = Left(xS, Len(xS) - 2)
            xS = Replace(xS, vbCrLf, ",")
            xFS.Close()
            xFS = Nothing
        Else 'substitution values - char to replace, replacement
            xS = "<p>, ,</p>, ,<br>, ,<br />, ,<li>, ,</li>, ,<ul>, "
        End If
        ' Before splitting, "\n", "\l", "\r" and "\t" become CR+LF, LF, CR and tab, so a file can
        ' name line breaks and tabs that the comma and line splitting would otherwise break up.
        xS = Replace(Replace(Replace(Replace(xS, "\n", vbCrLf), "\l", vbLf), "\r", vbCr), "\t", vbTab)

        HTMLReplaceCharsAR = Split(xS, ",")
        x = UBound(HTMLReplaceCharsAR)

        i = x Mod 2
        If i = 0 Then
            fnDebug("Main - Odd number of C replacements entries.  Should be even " & x, 5, False, True, True, False, False, 100000, 10000000)
            ReDim HTMLReplaceCharsAR(0)
        End If

        fnDebug("Load C Replacment chars Exit Sets=" & (UBound(HTMLReplaceCharsAR) + 1) / 2, 5, False, True, True, False, False, 100000, 10000000)

        Return False

L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Load C Replace Chars Dat err=" & Ern & " " & Erd
        If MyTesting Then
            Stop : Resume
        End If
        DoErrorsNoReturn(Msg, "WARNING" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Return LoadHtmlReplaceChars
    End Function
    ''' <summary>
    ''' Reads pFFn, or uses pCon as the table text when that file is missing. It then applies the
    ''' same escape translation and odd-count check as LoadHtmlReplaceChars and splits the result
    ''' into pAR.
    ''' </summary>
    Public Function LoadGenReplaceChars(pCon As String, ByRef pAR() As String, pFFn As String) As Boolean
        Dim x, i, y As Integer
        Dim xS As String = ""
        Dim xU As String

        On Error GoTo L0
        TheFFN = pFFn
        Dim xFS As Scripting.TextStream
        If My.Computer.FileSystem.FileExists(TheFFN) Then
            fnDebug("Pre Do It - have Gen Replace Char Table", 5, False, True, True, False, False, 100000, 10000000)
            xFS = SysFileObj.GetFile(TheFFN).OpenAsTextStream(1, 0)
            xS = xFS.ReadAll()
            If Right(xS, 2) = vbCrLf Then xS = Left(xS, Len(xS) - 2)
            xS = Replace(xS, vbCrLf, ",")
            xFS.Close()
            xFS = Nothing
        Else 'substitution values - char to replace, replacement
            xS = pCon
        End If
        xS = Replace(Replace(Replace(Replace(xS, "\n", vbCrLf), "\l", vbLf), "\r", vbCr), "\t", vbTab)

        pAR = Split(xS, ",")
        x = UBound(pAR)

        i = x Mod 2
        If i = 0 Then
            fnDebug("Main - Odd number of Gen replacements entries.  Should be even " & x, 5, False, True, True, False, False, 100000, 10000000)
            ReDim pAR(0)
        End If

        fnDebug("Load C Replacment chars Exit Sets=" & (UBound(pAR) + 1) / 2, 5, False, True, True, False, False, 100000, 10000000)

        Return False

L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Load Gen Replace Chars Dat err=" & Ern & " " & Erd
        If MyTesting Then
            Stop : Resume
        End If
        DoErrorsNoReturn(Msg, "WARNING" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Return LoadGenReplaceChars
    End Function
    ''' <summary>
    ''' Applies the HTMLReplaceCharsAR pairs without the "&amp;amp;"/"®" step. There is no error
    ''' guard, so the table must be loaded first: UBound on a Nothing array raises to the caller.
    ''' </summary>
    Public Function RemoveHtmlTagsNotUsed(pS As String) As String
        Dim i As Integer
        Dim xS As String = ""

        xS = pS

        i = 0
        RemoveHtmlTagsNotUsed = pS

        For i = 0 To UBound(HTMLReplaceCharsAR) Step 2
            If i + 1 > UBound(HTMLReplaceCharsAR) Then Exit For
            xS = Replace(xS, HTMLReplaceCharsAR(i), HTMLReplaceCharsAR(i + 1))
        Next i
        RemoveHtmlTagsNotUsed = xS

        i = i
    End Function
    ''' <summary>
    ''' Escapes only element text. Each stretch from a "&gt;" to the next "&lt;" has &amp;, double
    ''' quote, apostrophe, &lt;, &gt; and ’ replaced by entities, while tags and attributes are left
    ''' untouched. The text first passes through ReplaceSpecChars2Norm with an empty pTo.
    ''' </summary>
    Public Function XMLReplaceToXML(pS As String) As String
        Dim i, j, k, n, y As Integer
        Dim xP, xU, xV, xW, xX, xT As String
        Dim xY, xZ As Integer

        xP = Trim(pS)

        'since pS could be X->Y->SCS in xU need to be an atempe to fix chars
        xP = ReplaceSpecChars2Norm(xP, False, "!", "")

        i = 1

        ' The loop ends when no ">" remains at or after i. Trailing text with no following "<" is
        ' left as it is.
        Do While (i <> 0)
            i = InStr(i, xP, ">")
            If i > 0 Then
                i += 1
                j = InStr(i, xP, "<")
                If j > 0 Then
                    xV = Mid(xP, i, j - i)
                    ' "&" is replaced first, so the ampersands inside the entities added
                    ' afterwards are not escaped again.
                    xW = Replace(Replace(Replace(Replace(Replace(Replace(xV, "&", "&amp;"),
                        """", "&quot;"), "'", "&#39;"), "<", "&lt;"), ">", "&gt;"), "’", "&#39;")

                    ' k is how much the text grew. After the splice, i moves on by k; the escaped
                    ' text holds no ">", so the next search lands on the following tag. Example:
                    ' "<a>Tom & Jerry</a>" gives "Tom &amp; Jerry" with k = 4.
                    k = Len(xW) - Len(xV)
                    If k <> 0 Then
                        xP = Left(xP, i - 1) & xW & Mid(xP, j)
                        i += k
                    End If
                End If
            End If
        Loop

        XMLReplaceToXML = xP

    End Function
    ''' <summary>
    ''' Escapes the whole string as one field value, with the same entities and ampersand-first
    ''' order as XMLReplaceToXML but no tag scan, so any "&lt;" or "&gt;" is escaped too. Example:
    ''' "O'Neil &amp; Co" becomes "O&amp;#39;Neil &amp;amp; Co".
    ''' </summary>
    Public Function XMLReplaceFldToXML(pS As String) As String
        Dim i, j, k, n, y As Integer
        Dim xP, xU, xV, xW, xX, xT As String
        Dim xY, xZ As Integer

        xP = Trim(pS)

        'since pS could be X->Y->SCS in xU need to be an atempe to fix chars
        xP = ReplaceSpecChars2Norm(xP, False, "!", "")

        i = 1

        xP = Replace(Replace(Replace(Replace(Replace(Replace(xP, "&", "&amp;"),
                    """", "&quot;"), "'", "&#39;"), "<", "&lt;"), ">", "&gt;"), "’", "&#39;")
        XMLReplaceFldToXML = xP

    End Function

End Module
