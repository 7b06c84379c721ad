
Module SpecialCharReplacmentsM
    ''' <summary>
    ''' Entity for a literal ampersand; the routines below use it when they escape or unescape
    ''' "&amp;".
    ''' </summary>
    Public AmpXMLStr As String = "&amp;"
    ''' <summary>
    ''' An ampersand escaped twice, which shows up when text that already holds "&amp;amp;" is
    ''' escaped again; several routines collapse it back to a single "&amp;amp;".
    ''' </summary>
    Public AmpAmpXMLStr As String = "&amp;amp;"

    ''' <summary>
    ''' Collapses each "&amp;amp;amp;" to "&amp;amp;" in one pass over incoming XML; it does not
    ''' decode any other entity.
    ''' </summary>
    Public Function SpecialFixConvertXMLin(ByVal pXML As String) As String
        Dim I As Integer = 0
        Dim L As Int32 = 0
        Dim S As String = ""
        Dim W As String = pXML

        W = Replace(W, AmpAmpXMLStr, AmpXMLStr)
        Return W
    End Function

    ''' <summary>
    ''' Turns every "+" into "%2B", so a query value keeps its plus sign instead of being read as a
    ''' space.
    ''' </summary>
    Public Function CleanURL(ByVal pURL As String) As String
        Dim W As String = pURL
        W = Replace(W, "+", "%2B")
        Return W
    End Function

    ''' <summary>
    ''' Builds the shared entity table in SpecCharRepAR as pairs: an even index holds the entity and
    ''' the next index holds its plain character. The convert routines walk it with Step 2 in both
    ''' directions.
    ''' </summary>
    Public Sub SpecCharHouseKeeping()
        ' SpecCharNdx is the next free slot while the table is filled, and the last used index
        ' when the routine ends.
        SpecCharNdx = 0
        ' Allocates room for 50 pairs, then trims to size at the end.
        ReDim SpecCharRepAR(SpecCharNdx + 100)
        SpecCharRepAR(SpecCharNdx) = "&copy;"
        ' The plain side carries a trailing space, so converting to XML only matches "©" when a
        ' space follows it.
        SpecCharRepAR(SpecCharNdx + 1) = "© "
        SpecCharNdx += 2
        SpecCharRepAR(SpecCharNdx) = "&reg;"
        SpecCharRepAR(SpecCharNdx + 1) = "®"
        SpecCharNdx += 2
        ' The "&amp;" pair comes before "&lt;", "&gt;" and "&quot;", so decoding turns "&amp;lt;"
        ' into "&lt;" and then into "<".
        SpecCharRepAR(SpecCharNdx) = AmpXMLStr
        SpecCharRepAR(SpecCharNdx + 1) = "&"
        SpecCharNdx += 2
        SpecCharRepAR(SpecCharNdx) = "&acute;"
        SpecCharRepAR(SpecCharNdx + 1) = "´"
        SpecCharNdx += 2
        SpecCharRepAR(SpecCharNdx) = "&lt;"
        SpecCharRepAR(SpecCharNdx + 1) = "<"
        SpecCharNdx += 2
        SpecCharRepAR(SpecCharNdx) = "&gt;"
        SpecCharRepAR(SpecCharNdx + 1) = ">"
        SpecCharNdx += 2
        SpecCharRepAR(SpecCharNdx) = "&quot;"
        SpecCharRepAR(SpecCharNdx + 1) = Chr(34)
        SpecCharNdx += 2

        SpecCharRepAR(SpecCharNdx) = "&#8482;"
        SpecCharRepAR(SpecCharNdx + 1) = "™"
        SpecCharNdx += 2

        ' Eight pairs fill indexes 0 to 15, so SpecCharNdx moves from 16 to 15. The loops run "0
        ' To SpecCharNdx Step 2" and read Y+1, which needs the table's last index here, not its
        ' count.
        SpecCharNdx -= 1
        ReDim Preserve SpecCharRepAR(SpecCharNdx)
    End Sub

    ''' <summary>
    ''' Converts text between entity form and plain characters with the shared table. "A" decodes
    ''' entities to plain text and "X" encodes plain characters as entities; any other value only
    ''' gets the ampersand clean-up at L1. For "A", the options also fold accented letters, swap "?"
    ''' for pConvertQ2, mask characters above 127 and strip CDATA markers.
    ''' </summary>
    Public Function SpecCharConvertNew(ByRef pS As String, ByRef pConverTo As String,
                                   Optional ByRef pConvertASCIAcc As Boolean = False,
                                   Optional ByRef pConvertQ2 As String = "™",
                                   Optional pHexRemove As Boolean = False,
                                   Optional pRemoveOver127 As Boolean = False,
                                   Optional pRemoveOver127Char As String = "_",
                                   Optional pRemoveCDATA As Boolean = True,
                                    Optional ByRef pOutReason As String = "") As String
        ' Clears the shared status flag, which ReplaceWithinCDATA sets to 2 when the user stops
        ' it.
        retB = 0
        pOutReason = ""
        Dim Y As Integer = 0
        SpecCharConvertNew = pS
        Dim W As String = pS
        Dim X As String = ""

        X = pS

        ' Empty input skips all conversion, and the ampersand clean-up at L1 leaves it empty.
        If X = "" Then GoTo L1

        If pHexRemove Then
            ' Numeric entities are decoded first, so the ones ReplaceHexCtls produces go through
            ' the table replacements below.
            W = ReplaceHexCtls(W)
        End If

        ' The table is built once, the first time it is needed. A positive SpecCharNdx means it
        ' already exists. A negative value makes the loops below run zero times.
        If SpecCharNdx > 0 Then
        ElseIf SpecCharNdx = 0 Then
            SpecCharHouseKeeping()
            If SpecCharNdx < 0 Then SpecCharNdx = -3
        Else
            'We came back into this runtime session so no need to redo the two arrays
        End If

        If pConverTo = "A" Then
            If pConvertASCIAcc Then
                ' With pDoEach and pDoAmps on and pToXML off, accented letters fold to ASCII,
                ' "&amp;" becomes "&" and "®" becomes "TM ".
                W = ReplaceSpecChars(W, False, "!", True, True, False)
            End If

            For Y = 0 To SpecCharNdx Step 2
                W = Replace(W, SpecCharRepAR(Y), SpecCharRepAR(Y + 1))
            Next
            ' Every literal "?" becomes pConvertQ2, which is "™" by default. Passing an empty
            ' string leaves question marks alone.
            If pConvertQ2 <> "" Then W = Replace(W, "?", pConvertQ2)
            If pRemoveOver127 Then
                For Y = 1 To Len(W)
                    ' Asc gives the code in the current ANSI code page, so "above 127" means any
                    ' non-ASCII character in that page. The Mid statement overwrites the character
                    ' in place.
                    L = Asc(Mid(W, Y, 1))
                    If L > 127 Then Mid(W, Y, 1) = pRemoveOver127Char
                Next
            End If

            If pRemoveCDATA Then
                If W.Contains("<!CDATA[") OrElse W.Contains("<![CDATA[") Then
                    Y = Y
                    ' Both bracket forms of the opening marker are removed, along with every "]]>"
                    ' in the text, not just the ones that close a CDATA block.
                    W = Replace(Replace(W, "<!CDATA[", ""), "]]>", "")
                    W = Replace(Replace(W, "<![CDATA[", ""), "]]>", "")
                End If
            End If
        ElseIf pConverTo = "X" Then
            W = Replace(W, "&", AmpXMLStr)
            For Y = 0 To SpecCharNdx Step 2
                ' Encodes in table order, plain value to entity. "&" is escaped before the loop,
                ' so the entities added here keep a single ampersand.
                If SpecCharRepAR(Y) <> AmpXMLStr Then W = Replace(W, SpecCharRepAR(Y + 1), SpecCharRepAR(Y))
            Next
        End If

L1:
        ' Even after encoding, a "&amp;amp;" pair collapses to "&amp;".
        W = Replace(W, AmpAmpXMLStr, AmpXMLStr)

        If pConverTo = "A" Then
            ' In "A" mode, any "&amp;" still left becomes a plain "&".
            W = Replace(W, AmpXMLStr, "&")
        End If
        SpecCharConvertNew = W
    End Function

    ''' <summary>
    ''' Does the same table conversion as SpecCharConvertNew without its optional steps. It leaves
    ''' "&amp;amp;" encoded in "A" mode, and on an error it returns the input unchanged.
    ''' </summary>
    Public Function MakeCleanXML(ByRef pS As String, ByRef pConverTo As String,
                                   Optional ByRef pConvertASCIAcc As Boolean = False,
                                   Optional ByRef pConvertQ2 As String = "™") As String
        Dim Y As Int16 = 0
        MakeCleanXML = pS
        Dim W As String = pS
        Dim X As String = ""

        X = pS

        On Error GoTo L0
        If SpecCharNdx > 0 Then
        ElseIf SpecCharNdx = 0 Then
            SpecCharHouseKeeping()
            If SpecCharNdx < 0 Then
                SpecCharNdx = -3
            End If
        Else
            'We came back into this runtime session so no need to redo the two arrays
        End If

        If pConverTo = "A" Then
            If pConvertASCIAcc Then
                W = ReplaceSpecChars(W, False, "!", True, True, False)
            End If

            ' Y is an Int16, which the 16-entry table fits easily.
            For Y = 0 To SpecCharNdx Step 2
                W = Replace(W, SpecCharRepAR(Y), SpecCharRepAR(Y + 1))
            Next
            ' Every literal "?" becomes pConvertQ2 here too; an empty string leaves question marks
            ' alone.
            If pConvertQ2 <> "" Then W = Replace(W, "?", pConvertQ2)
        ElseIf pConverTo = "X" Then
            W = Replace(W, "&", AmpXMLStr)
            For Y = 0 To SpecCharNdx Step 2
                If SpecCharRepAR(Y) <> AmpXMLStr Then W = Replace(W, SpecCharRepAR(Y + 1), SpecCharRepAR(Y))
            Next
        End If

        ' Collapses "&amp;amp;" to "&amp;" whichever direction was chosen.
        W = Replace(W, AmpAmpXMLStr, AmpXMLStr)
        Return W

' Logs the error; in a testing run it stops in the debugger and retries the failing line.
' Otherwise it logs again with the partly converted text and hands back the original input.
L0:
        Ern = Err.Number
        Erd = Err.Description()
        Msg = "Make Clean XML Err=" & Ern & " " & Erd
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
        If MyTesting Then
            Stop
            Resume
        End If
        fnDebug(Msg & vbCrLf & W, 5, False, True, True, False, False, 100000, 10000000)

        Return pS

    End Function

    ''' <summary>
    ''' Replaces numeric character references with the character they stand for. It finds the first
    ''' "&amp;#", reads digits up to the next ";" after it, and splices in Chr of the value.
    ''' Each pass continues the search just after the previous "&amp;#", and there are at most six
    ''' passes.
    ''' </summary>
    Public Function ReplaceHexCtls(pS) As String
        'Example: <WebStoreItemDescription>&#x4b;</WebStoreItemDescription>
        Dim XX123 As Integer
        Dim W As String
        Dim X As String
        Dim Y As Integer
        Dim SemiC As Integer
        Dim Cnt As Integer
        Dim TtlNum As Integer
        Dim SmallNum As Integer
        Dim OneNum As Integer
        Dim AscNum As Integer
        Dim AStr As String
        Dim Replacement As String
        Dim FirstBrack As Int16
        Dim LenStr As Int16
        Dim AscA As Int16 = Asc("a")
        Dim AscU As Int16 = Asc("A")
        Dim AscZero As Int16 = Asc("0")
        Dim Ltr As String
        Dim Srch As Boolean
        Dim L As Int16

        On Error GoTo L0

        X = "123&#39;"
        X = "123&#x4b;456" & X & "9876"
        ' The return value is set to the input before anything else, so both an empty input and
        ' the error path give back the text unchanged.
        ReplaceHexCtls = pS
        If pS = "" Then Exit Function

        X = pS
        W = X
        Y = 1

        ' Longest digit run accepted: fewer than FirstBrack digits, which is 3 for decimal. Each
        ' hex reference seen raises the limit by one for the rest of the call.
        FirstBrack = 4
        LenStr = Len("&#")
        X = pS
        Dim Strt As Int16
        Dim SrchFrom As Integer = 1
        ' Strt caps the loop at six passes, so at most six references are decoded in one call.
        Do Until (Y = 0) Or (Strt > 5)
            Strt += 1
            TtlNum = 0
            LenStr = Len("&#")
            Cnt = 0
            Srch = False
            ' Y moves from the position of "&" to the first digit. For "ab&#39;c", "&" is at 3 and
            ' the digits start at 5.
            Y = InStr(SrchFrom, W, "&#")
            If Y > 0 Then
                SrchFrom = Y + 1
                Y = Y + Len("&#")
                ' SemiC is the first ";" after the digits' start, and Cnt is the number of characters
                ' between the digits' start and that semicolon.
                SemiC = InStr(Y, W, ";")
                If SemiC > 0 Then
                    Cnt = SemiC - Y
                    ' A lowercase "x" marks a hex reference. The start skips past it and LenStr
                    ' grows to 3, covering "&#x", for the splice below.
                    If Mid(W, Y, 1) = "x" Then '0-9 and a-f
                        FirstBrack += 1
                        Srch = True
                        Y += 1
                        Cnt -= 1
                        LenStr += 1
                    End If
                    If Cnt < FirstBrack Then
                        SemiC += 1
                        X = Mid(W, Y, Cnt)
                        If Srch Then
                            X = LCase(X)
                            ' Reads hex digits from right to left with weights 1, 16, 256 and so
                            ' on. For "2f", f gives 15 times 1 and 2 gives 2 times 16, for a total
                            ' of 47.
                            For L = Len(X) To 1 Step -1
                                Ltr = Mid(X, L, 1)
                                AscNum = 16 ^ (Len(X) - L)
                                If (Ltr >= "0") And (Ltr <= "9") Then
                                    OneNum = Asc(Ltr) - AscZero
                                    SmallNum = OneNum * AscNum
                                    TtlNum += SmallNum
                                Else
                                    ' After LCase, a letter's value is its offset from "a" plus
                                    ' 10, so "a" through "f" give 10 to 15.
                                    OneNum = Asc(Ltr) - AscA
                                    SmallNum = (OneNum + 10) * AscNum
                                    TtlNum += SmallNum
                                End If
                                Y = Y
                            Next
                            ' A value above 255 ends all decoding for this call and leaves the
                            ' reference as it is.
                            If TtlNum > 255 Then Exit Do
                            Replacement = Chr(TtlNum)
                            Y = Y
                        Else
                            ' A decimal reference is converted from its digit text straight to the
                            ' character code.
                            Replacement = Chr(X)

                        End If
                        ' Y - LenStr - 1 is the number of characters before "&"; the tail starts
                        ' just past ";". With "ab&#39;c", this keeps "ab", adds Chr(39) and
                        ' appends "c".
                        X = Left(W, Y - LenStr - 1) & Replacement & Mid(W, SemiC)
                        W = X
                    End If
                End If
                ' The next pass searches on from just after this "&", so references that are
                ' skipped because they are too long are not found again.
                Y = 1
            End If
        Loop

        Return W

L0:
        Ern = Err.Number
        Erd = Err.Description()
        Msg = "Replace Hex Ctls Err=" & Ern & " Hex(" & Hex(Ern) & ") " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
    End Function

    ''' <summary>
    ''' Folds accented and other non-ASCII characters to plain text. It then applies the user's
    ''' pairs in ReplaceCharsAR and, optionally, escapes or unescapes ampersands. For empty input it
    ''' exits before assigning a result, so the function returns Nothing.
    ''' </summary>
    Public Function ReplaceSpecChars(ByRef pS As String,
                                     Optional ByRef pAll As Boolean = False,
                                     Optional ByRef pRepChar As String = "!",
                                     Optional ByRef pDoAmps As Boolean = True,
                                     Optional ByRef pDoEach As Boolean = True,
                                     Optional ByRef pToXML As Boolean = False) As String
        Dim W As Integer = 0
        Dim X As Integer = 0
        Dim Y As Integer = 0
        Dim Z As Integer = 0
        Dim A As Integer = 0

        On Error GoTo L200
        Dim ACH As String

        Dim Repl As String = pS
        ACH = pS
        If pS = "" Then Exit Function

        If pDoEach Then
            ' Chr maps codes 128 to 255 through the ANSI code page, so the trailing notes name the
            ' characters these codes have there.
            ACH = Replace(ACH, Chr(186), " ") 'masculine ordinal
            ACH = Replace(ACH, Chr(160), " ") 'no-break space
            ACH = Replace(ACH, Chr(188), " 1/4 ") ' 1/4
            ACH = Replace(ACH, Chr(189), " 1/2 ") ' 1/2
            ACH = Replace(ACH, Chr(190), " 3/4 ") ' 3/4
            ACH = Replace(ACH, Chr(193), "A") 'Aacute
            ACH = Replace(ACH, Chr(209), "N") 'Ntilde
            ACH = Replace(ACH, Chr(211), "O") 'Oacute
            ACH = Replace(ACH, Chr(223), "ss") 'szlig
            ACH = Replace(ACH, Chr(228), "a") 'auml
            ACH = Replace(ACH, Chr(229), "a") 'aring
            ACH = Replace(ACH, Chr(232), "e") 'egrave
            ACH = Replace(ACH, Chr(233), "e") 'eacute
            ACH = Replace(ACH, Chr(237), "i") 'iacute
            ACH = Replace(ACH, Chr(241), "n") 'ntilde
            ACH = Replace(ACH, Chr(252), "u") 'uuml
        End If

        If pAll Then
            ' With pAll on, anything in 129 to 255 that the list above did not fold becomes
            ' pRepChar.
            For W = 129 To 255
                ACH = Replace(ACH, Chr(W), pRepChar)
            Next
        End If

        W = -9
        On Error Resume Next
        ' Resume Next lets UBound fail on an unallocated array without leaving the routine. W
        ' stays -9 in that case, and the pairs are skipped.
        W = UBound(ReplaceCharsAR)
        Ern = Err.Number
        Erd = Err.Description()
        On Error GoTo L200

        ' A pair needs at least two elements, so the array must have an upper bound above 0. Each
        ' even index is the text to find and the next index is its replacement.
        If (Ern = 0) And (W > 0) Then
            Y = UBound(ReplaceCharsAR)

            For W = 0 To Y Step 2
                ' If the array has an odd number of elements, the last one has no partner and is
                ' ignored.
                If W + 1 > UBound(ReplaceCharsAR) Then Exit For
                ACH = Replace(ACH, ReplaceCharsAR(W), ReplaceCharsAR(W + 1))
                W = W
            Next
        End If

        If pDoAmps Then
            If pToXML Then
                ' Escaping every "&" turns an existing "&amp;" into "&amp;amp;", and L155 folds
                ' that back. Both directions also turn "®" into "TM ".
                ACH = Replace(Replace(ACH, "&", AmpXMLStr), "®", "TM ")
            Else
                ACH = Replace(Replace(ACH, AmpXMLStr, "&"), "®", "TM ")
            End If
        End If

