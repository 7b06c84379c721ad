Partial Module ODBCm

    Private Sub doCSCart()

        Dim fldIdx As Short
        Dim cnt As Short
        Dim txt As String
        Dim optValues As String
        Dim rs As ADODB.Recordset
        Dim Fld0Data(), Fld1Data() As String

        ' Emptying both arrays makes ParseCSCartExtras rebuild its name list and start every
        ' result from an empty string, since it appends to ResultOptsAR.
        ReDim FndOptsAR(0)
        ReDim ResultOptsAR(0)

        If ExtrasCol > 0 Then
            txt = RSDataAR(ExtrasCol)
            ' An empty extras field jumps to TryRecID at the end of the sub, so the row is left as
            ' it is.
            If txt = "" Then GoTo TryRecID
            ' A failed parse, including one caused by an empty DBNameProductOptionID, returns
            ' through BypassPOSTrans before any query runs.
            If ParseCSCartExtras(txt) = False Then GoTo BypassPOSTrans

            For optIdx As Integer = 0 To UBound(FndOptsAR)
                If FndOptsAR(optIdx) = "" Then GoTo NextFnd

                ' Only the first non-empty name found reaches the header, since this test fails
                ' once ExtrasHdr holds text.
                If ExtrasHdr = "" Then
                    ExtrasHdr = ExtrasHdr & FndOptsAR(optIdx) & vbTab
                End If

                ' Each found name adds 20 slots to the row, and the existing values are kept.
                ReDim Preserve RSDataAR(UBound(RSDataAR) + 20)
                If FndOptsAR(optIdx) = DBNameProductOptionID And DBNameProductOptionID <> "" Then

                    ' Each item of the parsed array ends in ';', so it becomes one element holding
                    ' its key and value separated by tabs; the trailing ';' leaves a final empty
                    ' element.
                    sAR = Split(ResultOptsAR(optIdx), ";")
                    sarCnt = UBound(sAR) - 1
                    For sarIdx As Integer = 0 To sarCnt
                        sAR2 = Split(sAR(sarIdx), vbTab)
                        sarCnt = UBound(sAR)
                        For sar2Idx As Integer = 0 To sar2Cnt
                            sAR2 = Split(sAR2(sar2Idx), ";")
                            sarCnt = UBound(sAR)

                            txt = "SELECT modifier, modifier_type from " & DBTABNameProductOptionVariants & WhereCon & DBNameProductOptionID & " = " & Val(sAR2(0))
                            DOsqlString = SQLReplacements(txt, Nothing)
                            If rs IsNot Nothing AndAlso rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()
                            ' Execute writes the affected-record count into cnt, which the next
                            ' line replaces with the field count of the result.
                            rs = ODBCCon.Execute(DOsqlString, cnt)
                            cnt = rs.Fields.Count
                            ' Slot 0 receives modifier and slot 1 receives modifier_type,
                            ' following the SELECT column order; Fld1Data keeps the column names.
                            ReDim Fld0Data(cnt)
                            ReDim Fld1Data(cnt)
                            For fldIdx = 0 To cnt - 1
                                Fld1Data(fldIdx) = rs.Fields(fldIdx).Name
                                V = rs.Fields(fldIdx)
                                txt = ""
                                ' Null fields become empty strings, so the string arrays never
                                ' hold Null.
                                If Not IsNull(V) Then txt = V
                                Fld0Data(fldIdx) = txt
                            Next
                            ' A modifier_type of S negates the amount: a modifier of 5.00 with
                            ' type S is stored as -5.00.
                            If Fld0Data(1) = "S" Then Fld0Data(0) = "-" & Fld0Data(0)
                            ' Modifiers accumulate in optValues, separated by tabs, across all
                            ' items.
                            optValues = optValues & Fld0Data(0) & vbTab
                        Next

                        txt = "SELECT * from " & DBTABNameProductOptionsDesc & WhereCon & DBNameProductOptionVariantID & " = " & Split(sAR(sarIdx), vbTab)(1)
                        cnt = rs.Fields.Count
                        ReDim Fld0Data(cnt)
                        ReDim Fld1Data(cnt)
                        For fldIdx = 0 To cnt - 1
                            Fld1Data(fldIdx) = rs.Fields(fldIdx).Name
                            V = rs.Fields(fldIdx)
                            txt = ""
                            If Not IsNull(V) Then txt = V
                            Fld0Data(fldIdx) = txt
                        Next
                        optValues = optValues & Fld0Data(0) & vbTab

                    Next

                ElseIf FndOptsAR(optIdx) = DBNameSuppliersID And DBNameSuppliersID <> "" Then

                End If
NextFnd:
            Next

        End If
BypassPOSTrans:
        If rs IsNot Nothing AndAlso rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()

        Return

