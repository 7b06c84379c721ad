Partial Module awsFreshBooksStuff


#Region "FB GetTagDetData sub routine will gather line Item data"
    ''' <summary>
    ''' This constant and the next are used only as lengths of space runs between "&gt;" and "&lt;"
    ''' that GetTagDetDataDetail removes.
    ''' </summary>
    Private Const XMLGenTagOrderIdEn As Integer = 15
    ''' <summary>
    ''' Breaks every &lt;pTranTag&gt; block into rows of pDetTagDataAR, with one column per full tag
    ''' path in pDetTagHdrAR. Each block starts on a new row, and GetTagDetDataDetail may add more
    ''' rows for repeated items. It returns True on success and the default False after an error.
    ''' </summary>
    Private Function GetTagDetData(pXML As String,
                                       ByRef pDetTagHdrAR() As String,
                                       ByRef pDetTagDataAR(,) As String,
                                       ByRef pDetTagHdrNdx As Short,
                                       ByVal pThisDetTagNdx As Short,
                                       ByVal pTranTag As String,
                                       ByVal pDetTagRows As Short,
                                       Optional ByVal pFFn As String = "",
                                       Optional ByVal pReDim As Boolean = True) As Boolean

        ' Any runtime error here, or one raised from a called routine with no handler, jumps to
        ' Oops.
        On Error GoTo Oops
        Dim i As Integer, j As Integer, lineold As String, stringold As String, m As Integer
        Dim z As String = "FB XML Process Combined Entry pRedim=" & pReDim
        Call fnDebug(z)
        If MyTesting Then
            m = InStr(pXML, "> ")     '<pre>
            i = InStr(pXML, ">" & Chr(10))      '<pre> ...
            j = InStr(pXML, ">" & Chr(13))      '</invoice>...
            If m > 0 Or i > 0 Or j > 0 Then
            End If
        End If
        ' With pReDim the header count restarts at zero and the arrays are allocated at 101
        ' columns by 201 rows and 201 headers. Without it, the caller's arrays and counts are
        ' continued.
        If pReDim Then
            pDetTagHdrNdx = 0
            ReDim pDetTagDataAR(100, 200)
            pDetTagHdrNdx = 0
            ReDim pDetTagHdrAR(200)
        End If

        ' A non-blank pFFn means the XML is read from that file and pXML is ignored.
        lineold = pFFn
        If lineold = "" Then
            stringold = pXML
        Else
            If MyTesting Then
            End If
            ' File number 1 is fixed. The lines are joined with vbCrLf here and those breaks are
            ' stripped again below.
            FileOpen(1, lineold, OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
            stringold = ""
            Do While Not EOF(1)   ' Loop until end of file.
                lineold = LineInput(1)  ' Read line into variable.
                stringold = stringold & lineold & vbCrLf
            Loop
            FileClose(1)   ' Close file.
        End If
        ' vbCrLf is removed before lone CR and LF so no stray half-pair is left. Tabs go too, so
        ' the text becomes one unbroken line.
        stringold = Replace(stringold, vbCrLf, "")
        stringold = Replace(stringold, vbCr, "")
        stringold = Replace(stringold, vbLf, "")
        stringold = Replace(stringold, vbTab, "")

        Dim iEnd As Integer
        Dim iStart As Integer = 1
        ' The loop runs while iStart lies within 1 to Len(stringold).
        Do While False = (iStart <= 0 Or iStart > Len(stringold))
            ' The bare form "<tag>" is tried first. Only when it is absent is "<tag " tried, for
            ' an opening tag that carries attributes.
            iEnd = InStr(iStart, stringold, "<" & pTranTag & ">")
            If iEnd = 0 Then
                iEnd = InStr(iStart, stringold, "<" & pTranTag & " ")
            Else
            End If
            ' When neither form is found iStart becomes 0 and the loop ends.
            iStart = iEnd
            If iStart > 0 Then

                If iStart = 0 Then
                    Return GetTagDetData
                End If
                j = InStr(iStart, stringold, "</" & pTranTag & ">")
                If j = 0 Then
                    Return GetTagDetData
                End If
                ' The length takes in the closing tag, which is Len(pTranTag)+3 characters. For
                ' "invoice" starting at 1 with "</invoice>" at 50, the length is 49+10=59, which
                ' ends on position 59, the final ">".
                lineold = Mid(stringold, iStart, (j - iStart) + Len(pTranTag) + 3)
                If DoingType = FBInvoice Then
                    i = i
                End If
                If MyTesting Then
                    m = InStr(lineold, "> ")     '<pre>
                    If m > 0 Then
                    End If
                End If
                ' pDetTagRows is passed ByRef, so rows started inside the block for repeated line
                ' items advance the caller's row counter.
                If GetTagDetDataDetail(lineold, pDetTagRows,
                                pDetTagHdrAR,
                                pDetTagDataAR,
                               pDetTagHdrNdx,
                               pThisDetTagNdx) = False Then
                    i = i
                End If
                i = i
                ' Records the current LorveTorStatus against the last row used by this block.
                LorveTorStatusAR(pDetTagRows) = LorveTorStatus
                pDetTagRows = pDetTagRows + 1
                ' The scan resumes at the closing tag, and the next InStr looks for a new opening
                ' tag from there.
                iStart = j
            End If
        Loop

        ' ReDim Preserve can change only the last dimension, so only the row count is set here, to
        ' pDetTagRows. Columns keep their allocated size.
        ReDim Preserve pDetTagDataAR(UBound(pDetTagDataAR, 1), pDetTagRows)

        Return True
Oops:
        ERn = Err.Number
        Erd = Err.Description
        Msg = "XMLGen Processed Combined Err=" & ERn & " " & Erd
        ' In test mode, Stop breaks into the debugger and Resume retries the failing statement, so
        ' the log below is reached only outside testing.
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg)
        ' The function value is never assigned on this path, so it returns False.
        Return GetTagDetData
    End Function

    ''' <summary>
    ''' Walks one transaction block tag by tag, keeping a stack of open tag names in InnerLoops,
    ''' with depth Counts. Each value is stored under the stack joined with ":", in the current row.
    ''' Empty elements store "". Parent elements only push their name, so their children get longer
    ''' paths.
    ''' </summary>
    Private Function GetTagDetDataDetail(pXML As String,
                                               ByRef pDetTagRows As Short,
                                             ByRef pDetTagHdrAR() As String,
                                             ByRef pDetTagDataAR(,) As String,
                                             ByRef pDetTagHdrNdx As Short,
                                             ByVal pThisDetTagNdx As Short) As Boolean

        On Error GoTo Oops
        Dim i As Integer, j As Integer, k As Integer, lineold As String, stringold As String
        Dim iStart As Integer
        Dim iEnd As Integer, iSpace As Integer
        Dim iTI As Short
        Dim iStartClose As Integer
        Dim iCloseE As Integer
        Dim iEndClose As Integer
        Dim iNextTagClose As Integer
        Dim m As Integer
        Dim tagdataz As String
        Dim hit1 As Integer
        Dim InnerLoops() As String
        Dim Tag As String
        Dim stringqq As String
        Dim DataStartStr As String
        Dim CE As String
        Dim CheckMe As String
        Dim Counts As Short
        ' Static, so the count keeps rising across calls and names each debug dump file uniquely.
        Static XMLDebCnt As Integer
        Dim z As String = "FB Get Tag Det Data Detail Entry "
        Call fnDebug(z)

        If MyTesting Then
            m = InStr(pXML, "> ")     '<pre>
            If m > 0 Then
            End If
            XMLDebCnt = XMLDebCnt + 1
            XMLDeb(pXML, False, "", "", "FB" & XMLDebCnt & ".XML")
            Call fnDebug(pXML, , True)
        End If
        ' WhereAT is updated at each stage of the walk so the routine's progress is recorded in a
        ' shared variable.
        WhereAT = "FB GTDDD, Entry "

        ' Line breaks become spaces. Then runs of exactly 20, 15, 10, 5, 4, 3, 2 or 1 spaces
        ' between tags are removed. A run of another length survives, but it is trimmed away when
        ' read as a value.
        stringold = Replace(pXML, vbCrLf, " ")
        stringold = Replace(stringold, vbCr, " ")
        stringold = Replace(stringold, vbLf, " ")
        stringold = Replace(stringold, ">" & Space(XMLGenTagOrderStatusFilterEn) & "<", "><")
        stringold = Replace(stringold, ">" & Space(XMLGenTagOrderIdEn) & "<", "><")
        stringold = Replace(stringold, ">" & Space(XMLGenTagDetailLevEn) & "<", "><")
        stringold = Replace(stringold, ">" & Space(5) & "<", "><")
        stringold = Replace(stringold, ">" & Space(4) & "<", "><")
        stringold = Replace(stringold, ">" & Space(3) & "<", "><")
        stringold = Replace(stringold, ">" & Space(2) & "<", "><")
        stringold = Replace(stringold, "> <", "><")

        XMLGenDetLastDateTime = "1900-01-01 00:00"
        pThisDetTagNdx = -939
        Counts = 0
        ReDim InnerLoops(10)
        iStart = 1
        WhereAT = "FB GTDDD, Do loop "

        ' The loop runs while iStart lies within 1 to Len-1. InStr returning 0 below ends it.
        Do While False = (iStart <= 0 Or iStart >= Len(stringold))
            iStart = InStr(iStart, stringold, "<")

            ' A closing tag found at the scan position pops the path and is stepped over to the
            ' next "<". If that next tag is also a closing tag, it is handled in the empty-value
            ' branch, where the path is popped.
            If Mid(stringold, iStart + 1, 1) = "/" Then
                TabFNRemove(Counts, InnerLoops, stringqq, Tag, pThisDetTagNdx, pDetTagRows, pDetTagHdrAR, pDetTagDataAR, iTI, pDetTagHdrNdx)
                iStart = InStr(iStart + 2, stringold, "<")

            End If
            iNextTagClose = 0
            iEndClose = 0
            pThisDetTagNdx = -3334
            If iStart > 0 Then
                WhereAT = "FB GTDDD, iStart=" & iStart
                ' The tag name ends at the first space or ">", whichever comes first, so
                ' attributes are not part of the name. Names therefore never contain spaces, which
                ' the ":" path building relies on.
                iSpace = InStr(iStart, stringold, " ")
                iEnd = InStr(iStart, stringold, ">")
                ' k is the character just before ">". A "/" there marks a self-closing element.
                k = iEnd - 1
                If iSpace > iEnd Or iSpace = 0 Then iSpace = iEnd

                j = iEnd
                If iEnd = 0 Then
                    Return GetTagDetDataDetail
                End If
                i = iEnd
                stringqq = Trim(Mid(stringold, iStart + 1, iSpace - iStart - 1))
                ' A leading "/" is dropped so a closing tag yields the same name as its opening
                ' tag.
                If Left(stringqq, 1) = "/" Then
                    stringqq = Mid(stringqq, 2)
                End If
                If InStr(stringqq, ">") > 0 Or InStr(stringqq, "<") > 0 Then
                    i = i
                End If
                Tag = stringqq
                If Tag = "line" Or Tag = "tax2_percent" Then
                    i = i
                End If

                iStartClose = InStr(iEnd, stringold, "<" & stringqq)
                iCloseE = 0
                If iStartClose > 0 Then
                    iCloseE = InStr(iEnd, stringold, "<" & stringqq & ">")
                End If

                If iCloseE = 0 Then
                    iCloseE = iEnd + Len(stringold) + 3
                End If
                If Mid(stringold, k, 1) <> "/" Then
                    ' The value is the text between this ">" and the next "<". With no further
                    ' "<", it runs to the end of the string.
                    iEndClose = InStr(iEnd, stringold, "<")
                    If iEndClose = 0 Then
                        iEndClose = Len(stringold) + 1
                    End If
                    ' For example, "<amount> 12.50 </amount>" gives "12.50" after Trim. Then "%20"
                    ' is turned into a space.
                    CE = Mid(stringold, iEnd + 1, iEndClose - iEnd - 1)
                    CE = Trim(CE)
                    CE = Replace(CE, "%20", " ")

                    If Mid(CE, 1, XMLGenTagDetailLevEn) = "2009-06-02" Then
                        i = i
                        If Not IsDate(CE) Or (Len(CE) > XMLGenTagDetailLevEn And Mid(CE, XMLGenTagCreateDateStartEn, 1) <> " ") Then
                            i = i
                        End If
                    End If
                    pThisDetTagNdx = -321
                    If CE <> "" Then
                        If Tag = "line" Or Tag = "tax2_percent" Then
                            If iStart > 2 Then
                                CheckMe = Trim(Mid(stringold, iStart, iSpace - iStart + 1))

                            End If
                            i = i
                        End If

                        ' TagAdd2FN pushes the name and may start a new row. TagAdd2Array then
                        ' finds or creates the column for the full path and returns its index in
                        ' pThisDetTagNdx.
                        TagAdd2FN(Counts, InnerLoops, stringqq, pThisDetTagNdx, Tag, pDetTagHdrAR, iTI, pDetTagRows, pDetTagDataAR, pDetTagHdrNdx)
                        TagAdd2Array(pThisDetTagNdx,
                        stringqq, pDetTagHdrAR, pDetTagDataAR,
                       pDetTagHdrNdx, InnerLoops)
                        ' The arrays grow first, so the store below is in range for a new column
                        ' or row.
                        If pThisDetTagNdx > UBound(pDetTagDataAR, 1) Then TagRedim1(pDetTagDataAR)
                        If pDetTagRows > UBound(pDetTagDataAR, 2) Then
                            ReDim Preserve pDetTagDataAR(UBound(pDetTagDataAR, 1), pDetTagRows + 200)

                        End If
                        pDetTagDataAR(pThisDetTagNdx, pDetTagRows) = CE

                        ' Pops the name again and leaves stringqq holding the parent path.
                        TabFNRemove(Counts, InnerLoops, stringqq, Tag, pThisDetTagNdx, pDetTagRows, pDetTagHdrAR, pDetTagDataAR, iTI, pDetTagHdrNdx)

                        WhereAT = "FB GTDDD, 22222222222 "
                        ' Points just past "</Tag>". For "<qty>5</qty><x>", iEndClose=7, so the
                        ' result is 7+3+3=13, the "<" of "<x>".
                        iNextTagClose = iEndClose + Len(Tag) + 3


                    Else
                        ' An empty value covers four cases. A closing tag pops the stack. A
                        ' self-closing tag, or an opening tag followed at once by "</", gets a
                        ' column and is popped. Any other opening tag is a parent and is only
                        ' pushed.
                        WhereAT = "FB GTDDD, 33333333 "

                        If Tag = "line" Or Tag = "tax2_percent" Then
                            If iStart > 2 Then
                                CheckMe = Trim(Mid(stringold, iStart, iSpace - iStart + 1))

                            End If
                            i = i
                        End If

                        iEndClose = 0
                        If Mid(stringold, iStart + 1, 1) = "/" Then
                            TabFNRemove(Counts, InnerLoops, stringqq, Tag, pThisDetTagNdx, pDetTagRows, pDetTagHdrAR, pDetTagDataAR, iTI, pDetTagHdrNdx)
                        Else

                            If Mid(stringold, iEnd - 1, 1) = "/" Then
                                TagAdd2FN(Counts, InnerLoops, stringqq, pThisDetTagNdx, Tag, pDetTagHdrAR, iTI, pDetTagRows, pDetTagDataAR, pDetTagHdrNdx)
                                TagAdd2Array(pThisDetTagNdx,
                                    stringqq, pDetTagHdrAR, pDetTagDataAR,
                                   pDetTagHdrNdx, InnerLoops)
                                TabFNRemove(Counts, InnerLoops, stringqq, Tag, pThisDetTagNdx, pDetTagRows, pDetTagHdrAR, pDetTagDataAR, iTI, pDetTagHdrNdx)
                                i = i
                            Else
                                If Mid(stringold, iEnd + 1, 2) = "</" Then
                                    iNextTagClose = iEnd + Len(Tag) + 4

                                    TagAdd2FN(Counts, InnerLoops, stringqq, pThisDetTagNdx, Tag, pDetTagHdrAR, iTI, pDetTagRows, pDetTagDataAR, pDetTagHdrNdx)
                                    TagAdd2Array(pThisDetTagNdx,
                                    stringqq, pDetTagHdrAR, pDetTagDataAR,
                                       pDetTagHdrNdx, InnerLoops)
                                    TabFNRemove(Counts, InnerLoops, stringqq, Tag, pThisDetTagNdx, pDetTagRows, pDetTagHdrAR, pDetTagDataAR, iTI, pDetTagHdrNdx)
                                Else
                                    TagAdd2FN(Counts, InnerLoops, stringqq, pThisDetTagNdx, Tag, pDetTagHdrAR, iTI, pDetTagRows, pDetTagDataAR, pDetTagHdrNdx)
                                End If


                                WhereAT = "FB GTDDD, 555555555 "

                            End If
                        End If
                        WhereAT = "FB GTDDD, 666666666 "
                        ' Stores "" for a resolved column. Without it, a value copied from the
                        ' previous row by TagAdd2FN would remain under an empty element.
                        If pThisDetTagNdx > -1 Then

                            If pThisDetTagNdx > UBound(pDetTagDataAR, 1) Then
                                TagRedim1(pDetTagDataAR)
                            End If
                            pDetTagDataAR(pThisDetTagNdx, pDetTagRows) = ""
                        End If

                    End If
                    ' Date text is normalised by dropping a trailing "Z" and turning "T" into a
                    ' space. For example, "2015-03-04T10:20:00Z" becomes "2015-03-04 10:20:00",
                    ' which IsDate accepts.
                    tagdataz = CE
                    If Right(tagdataz, 1) = "Z" Then
                        tagdataz = Left(tagdataz, Len(tagdataz) - 1)
                    End If
                    tagdataz = Replace(tagdataz, "T", " ")
                    ' When the tag matches and the text parses, XMLGenDetLastDateTime keeps the
                    ' larger of the two dates.
                    If Tag = "payment date" And IsDate(tagdataz) Then
                        Dim thisdate As Date = CDate(tagdataz)
                        If thisdate > XMLGenDetLastDateTime Then
                            XMLGenDetLastDateTime = thisdate
                        Else
                            i = i
                        End If

                    End If


                Else
                End If
                WhereAT = "FB GTDDD, 1111111111"
                j = iEnd
                ' The next scan starts after this tag's ">" by default. After a value it starts
                ' past the closing tag instead, which skips it.
                If iEndClose > 0 And iEndClose > iEnd Then
                    k = iEndClose + Len(Tag) + 3 'tag=<message>
                    j = k
                End If

                If iNextTagClose > 0 Then
                    j = iNextTagClose
                End If
                iStart = j
                i = i
                ' The last resolved column is remembered so that TagAdd2FN can detect when an
                ' earlier column comes round again.
                If pThisDetTagNdx > -1 Then
                    iTI = pThisDetTagNdx
                End If

            End If
        Loop
        WhereAT = "FB GTDDD, End Loop "

        If MyTesting Then
            i = InStr(pXML, "Brightwater")
            If i > 0 Then
                XMLDeb(pXML, True, , , "FBXMLGenResp1623" & DoingType & ".wdp")
                i = i
            End If
        End If
        Z = "FB Get Tag Data Detail Exit "
        Call fnDebug(Z)

        Return True

Oops2:
        Z = "FB Get Tag Det Data Detail Exit "
        Call fnDebug(Z)
        Return GetTagDetDataDetail

' Logs the error together with the XML block, then returns False.
Oops:
        Ern = Err.Number

        Erd = Err.Description
        Msg = "Freshbooks Get Tag Det Data Detail Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop

            Resume
        End If
        Z = "XML=" & pXML
        Call fnDebug(Z)
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg)
        Return GetTagDetDataDetail
    End Function
    ''' <summary>
    ''' Grows both dimensions by copying: 100 more columns and 200 more rows. For example, 101x201
    ''' becomes 201x401. ReDim Preserve could change only the row dimension.
    ''' </summary>
    Private Function TagRedim1(ByRef pDetTagDataAR(,) As String) As Boolean
        'Called by TagAdd2Array
        'Redim Larger to hold a new Tag
        Dim n1 As Integer = 0, n2 As Integer = 0
        WhereAT = "FB GTDDD, TagRedim1 "
        ' temparray refers to the old array object. The ReDim below gives pDetTagDataAR a new,
        ' empty array, so the old values are still reachable for the copy.
        Dim temparray(,) As String = pDetTagDataAR
        n1 = UBound(pDetTagDataAR, 1)

        ReDim pDetTagDataAR(n1 + 100, UBound(pDetTagDataAR, 2) + 200)

        For n1 = 0 To UBound(temparray, 1)
            For n2 = 0 To UBound(temparray, 2)
                pDetTagDataAR(n1, n2) = temparray(n1, n2)
            Next n2
        Next n1

        Return True
    End Function
    ''' <summary>
    ''' Pops the top name off the path stack and rebuilds the current path in MyTag. For example, a
    ''' stack of invoice, lines, line leaves invoice:lines.
    ''' </summary>
    Private Function TabFNRemove(ByRef MyTagFNLevel As Short, ByRef MyTagFNar() As String,
                                 ByRef MyTag As String, ByRef MyTagOrigNm As String, ByRef pThisDetTagNdx As Short, ByRef pDetTagRows As Short, ByRef pDetTagHdrAR() As String, ByRef pDetTagDataAR(,) As String, ByRef iLastTagNdx As Short,
                                                                   ByRef pDetTagHdrNdx As Short) As Boolean

        Dim i As Short = 0, j As String = "", es As String = "", es1 As String = "", es1Host As String = "", stringold As String = "", erro As String = ""

        WhereAT = "FB GTDDD, TabFNRemove "
        MyTagFNLevel = MyTagFNLevel - 1

        stringold = MyTagFNar(MyTagFNLevel)
        MyTagFNar(MyTagFNLevel) = ""

        ' When depth reaches zero the stack shrinks to a single slot. TagAdd2FN grows it again on
        ' the next push.
        If MyTagFNLevel > 0 Then
        Else
            ReDim MyTagFNar(0)
        End If


        ' Trim removes the separators that empty trailing slots would leave, and each remaining
        ' space becomes ":". This works because tag names never contain spaces.
        MyTag = Trim(Join(MyTagFNar, " "))
        MyTag = Replace(MyTag, " ", ":")

        Return True

    End Function
    ''' <summary>
    ''' Pushes MyTagOrigNm onto the path stack and looks up the column for the new path. If the
    ''' column already exists at an index lower than iLastTagNdx, a repeated group has begun, so a
    ''' new row is started.
    ''' </summary>
    Private Function TagAdd2FN(ByRef MyTagFNLevel As Short, ByRef MyTagFNar() As String,
                               ByVal MyTag As String, ByRef pThisDetTagNdx As Short, ByRef MyTagOrigNm As String, ByRef pDetTagHdrAR() As String, ByRef iLastTagNdx As Short,
                                                                   ByRef pDetTagRows As Short,
            ByRef pDetTagDataAR(,) As String, ByRef pDetTagHdrNdx As Short) As Boolean

        Dim i As Short = 0

        WhereAT = "FB GTDDD, TagAdd2FN "

        ' Makes room for the push, leaving 10 spare slots past the current level.
        If MyTagFNLevel > UBound(MyTagFNar, 1) Then
            ReDim Preserve MyTagFNar(MyTagFNLevel + XMLGenTagDetailLevEn)
        End If

        MyTagFNar(MyTagFNLevel) = MyTagOrigNm

        If MyTesting Then
            If MyTagFNLevel > 1 Then
                If MyTagFNar(MyTagFNLevel) = MyTagFNar(MyTagFNLevel - 1) Then
                    i = i
                End If

            End If

        End If

        MyTagFNLevel = MyTagFNLevel + 1


        MyTag = Trim(Join(MyTagFNar, " "))
        MyTag = Replace(MyTag, " ", ":")
        pThisDetTagNdx = GetTagGetNdx(MyTag, pDetTagHdrAR, pDetTagHdrNdx)

        If pThisDetTagNdx > -1 Then
            'New Tig Appears in Sets of Data
            If pThisDetTagNdx < iLastTagNdx Then
                pDetTagRows = pDetTagRows + 1
                If pDetTagRows > UBound(pDetTagDataAR, 2) Then
                    ReDim Preserve pDetTagDataAR(UBound(pDetTagDataAR, 1), pDetTagRows + XMLGenTagDetailLevEn)
                End If
                ' The new row starts as a copy of the previous one, so the parent-level fields
                ' appear on every line-item row until they are overwritten.
                For i = 0 To UBound(pDetTagDataAR, 1)
                    pDetTagDataAR(i, pDetTagRows) = pDetTagDataAR(i, pDetTagRows - 1)
                Next i
            End If


        End If

        Return True

    End Function
    ''' <summary>
    ''' Makes sure the current path has a column. If none exists, the path is appended as the next
    ''' header, and its index is returned in pThisDetTagNdx.
    ''' </summary>
    Private Function TagAdd2Array(ByRef pThisDetTagNdx As Short, ByRef MyTag As String, ByRef pDetTagHdrAR() As String,
        ByRef pDetTagDataAR(,) As String, ByRef pDetTagHdrNdx As Short, ByRef MyTagFNar() As String) As Boolean

        WhereAT = "FB GTDDD, TagAdd2Array "
        If pThisDetTagNdx < 0 Then


            pThisDetTagNdx = GetTagGetNdx(MyTag, pDetTagHdrAR, pDetTagHdrNdx)

        End If

        If pThisDetTagNdx < 0 Then

            ' The header text is rebuilt from the full stack, so it is the whole ":" path and not
            ' the bare tag name.
            MyTag = Trim(Join(MyTagFNar, " "))
            MyTag = Replace(MyTag, " ", ":")

            If pDetTagHdrNdx > UBound(pDetTagHdrAR, 1) Then
                TagRedim1(pDetTagDataAR)
                ReDim Preserve pDetTagHdrAR(pDetTagHdrNdx + XMLGenTagDetailLevEn)
                ReDim Preserve pDetTagDataAR(UBound(pDetTagDataAR, 1), Math.Max(UBound(pDetTagDataAR, 2), pDetTagHdrNdx + XMLGenTagDetailLevEn))
            End If

            ' New headers are appended in first-seen order, so column order follows the order in
            ' which paths first appear in the XML.
            pDetTagHdrAR(pDetTagHdrNdx) = MyTag
            pThisDetTagNdx = pDetTagHdrNdx
            pDetTagHdrNdx = pDetTagHdrNdx + 1
        Else


        End If

        Return True
    End Function
    ''' <summary>
    ''' Searches linearly through the first pDetTagHdrNdx headers and returns the first exact match,
    ''' as a String. Callers convert it to a Short. When there is no match, or the header list is
    ''' empty, the negative default is returned.
    ''' </summary>
    Private Function GetTagGetNdx(pMyTag As String, pDetTagHdrAR() As String, pDetTagHdrNdx As Short) As String
        ' Return tag data
        Dim tagndx As String = "-8181" 'change to 000 for debugging
        Dim m As Integer

        For m = 0 To pDetTagHdrNdx - 1
            If pMyTag = pDetTagHdrAR(m) Then
                tagndx = m
                Exit For
            End If
        Next m
        Return tagndx
    End Function

#End Region
End Module