L155:   ACH = Replace(ACH, AmpAmpXMLStr, AmpXMLStr)

        Repl = ACH
L150:   Return Repl

L200:
        Ern = Err.Number
        Erd = Err.Description()
        Msg = "Collection Replace Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
        ' After an error, the function returns Repl, which still holds the original input.
        Resume L150
    End Function

    ''' <summary>
    ''' Removes elements whose opening tag is followed at once by its matching closing tag, as in
    ''' "&lt;a&gt;&lt;/a&gt;". It first drops all line breaks and shrinks runs of spaces so that
    ''' tags written on separate lines sit next to each other. Scanning starts after pStartHere; if
    ''' that text is missing, only the whitespace changes are made.
    ''' </summary>
    Public Function RemoveBlankTags(ByVal pXML As String, Optional ByVal pStartHere As String = "<web:InventoryItemSubmit>") As String
        Dim XML As String = pXML
        Dim XMLTag As String = ""
        Dim XMLTagOut As String = ""

        Dim Z As String

        Dim Y As Integer = 0
        Dim W As Integer = 0
        Dim StartHere As Integer = 0 'The index that starts the below for the pStartHere

        Dim L As Integer = 0
        Dim Y_st As Integer = 0
        Dim Y_sp As Integer = 0 'Start is L, stop is Y_sp

        XML = Replace(Replace(Replace(XML, vbCrLf, ""), vbCr, ""), vbLf, "")
        XML = Replace(Replace(XML, "   ", " "), "  ", " ") 'Fix sometimes tags are separated for all 3 rns and causes mismatch below

        Y = InStr(XML, pStartHere)
        If Y > 0 Then
            Y += Len(pStartHere)
        End If
        Dim tagtext As String

        While (Y <> 0) And (Y < Len(XML))
            Y = InStr(Y, XML, "<")
            If Y > 0 Then
                W = InStr(Y + 1, XML, ">")
                If W > 0 Then
                    L = W + 1
                    ' tagtext is everything between "<" and ">", attributes included. A tag with
                    ' attributes, a closing tag or a self-closing tag never finds a matching "</"
                    ' + tagtext, so it is kept.
                    tagtext = Mid(XML, Y + 1, W - Y - 1)
                    Y_sp = InStr(L, XML, "</" & tagtext)
                    Y = Y
                    If Y_sp > 0 Then
                        Z = Mid(XML, L, Y_sp - L)
                        If Z = "" Then
                            Y = Y
                        End If
                        ' An element is empty only if the closing tag starts right where the
                        ' opening tag ends. Nothing, not even a space, may sit between them.
                        If Y_sp - L = 0 Then
                            ' The cut runs from "<" through the closing tag's ">", whose length is
                            ' tagtext plus 3. For "<a></a>" starting at 1, the text resumes at 4 +
                            ' 1 + 3 = 8.
                            XML = Left(XML, Y - 1) & Mid(XML, Y_sp + Len(tagtext) + 3)
                            ' After a cut, the scan steps back one place, so the tag that now sits
                            ' where the cut began is read next.
                            Y -= 1
                        Else
                            Y += 1
                        End If
                    Else
                        Y += 1
                    End If
                Else
                    Y += 1
                End If
            End If
        End While

        Return XML

    End Function

    ''' <summary>
    ''' Escapes text for use as an XML value. "&amp;" goes first, so the "&amp;quot;" and
    ''' "&amp;#39;" added later are not escaped again. Angle brackets become "&amp;lt;" and
    ''' "&amp;gt;", and the result is trimmed.
    ''' </summary>
    Public Function XMLReplaceFldToXMLNew(ByVal pS As String) As String
        Dim W As Integer = 0
        Dim X As Integer = 0
        Dim Y As Integer = 0
        Dim Z As Integer = 0
        Dim A As Integer = 0
        Dim S As String = ""
        Dim XML As String = ""
        Dim XMLTag As String = ""
        Dim XMLTagOut As String = ""
        Dim XMLTagOne As String = ""
        Dim XMLTagUse As String = ""

        XML = Trim(pS)
        W = 1

        Dim Srch As Boolean = False

        XML = Replace(Replace(Replace(Replace(Replace(Replace(XML, "&", AmpXMLStr), Chr(34), "&quot;"), Chr(39), "&#39;"), "<", "&lt;"), ">", "&gt;"), "’", "&#39;")
L1:
        Return XML

L0:
        Ern = Err.Number
        Erd = Err.Description()
        Msg = "XML Replace To Err=" & Ern & " " & Erd

        If MyTesting Then
            Stop
            Resume
        End If

        B = ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume L1
    End Function

    ''' <summary>
    ''' Works like ReplaceSpecChars, but always folds the listed characters and has no empty-input
    ''' check. Unless pTo is "XML", it also unescapes "&amp;amp;" and turns "®" into "TM ". Errors
    ''' raised before the On Error line reach the caller.
    ''' </summary>
    Public Function ReplaceSpecChars2Norm(ByRef pS As String, Optional ByRef pAll As Boolean = False, _
    Optional ByRef pRepChar As String = "!", Optional ByVal pTo As String = "") As String
        Dim X As Integer = 0
        Dim Y As Integer = 0
        Dim Z As Integer = 0
        Dim A As Integer = 0
        Dim B As Integer = 0

        Dim ACH As String

        Dim Repl As String = pS
        ACH = pS

        ACH = Replace(ACH, Chr(186), " ") 'masculine ordinal
        ACH = Replace(ACH, Chr(160), " ") 'no-break space
        ACH = Replace(ACH, Chr(188), " 1/4 ") ' ¼
        ACH = Replace(ACH, Chr(189), " 1/2 ") ' ½
        ACH = Replace(ACH, Chr(190), " 3/4 ") ' ¾
        ACH = Replace(ACH, Chr(193), "A") 'Aacute
        ACH = Replace(ACH, Chr(209), "N") 'Ntilde
        ACH = Replace(ACH, Chr(211), "O") 'Oacute
        ACH = Replace(ACH, Chr(223), "ss") 'szlig
        ACH = Replace(ACH, Chr(228), "a") 'auml
        ACH = Replace(ACH, Chr(229), "a") 'aring
        ACH = Replace(ACH, Chr(232), "e") 'egrave
        ACH = Replace(ACH, Chr(233), "e") 'eacute
        ACH = Replace(ACH, Chr(237), "i") 'iacute
        ACH = Replace(ACH, Chr(241), "n") 'ntilde
        ACH = Replace(ACH, Chr(252), "u") 'uuml


        If pAll Then
            For X = 129 To 255
                ACH = Replace(ACH, Chr(X), pRepChar)
            Next
        End If

        On Error Resume Next
        X = -9
        ' Resume Next lets UBound fail on an unallocated array; X then stays -9 and the user's
        ' pairs are skipped.
        X = UBound(ReplaceCharsAR)
        Ern = Err.Number
        Erd = Err.Description()
        On Error GoTo L200
        If (Ern = 0) And (X > 0) Then
            Y = UBound(ReplaceCharsAR)
            For X = 0 To Y Step 2
                If X + 1 > UBound(ReplaceCharsAR) Then Exit For
                ACH = Replace(ACH, ReplaceCharsAR(X), ReplaceCharsAR(X + 1))
            Next
        End If

        If pTo <> "XML" Then
            ACH = Replace(Replace(ACH, AmpXMLStr, "&"), "®", "TM ")
            If InStr(ACH, "®") > 0 Then

                Y = Y 'oh oh "®" slipped through
            End If
        End If