TryRecID:
    End Sub

    ''' <summary>
    ''' Reads a PHP-style serialized string, finds each name in FndOptsAR as a quoted key and stores
    ''' its value in the matching ResultOptsAR slot. It returns True when the scan completes. It
    ''' returns False when DBNameProductOptionID is empty or when an error is raised, including
    ''' Short overflow for a position past 32767.
    ''' </summary>
    Public Function ParseCSCartExtras(ByVal pS) As Boolean
        ParseCSCartExtras = False
        Dim pos, startPos, itemPos, scanPos As Short
        Dim colonPos, endPos As Short
        Dim src, cntText, valText, typeChr As String
        Dim itemCnt, partCnt As Integer

        On Error GoTo ErrorHandler

        If DBNameProductOptionID = "" Then
            Exit Function
        End If

        ' The list is built only when slot 0 is empty, which doCSCart's reset ensures; it holds
        ' three names and is trimmed to indexes 0 to 2, and ResultOptsAR is sized to match.
        If FndOptsAR(0) = "" Then
            pos = 5
            ReDim FndOptsAR(pos)
            pos = 0
            FndOptsAR(pos) = "supplier_id"
            pos = pos + 1
            FndOptsAR(pos) = "discount"
            pos = pos + 1
            FndOptsAR(pos) = DBNameProductOptionID
            pos = pos + 1
            pos = pos - 1
            ReDim Preserve FndOptsAR(pos)
            ReDim Preserve ResultOptsAR(pos)

        End If

        src = pS

        For optIdx As Integer = 0 To UBound(FndOptsAR)

            ' Takes the first occurrence of the name in double quotes; a name that is not present
            ' leaves its result slot unchanged.
            pos = InStr(src, """" & FndOptsAR(optIdx) & """")
            If pos > 0 Then

                ' Moves past the name and both quotes, so the next ';' ends the key and the value
                ' type starts after it.
                pos = pos + Len(FndOptsAR(optIdx)) + 2
                startPos = InStr(pos, src, ";")
                If startPos > 0 Then

                    startPos = startPos + 1

                    If Mid(src, startPos, 2) = "a:" Then
                        startPos = startPos + 2

                        itemPos = InStr(startPos, src, "{")

                        ' For a:2:{ the count text is the 2 between the colons, so itemCnt is 2.
                        cntText = Mid(src, startPos, itemPos - startPos - 1)
                        itemCnt = CInt(Val(cntText))

                        ' Each item is a key and a value; for a:1:{i:5;s:2:"10";} the item yields
                        ' 5, a tab, 10, a tab, then ';'.
                        For item As Integer = 0 To itemCnt - 1

                            If itemPos > 0 Then
                                partCnt = 2
                                itemPos = itemPos + 1
                                typeChr = Mid(src, itemPos, 1)
                                scanPos = itemPos
                                If scanPos > 0 Then
                                    scanPos = scanPos + 1
                                    If itemPos > 0 And scanPos > itemPos Then
                                        For part As Integer = 0 To partCnt - 1

                                            colonPos = InStr(scanPos, src, ":")
                                            ' A string entry carries its length before a second
                                            ' colon, so its value starts after that second colon.
                                            If typeChr = "s" Then colonPos = InStr(colonPos + 1, src, ":")
                                            If colonPos > 0 Then

                                                colonPos = colonPos + 1

                                                endPos = InStr(colonPos, src, ";")
                                                If endPos > 0 Then
                                                    valText = Mid(src, colonPos, endPos - colonPos)
                                                    ' Double quotes around string values are removed.
                                                    If Left(valText, 1) = """" And Right(valText, 1) = """" Then
                                                        valText = Mid(valText, 2, Len(valText) - 2)
                                                    End If
                                                    ResultOptsAR(optIdx) = ResultOptsAR(optIdx) & valText & vbTab
                                                End If
                                            End If

                                            ' The character after the ';' gives the type of the
                                            ' next part.
                                            scanPos = endPos + 1
                                            typeChr = Mid(src, scanPos, 1)
                                        Next

                                    End If
                                End If
                                ResultOptsAR(optIdx) = ResultOptsAR(optIdx) & ";"
                            End If
                            ' Pointing back at the last ';' lets the next item's step forward land
                            ' on its type character.
                            itemPos = scanPos - 1
                        Next
                    Else
                        ' A plain string value replaces the slot with the text between its first
                        ' pair of double quotes.
                        If Mid(src, startPos, 2) = "s:" Then
                            startPos = startPos + 2

                            itemPos = InStr(startPos, src, """")

                            cntText = Mid(src, startPos, itemPos - startPos - 1)

                            If itemPos > 0 Then
                                itemPos = itemPos + 1

                                scanPos = InStr(itemPos, src, """")
                                If scanPos > 0 Then
                                    valText = Mid(src, itemPos, scanPos - itemPos)
                                    If Left(valText, 1) = """" And Right(valText, 1) = """" Then
                                        valText = Mid(valText, 2, Len(valText) - 2)
                                    End If

                                    ResultOptsAR(optIdx) = valText
                                End If

                            End If
                        End If

                    End If
                End If

            End If

        Next

        ParseCSCartExtras = True

        Exit Function

ErrorHandler:
        ' The message carries the error number in decimal and in hex. In testing mode, execution
        ' stops and then resumes at the failing line. Otherwise the message is logged and the
        ' function returns the False set at its start.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Parse CS Cart Extras Err=" & Ern & " Hex(" & Hex(Ern) & ") " & Erd
        If MyTesting Then Stop : Resume
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)

    End Function

End Module
