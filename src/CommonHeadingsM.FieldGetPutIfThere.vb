Option Strict Off
Option Explicit On

Partial Module CommonHeadingsM
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't all return a value
#Enable Warning BC42105 ' Function doesn't all return a value
#Enable Warning BC42105 ' Function doesn't all return a value
#Enable Warning BC42105 ' Function doesn't all return a value
#Enable Warning BC42105 ' Function doesn't all return a value

#Enable Warning BC42105 ' Function doesn't all return a value
    ''' <summary>
    ''' Reads one field through TheNdxAR, always trimmed, from the module's Flds unless another
    ''' array is passed. A negative pNdx returns False and leaves pTo as it was, so callers should
    ''' not rely on pTo being cleared.
    ''' </summary>
    Public Function GetFldIfThere(ByRef pTo As String, pNdx As Short, Optional pUCase As Boolean = False, Optional pOffSet As Short = 0, Optional ByRef pOutIsDefined As Boolean = False, Optional pFlds() As String = Nothing,
            Optional pDoParseInput As Boolean = True) As Boolean
        Const CTOPROC As String = "GetFldIfThere"
        Dim daFlds() As String = Flds

        pOutIsDefined = False
        ' IsArray(Nothing) is False, so the default keeps Flds.
        If IsArray(pFlds) Then daFlds = pFlds
        If pNdx < 0 Then
            GetFldIfThere = False
        Else
            GetFldIfThere = GetIfThere(pTo, TheNdxAR, pNdx, daFlds, pUCase, pOffSet, True, pOutIsDefined, pDoParseInput)
        End If

    End Function
#Enable Warning BC42105 ' Function doesn't all return a value
    ''' <summary>
    ''' Joins the values of pHowMany consecutive program field indices starting at pNdx into pTo and
    ''' returns True if any mapped column was used. pOutReason explains a missing literal.
    ''' </summary>
    Public Function GetIfThereNewFromOtherNotUsed(ByRef pTo As String, ByRef pNdxAR() As Short,
        ByRef pNdx As Short, ByRef pFlds() As String, Optional ByRef pUCase As Boolean = False, Optional ByRef pOffset As Short = 0, Optional ByRef pOutIsDefined As Boolean = False,
        Optional ByVal pHowMany As Short = 1, Optional pSep As String = " ", Optional pTrim As Boolean = True, Optional ByRef pForceNumberAdd As Boolean = False,
        Optional pDoParseInput As Boolean = True, Optional ByRef pOutReason As String = "") As Boolean
        Dim gotsome As Boolean
        Dim icnt As Short
        Dim nofcnt As Short

        pOutIsDefined = False 'dont think i can use as well on new test
        pOutReason = ""
        On Error Resume Next
        If VarType(pTo) = vbString OrElse VarType(pTo) = vbObject Then
            pTo = ""
        Else
            pTo = 0
        End If

        On Error GoTo L2

        ' This exit skips L1, so pTo stays as the empty string set above and is not trimmed.
        If pNdx < 0 Then Exit Function


        ' The literal test here uses the passed pNdxAR, whereas GetIfThere uses TheNdxAR.
        If pNdxAR(pNdx) = TheLitNdxCon Then
            If pNdx <= UBound(TheLitsAR) Then
                pTo = TheLitsAR(pNdx)
                gotsome = True
                pOutIsDefined = True
            Else
                pOutReason = "Lit < ubound " & pNdx & ">=" & UBound(TheLitsAR)
            End If
        Else
            If pNdxAR(pNdx) >= 0 Then
                pOutIsDefined = True 'it is defined but there may be something wrong to be do italic below
                If IsArray(pFlds) Then
                    If pNdxAR(pNdx) <= UBound(pFlds) Then
                        On Error Resume Next
                        If UBound(pFlds) = 1 Then
                            icnt = icnt
                        End If
                        ern = Err.Number
                        erd = Err.Description
                        On Error GoTo L2
                        If ern = 0 Then
                            ' Only the first column is bounds-checked against pFlds; later columns
                            ' are checked only through FldsEndCol.
                            If pOffset + pNdxAR(pNdx) <= UBound(pFlds) Then
                                nofcnt = 0
                                ' A count of 1 or less becomes a single read with no separator, so
                                ' one value never gets a trailing separator.
                                If pHowMany > 1 Then
                                Else
                                    pSep = ""
                                    pHowMany = 1
                                End If
                                If pNdx = pgmFLineQty Then
                                    icnt = icnt
                                End If
                                For nofcnt = 0 To pHowMany - 1
                                    ' When FldsEndCol is positive, a column past it ends the
                                    ' loop, keeping any columns already appended.
                                    If FldsEndCol > 0 AndAlso pOffset + pNdxAR(pNdx + nofcnt) > FldsEndCol Then Exit For


                                    If pNdxAR(pNdx + nofcnt) >= 0 Then

                                        ' pTo was set to a string above, so this branch runs only
                                        ' when pForceNumberAdd is set: values are appended with no
                                        ' separator and blanks are kept, e.g. "12" and " 5" give
                                        ' "125".
                                        If pHowMany > 1 AndAlso (pForceNumberAdd OrElse VarType(pTo) <> vbString AndAlso VarType(pTo) <> vbObject) Then

                                            pTo = pTo & Trim(pFlds(pOffset + pNdxAR(pNdx + nofcnt)))
                                        Else
                                            ' Blank columns are skipped and each non-blank value
                                            ' is followed by pSep, e.g. "A", "", "B" with " "
                                            ' build "A B ".
                                            If pUCase Then
                                                If Trim(pFlds(pOffset + pNdxAR(pNdx + nofcnt))) <> "" Then
                                                    pTo = pTo & UCase(Trim(pFlds(pOffset + pNdxAR(pNdx + nofcnt)))) & pSep

                                                End If
                                            Else
                                                If Trim(pFlds(pOffset + pNdxAR(pNdx + nofcnt))) <> "" Then
                                                    pTo = pTo & Trim(pFlds(pOffset + pNdxAR(pNdx + nofcnt))) & pSep


                                                End If
                                            End If
                                        End If
                                        gotsome = True
                                    End If
                                Next

                                ' Removes the one trailing separator, turning "A B " into "A B".
                                If pSep <> "" AndAlso Right(pTo, Len(pSep)) = pSep Then
                                    pTo = Left(pTo, Len(pTo) - Len(pSep))


                                End If
                            End If
                        End If
                    End If
                Else
                End If



            End If
        End If
L1:
        ' Reached on the normal path and again after an error has been reported, so both paths
        ' trim the same way.
        If pTrim Then
            pTo = Trim(pTo)
        End If
        GetIfThereNewFromOtherNotUsed = gotsome
        Exit Function
' Logs the error with the approximate record number incnt - 1, asks Yes/No, then resumes at L1 and
' returns whatever was gathered. With MyTesting set it breaks into the debugger and exits instead.
L2:
        ern = Err.Number
        erd = Err.Description
        msg = "Get If There err=" & ern & " " & erd & ", apx rec#=" & incnt - 1
        If MyTesting Then
            Stop
            Exit Function
            Resume
        End If
        ErrorLogHandling.DoErrorsNoReturn(msg, "ERROR" & vbTab & CStr(incntWorkingOn) & vbTab & vbTab & incnt - 1 & vbTab & vbTab & vbTab & msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume L1
    End Function
    ''' <summary>
    ''' Reads one mapped column, optionally uppercased and passed through ParseInput, then trimmed.
    ''' It returns True for a literal or for an in-range column, even an empty one, and False when
    ''' the field is unmapped, the array is missing or empty, or the column is out of range.
    ''' pOutIsDefined is True only for a mapped column, not for a literal.
    ''' </summary>
    Public Function GetIfThere(ByRef pTo As String, pNdxAR() As Short,
        pNdx As Short, pFlds() As String, Optional pUCase As Boolean = False,
        Optional pOffSet As Short = 0, Optional pTrim As Boolean = True,
        Optional ByRef pOutIsDefined As Boolean = False,
        Optional pDoParseInput As Boolean = True) As Boolean
        Const CTOPROC As String = "GetIfThere"
        Dim icnt As Short
        Dim nofcnt As Integer
        Dim daFldBare As String = ""

        On Error GoTo L1
        pOutIsDefined = False
        pTo = ""
        ' This check comes before the literal test, so even a literal needs a field array to be
        ' passed.
        If Not IsArray(pFlds) Then
            Exit Function
        End If

        ' The literal decision always uses TheNdxAR and not pNdxAR, and TheLitsAR(pNdx) is read
        ' without a bounds check, so a short TheLitsAR raises and goes to L1.
        If TheNdxAR(pNdx) = TheLitNdxCon Then
            pTo = TheLitsAR(pNdx)
        Else

            If pNdxAR(pNdx) < 0 Then Exit Function
            pOutIsDefined = True
            On Error Resume Next
            ' This tests the passed pFlds, so an empty pFlds returns False.
            If pFlds Is Nothing OrElse pFlds.Length < 1 Then Exit Function
            If UBound(pFlds) = 1 Then
                icnt = icnt
            End If
            ern = Err.Number
            erd = Err.Description
            On Error GoTo L1
            If ern <> 0 Then
                Exit Function
            End If

            ' Example: offset 2 and mapped column 5 read pFlds(7), which needs UBound(pFlds) of at
            ' least 7.
            If pOffSet + pNdxAR(pNdx) > UBound(pFlds) Then
                Exit Function
            End If

            ' nofcnt is never changed from 0, so this checks the same column against pFlds.Length,
            ' and only when FldsEndCol is positive.
            If FldsEndCol > 0 AndAlso Not pOffSet + pNdxAR(pNdx + nofcnt) < pFlds.Length Then
                Exit Function
            End If

            If pUCase Then
                pTo = UCase(pFlds(pOffSet + pNdxAR(pNdx)))
            Else
                pTo = pFlds(pOffSet + pNdxAR(pNdx))
            End If
            ' ParseInput receives the field index and offset, and its result replaces the raw
            ' value before trimming.
            If pDoParseInput Then
                pTo = ParseInput(pTo, "", pNdx, pOffSet, False, daFldBare)


            End If

        End If

        If pTrim Then pTo = Trim(pTo)
        GetIfThere = True
        Exit Function
' After reporting, the function returns False; pTo may already hold a partly processed value.
L1:
        ern = Err.Number
        erd = Err.Description
        msg = "Get If There err=" & ern & " " & erd & ", apx rec#=" & incnt - 1
        If MyTesting Then
            Stop
            Exit Function
            Resume
        End If
        ErrorLogHandling.DoErrorsNoReturn(msg, "ERROR" & vbTab & incnt - 1 & vbTab & vbTab & vbTab & msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Exit Function
    End Function
    ''' <summary>
    ''' Writes into the module's Flds through TheNdxAR; False means the field is unmapped or its
    ''' column is beyond the array.
    ''' </summary>
    Public Function PutFldIfThere(pFrom As String, pNdx As Short, Optional pOffSet As Short = 0) As Boolean
        Const CTOPROC As String = "PutFldIfThere"
        PutFldIfThere = PutIfThere(pFrom, TheNdxAR, pNdx, Flds, pOffSet)
    End Function
    Public Function PutIfThere(pFrom As String, pNdxAR() As Short,
        pNdx As Short, ByRef pFlds() As String, Optional pOffSet As Short = 0) As Boolean
        Const CTOPROC As String = "PutIfThere"
        Dim icnt As Short


        ' This lookup runs before the error handler is set, so a pNdx outside pNdxAR raises to the
        ' caller instead of being reported here.
        If pNdxAR(pNdx) < 0 Then
            Exit Function
        End If
        On Error GoTo L1
        ' An out-of-range column leaves the array unchanged and returns False; the array is never
        ' resized.
        If pOffSet + pNdxAR(pNdx) > UBound(pFlds) Then
            Exit Function
        End If
        pFlds(pOffSet + pNdxAR(pNdx)) = pFrom

        PutIfThere = True
        Exit Function
L1:

        ern = Err.Number
        erd = Err.Description
        msg = "Put If There Err=" & ern & " " & erd
        If MyTesting Then
            Stop
            Exit Function
            Resume
        End If
        ErrorLogHandling.DoErrorsNoReturn(msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Exit Function
    End Function
#Enable Warning BC42105 ' Function doesn't all return a value
    ''' <summary>
    ''' Returns the other-options text for a field. A literal field gets its entry with no bounds
    ''' check; other fields need pNdx within OthOptsAR, or the function returns the default Nothing.
    ''' </summary>
    Public Function GetOptIfThere(pNdx As Short) As String
        Const CTOPROC As String = ""

        Dim icnt As Short


        On Error GoTo L1
        If TheNdxAR(pNdx) = TheLitNdxCon Then
            GetOptIfThere = OthOptsAR(pNdx)
            Exit Function
        End If
        ' Or evaluates both sides; an array whose upper bound is 0 counts as having no options, so
        ' element 0 is returned only for a literal field.
        If UBound(OthOptsAR) < 1 Or pNdx > UBound(OthOptsAR) Then
            Exit Function
        End If
        GetOptIfThere = OthOptsAR(pNdx)
        Exit Function
L1:
        ern = Err.Number
        erd = Err.Description
        msg = "Get Opt If There Err=" & ern & " " & erd
        If MyTesting Then
            Stop
            Exit Function
            Resume
        End If
        ErrorLogHandling.DoErrorsNoReturn(msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Exit Function
    End Function
#Enable Warning BC42105 ' Function doesn't all return a value
    ''' <summary>
    ''' Reads a field and, when its option has the form P(delimiter),NAME1,NAME2, splits the value
    ''' on the delimiter and writes each piece into the program field named at the same position.
    ''' Example: option "P(/),CITY,STATE" and data "Reno/NV" give a delimiter of "/", names CITY and
    ''' STATE, and write "Reno" and "NV".
    ''' </summary>
    Public Function DoParseMapOptsData(pNdx As Short, Optional pReportErr As Boolean = True, Optional ByRef pOutReason As String = "") As Boolean
        Const CTOPROC As String = "DoParseMapOptsData"
        Dim daData As String
        Dim AOpt As String
        Dim AOptFld As String
        Dim ADlm As String
        Dim i As Short
        Dim imax As Short
        Dim imaxopts As Short
        Dim ndx As Short
        Dim j As Short
        Dim k As Short
        Dim adatafld As String
        Dim xdata() As String
        Dim xOpts() As String
        Dim aflds() As String
        Dim Alits() As String
        Dim aterm As String
        Dim abuf As String

        On Error GoTo L2

        pOutReason = ""

        retB = 0 'new test     
        ' The Boolean result is ignored; an unmapped or negative field leaves daData empty, so
        ' nothing below runs and the function still returns True.
        GetFldIfThere(daData, pNdx) '06-10-20  was GetIfThere 
        If Left(daData, 5) = "Quote" Then
            i = i
        End If
        If daData <> "" Then
            Dim opts As String
            Dim lit As String
            ' Uppercasing also applies to the delimiter inside P(...), and Split compares
            ' case-sensitively, so a letter delimiter matches only uppercase data.
            opts = UCase(GetOptIfThere(pNdx))   'add UCases when read in - compares are upper all the time
            lit = ""
            If opts <> "" Then '# in Column 2 in sheet that says replace with next fld in quotes


                fnDebug("Do Parse Map Opts Data, entered with opts=" & opts & " data=" & daData, 5, False, True, True, False, False, 100000, 10000000L)

                If Left(opts, 2) = "P(" Then
                    ' InStr finds the first ")", so a delimiter that itself contains ")" is cut
                    ' short.
                    ndx = InStr(opts, ")")
                    ADlm = Mid(opts, 3, ndx - 3)
                    AOpt = ""
                    AOptFld = Mid(opts, ndx + 2)  'lose comma
                    xOpts = Split(AOptFld, ",")
                    xdata = Split(daData, ADlm)
                    imax = UBound(xdata)
                    imaxopts = UBound(xOpts)
                    j = 0
                    For i = 0 To imaxopts
                        adatafld = ""

                        ' Fewer data pieces than names leave adatafld blank, so later fields are
                        ' overwritten with an empty value; extra pieces beyond the names are
                        ' ignored.
                        If i <= UBound(xdata) Then
                            adatafld = xdata(i)
                        End If

                        ' An empty name, as in "P(/),,STATE", skips that data piece.
                        If xOpts(i) <> "" Then
                            ndx = GetPgmNdxFromNm(xOpts(i), False)
                            ' An unknown name stops the loop and returns False, while fields
                            ' written for earlier names keep their new values.
                            If ndx < 0 Then
                                pOutReason = "Field " & xOpts(i) & " in not in the map"
                                If pReportErr Then ErrorLogHandling.DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & CStr(incntWorkingOn) & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

                                Exit Function
                            End If
                            ' The write result is ignored, so a name whose field is unmapped, or
                            ' whose column is out of range, drops its piece silently.
                            PutFldIfThere(Trim(adatafld), ndx)
                        End If
                        j = j + 1
                    Next
                Else
                End If
            End If
        End If
        ' True is also returned when the data is empty or the option is not a P( option.
        DoParseMapOptsData = True
' The exit trace also runs after an error, when Resume L1 lands here with the result still False.
L1:
        fnDebug("Do Parse Map Opts Data Exit " & DoParseMapOptsData & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Function
' Unlike the readers above, with MyTesting set this handler breaks and then retries the failing
' line instead of exiting.
L2:
        ern = Err.Number
        erd = Err.Description
        msg = "Do Parse Map Opts Data Err=" & ern & " " & erd
        If MyTesting Then
            Stop
            Resume
        End If
        ErrorLogHandling.DoErrorsNoReturn(msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume L1
    End Function
End Module