L155:
        ACH = Replace(ACH, AmpAmpXMLStr, AmpXMLStr)
        Repl = ACH
L150:   Return Repl

L200:
        Ern = Err.Number
        Erd = Err.Description()
        Msg = "Replace Spec Chars Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        CommonM.B = ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        ' After an error, processing continues at L155 with whatever ACH holds at that point.
        Resume L155
    End Function

    ''' <summary>
    ''' Changes every "/" and ":" in the given text to pChar. It works on the whole string, so pass
    ''' just the tag name.
    ''' </summary>
    Public Function XMLTagNameReplaces(ByVal pXML As String, Optional pChar As String = "_") As String
        'RULE Tag Names can't have / or : in them even in XML
        Dim ReturnStr As String = Replace(Replace(pXML, "/", pChar), ":", pChar)
        Return ReturnStr
    End Function

    ''' <summary>
    ''' Inside each CDATA block, from its opening marker to the next pEndStr, line breaks and tabs
    ''' become the literal text "\n", "\r", "\l" and "\t". This keeps the value on one line, and
    ''' DoReplace later turns these back into spaces or control characters.
    ''' </summary>
    Public Function ReplaceWithinCDATA(ByVal pS As String, Optional pCDATAstr As String = "<![CDATA[", Optional pEndStr As String = "]]", Optional ByRef pOutReason As String = "") As String
        Dim W As Int32 = 1
        Dim Y As Int32 = 0
        Dim X As String = ""
        Dim Z As String = ""

        On Error GoTo L0

        If pS = "" Then GoTo L3

        Dim SearchesCtr As Int16 = 0

        ' The search moves forward by the marker's length after each block. The loop ends when no
        ' marker is left or the position reaches the end of the text.
        While (W >= 1) AndAlso (W < pS.Length)
            W = InStr(W, pS, pCDATAstr)
            If W > 0 Then
                SearchesCtr += 1
                ' Every 10,000 matches the loop calls DoEvents to let the interface respond. If
                ' the user has set bStop, it clears the flag, sets retB to 2 and stops with the
                ' text converted so far.
                If SearchesCtr > 9999 Then
                    SearchesCtr = 0
                    DoEvents()
                    If bStop Then
                        bStop = False
                        retB = 2
                        Exit While
                    End If
                End If
                Y = InStr(W, pS, pEndStr)
                If Y > 0 Then
                    X = Mid(pS, W, Y - W)
                    Z = Mid(pS, Y)
                    ' CRLF is replaced before CR and LF on their own, so a Windows line break
                    ' becomes one "\n", not "\r\l". For example, "a", CRLF, "b" becomes "a\nb".
                    X = Replace(Replace(Replace(Replace(X, vbCrLf, "\n"), vbCr, "\r"), vbLf, "\l"), vbTab, "\t")
                    Y = Y

                    pS = Left(pS, W - 1) & X & Z
                    Y = Y
                End If
                W = W + pCDATAstr.Length
            End If
        End While

L3:     Return pS

L0:
        Ern = Err.Number
        Erd = Err.Description()
        Msg = "Replace Within CDATA Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        B = ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        ' After an error, the routine returns pS with whatever blocks were already converted.
        Resume L3
    End Function

    ''' <summary>
    ''' Applies the find-and-replace rows from the settings form, then handles the escaped control
    ''' characters and the {TAB}, {CR}, {LF} and {NL} tokens, and trims the result. When thisPV is
    ''' below 7 or the input is empty, it returns the input unchanged.
    ''' </summary>
    Public Function DoReplace(ByRef pS As String, Optional ByRef pOutReason As String = "") As String
        Dim W As Integer = 0
        Dim X As Integer = 0
        Dim Y As Integer = 0
        Dim Z As Integer = 0
        Dim A As Integer = 0

        On Error GoTo L2
        retB = 0
        pOutReason = ""

        Dim Repl As String = pS
        Dim FindStr As String
        Dim ACH As String = pS
        Dim ACU As String
        Dim SC As String
        Dim SU As String
        Dim SW As String
        Dim MatchCase As Boolean
        Dim LeftMost As Boolean
        Dim AV As String()
        Dim FndNdx As Int16
        Dim WordNdx As Int16

        If thisPV < 7 Then
            GoTo L1
        End If

        If pS = "" Then GoTo L1
        SC = pS

        If MyTesting Then
            If (pS.ToLower.Contains("&amp;")) OrElse (pS.ToLower.Contains("\n")) Then
                X = X
            End If
        End If

        For FndNdx = 0 To FormSettings.txtReplaceFnd.Count - 1
            ' Each row's find text is split on spaces, and every word is replaced on its own by
            ' the row's replacement. A find of "red blue" with "X" therefore changes both "red"
            ' and "blue" to "X".
            AV = Split(FormSettings.txtReplaceFnd(FndNdx).Text, " ")
            For WordNdx = 0 To UBound(AV)
                SU = AV(WordNdx)
                SW = SU
                ' A row only takes effect when its chkReplaceDesc box is checked; empty words from
                ' repeated spaces are skipped.
                If (SU <> "") And FormSettings.chkReplaceDesc(FndNdx).Checked Then
                    MatchCase = FormSettings.chkReplaceMatchCase(FndNdx).Checked
                    LeftMost = FormSettings.chkReplaceLeftMost(FndNdx).Checked

                    ACH = SC
                    ' Without match case, both the word and the working copy are upper-cased just
                    ' for the search; SC keeps the original casing.
                    If Not MatchCase Then
                        SU = UCase(SU)
                        ACH = UCase(ACH)
                    End If

                    FindStr = FormSettings.txtReplaceFnd(FndNdx).Text
                    If Not MatchCase Then FindStr = UCase(FindStr)
                    ' Left-most mode compares the full find text against the start of the string.
                    ' On a match it overwrites as many leading characters as the current word has,
                    ' then moves on to the next word.
                    If LeftMost Then             'see if we're at the first spot in the string only
                        If Left(ACH, Len(FindStr)) = FindStr Then
                            ACU = FormSettings.cboReplaceWith(FndNdx).Text
                            Y = 1
                            Repl = Left(SC, Y - 1) & ACU _
                            & Mid(SC, Y + Len(SU))
                            ACH = Repl                    'for our next time thru
                            SC = Repl
                        End If

                        Continue For
                    End If

                    Y = InStr(ACH, SU)
                    If Y > 0 Then
                        ACU = Trim(FormSettings.cboReplaceWith(FndNdx).Text)
                        ' Replacement text that starts with "{" has its tokens expanded to real
                        ' tab, CR, LF or CRLF characters.
                        If Left(ACU, 1) = "{" Then
                            ACU = Replace(Replace(Replace(Replace(ACU, "{TAB}", vbTab), "{CR}", vbCr), "{LF}", vbLf), "{NL}", vbCrLf)
                        End If
                        ' Every occurrence of the word is replaced. The comparison is binary with
                        ' match case on and text-based without it, and the result is trimmed.
                        Repl = Trim(Replace(SC, SW, ACU, 1, -1, If(MatchCase, CompareMethod.Binary, CompareMethod.Text)))

                        ACH = Repl
                        SC = Repl
                    End If
                End If
            Next
        Next

        If MyTesting Then
            If InStr(SC, "\l") > 0 Then X = X
        End If


        ' Handles the literal "\n", "\l", "\r" and "\t" made by ReplaceWithinCDATA: either spaces
        ' or real control characters, depending on which box is checked. If neither is checked,
        ' they stay as text.
        If FormSettings.chkReplaceStandardCtlChrsWithSpace.Checked Then
            SC = Replace(Replace(Replace(Replace(SC, "\n", " "), "\l", " "), "\r", " "), "\t", " ")
        ElseIf FormSettings.chkReplaceStandardCtlChrsWithCtlChars.Checked Then
            SC = Replace(Replace(Replace(Replace(SC, "\n", vbCrLf), "\l", vbLf), "\r", vbCr), "\t", vbTab)
        End If
        SC = Replace(Replace(Replace(Replace(SC, "{TAB}", vbTab), "{CR}", vbCr), "{LF}", vbLf), "{NL}", vbCrLf)

        Repl = Trim(SC)

L1:     'We dont want it reset to "" if the fields are now empty

        ' pOutReason is cleared at entry, so this log is only written after the error handler has
        ' set it.
        If pOutReason <> "" Then
            fnDebug("Do Replace Exit " & Repl & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        End If
        Return Repl

L2:
        Ern = Err.Number
        Erd = Err.Description()
        pOutReason = "Do Replace Load Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        ErrorLogHandling.DoErrorsNoReturn(pOutReason, "INFO" & vbTab & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        ' After an error the routine resumes at L1, and Repl holds the result of the last
        ' replacement that finished.
        Resume L1

    End Function

    ''' <summary>
    ''' Collapses "&amp;amp;amp;" to "&amp;amp;" in a single pass, so one level of double escaping
    ''' is removed. For example, "&amp;amp;amp;amp;" becomes "&amp;amp;amp;".
    ''' </summary>
    Public Function XMLFixBad(pXML As String) As String
        Dim W As String = pXML
        Dim X As Integer

        If MyTesting Then
            X = InStr(pXML, AmpAmpXMLStr)
            If X > 0 Then
                X = X
            End If

        End If
        W = Replace(W, AmpAmpXMLStr, AmpXMLStr)
        If MyTesting Then
            X = InStr(W, AmpAmpXMLStr)
            If X > 0 Then
                X = X
            End If

        End If
        Return W
    End Function


End Module
