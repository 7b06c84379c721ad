Imports ADODB

Module SQLStuff
    Public Function SQLHouseKeeper() As Boolean
        Dim i As Short
        Dim v As Short
        Dim x As Short
        Dim z As Short
        Dim c As Short
        Dim e As Short
        Dim s As String
        Dim liMaxConn As Short
        Dim lsTmp1 As String
        Dim lsTmp2 As String
        Dim llRtn As Boolean
        Dim lo As Object
        Dim loMatchAR
        Dim A1 As String


        liMaxConn = 10
        ReDim SQLRsAR(liMaxConn)
        ReDim SQLCNar(liMaxConn)

    End Function
    Public Function SQLLoadFldNamesIntoAR(ByRef pRs As ADODB.Recordset, ByRef pAR As Object) As Boolean
        Dim i As Short
        Dim x As Short
        Dim z As Short
        Dim c As Short
        Dim e As Short
        Dim s As String
        Dim liMaxConn As Short
        Dim lsTmp1 As String
        Dim lsTmp2 As String
        Dim llRtn As Boolean
        Dim lo As Object
        Dim y As String

        On Error GoTo ErrorHandler
        If pRs Is Nothing Then
            Exit Function
        End If
        e = pRs.Fields.Count
        ' ReDim gives indexes 0 to e, one more than the field count, so with three fields slots 0
        ' to 2 receive names and slot 3 stays Nothing; an empty field collection gives a one-slot
        ' array and still returns True.
        ReDim pAR(e)
        For i = 0 To e - 1
            V = pRs.Fields.Item(i).Name
            ' The freshly resized array holds Nothing in every slot, which IsDBNull reports as
            ' False, so every field name is stored.
            If IsDBNull(pAR(i)) = False Then
                pAR(i) = V
            End If
        Next
        SQLLoadFldNamesIntoAR = True
        Exit Function

ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "SQL Load FldNames IntoAR Err=" & Ern & " " & Erd
        ' In testing mode Stop breaks into the debugger and Resume retries the failing statement;
        ' otherwise the error is logged through fnDebug and the function returns False.
        If MyTesting = True Then
            Stop
            Resume
        End If
        y = "SQL Load FldNames IntoAR err" & Ern & " " & Erd
        Call fnDebug(y, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function

    End Function
    Public Function SQLLoadFldsIntoAR(ByRef pRs As ADODB.Recordset, ByRef pAR As Object) As Boolean
        Dim i As Short
        Dim x As Short
        Dim z As Short
        Dim c As Short
        Dim e As Short
        Dim s As String
        Dim liMaxConn As Short
        Dim lsTmp1 As String
        Dim lsTmp2 As String
        Dim llRtn As Boolean
        Dim lo As Object
        Dim y As String

        On Error GoTo ErrorHandler

        If pRs Is Nothing Then
            Exit Function
        End If
        e = pRs.Fields.Count
        ReDim pAR(e)
        For i = 0 To e - 1
            ' Null field values are skipped, leaving that slot Nothing rather than an empty
            ' string.
            If IsDBNull(pRs.Fields.Item(i).Value) Then
                GoTo NextI
            End If
            V = pRs.Fields.Item(i).Value
            If IsDBNull(V) = False Then
                pAR(i) = V
            End If
            ' A value equal to the text NULL is turned into an empty string, so callers never see
            ' that placeholder.
            If TypeOf pAR(i) Is String AndAlso pAR(i) = "NULL" Then
                pAR(i) = ""
            End If
NextI:
        Next
        SQLLoadFldsIntoAR = True
        Exit Function

ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Load Flds into AR Err=" & Ern & " " & Erd
        ' Same handling as the field-name loader: debugger stop and retry when testing, otherwise
        ' log and return False.
        If MyTesting = True Then
            Stop
            Resume
        End If
        y = "SQL Load FldNames IntoAR err" & Ern & " " & Erd
        Call fnDebug(y, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function

    End Function
    Public Function ParseSQLSelect(ByVal pSQL As Object, ByRef pOutTablesAR As Object, ByRef pOutFldsAR As Object, ByRef pOutFldsPerAR As Object) As Boolean
        Dim i As Integer
        Dim v As Short
        Dim x As Short
        Dim z As Short
        Dim c As Short
        Dim e As Short
        Dim s As String
        Dim liMaxConn As Short
        Dim lsTmp1 As String
        Dim lsTmp2 As String
        Dim llRtn As Boolean
        Dim lo As Object
        Dim y As String
        Dim lsSQL As String
        Dim lsFldList As String
        Dim lsTableList As String
        Dim lsSQLU As String
        Dim liEnd As Integer
        Dim liFldStart As Integer
        Dim liFoundCount As Integer
        Dim liTablePosinAR As Integer
        Dim liFldPos As Integer
        Dim liRtn As Integer
        Dim liMaxTmps As Integer

        On Error GoTo ErrorHandler

        ' Outputs are reset to one-element arrays first, so a caller receives arrays even when
        ' parsing fails or the statement is not a SELECT.
        liMaxTmps = 0
        ReDim pOutTablesAR(liMaxTmps)
        ReDim pOutFldsAR(liMaxTmps)
        ReDim pOutFldsPerAR(liMaxTmps, liMaxTmps)


        lsSQL = Trim(Replace(Replace(Replace(pSQL, vbCr, " "), vbLf, " "), vbTab, " "))
        If Right(lsSQL, 1) = ";" Then
            lsSQL = Left(lsSQL, Len(lsSQL) - 1)
        End If
        ' Runs of three and then two spaces are folded into one, so single-space searches such as
        ' " FROM " can match; four spaces also end as one.
        lsSQL = Replace(Replace(lsSQL, Space(3), " "), Space(2), " ")
        lsSQL = Replace(Replace(lsSQL, " from ", " FROM "), " From ", " FROM ") 'RTN34876
        ' An empty or semicolon-only statement returns False with the reset arrays.
        If lsSQL = "" Then
            Exit Function
        End If
        lsSQLU = UCase(lsSQL)
        ' Only text starting with SELECT and a space is parsed, in any letter case; anything else
        ' returns False.
        If Left(lsSQLU, 7) = "SELECT " Then
            liRtn = InStr(lsSQLU, " FROM ")
            If liRtn > 0 Then
                ' The field list starts at position 8, just after SELECT and its space, and runs
                ' up to the FROM match; for "SELECT a.x, b.y FROM a,b" the match is at 16, giving
                ' "a.x, b.y" and tables "a,b".
                lsFldList = Trim(Mid(lsSQL, 8, liRtn - 7))
                liRtn = liRtn + Len(" FROM ")
                lsTableList = Trim(Mid(lsSQL, liRtn))
                ' The table list ends at a WHERE, GROUP BY or ORDER BY clause after it.
                For Each s In {" WHERE ", " GROUP BY ", " ORDER BY "}
                    liEnd = InStr(UCase(lsTableList), s)
                    If liEnd > 0 Then lsTableList = Left(lsTableList, liEnd - 1)
                Next
                ' Split keeps surrounding spaces, so "a.x, b.y" gives "a.x" and " b.y".
                pOutTablesAR = Split(lsTableList, ",")
                pOutFldsAR = Split(lsFldList, ",")
                ' Each table row is as wide as the whole field list so it can hold every field;
                ' unused cells stay empty.
                ReDim pOutFldsPerAR(UBound(pOutTablesAR), UBound(pOutFldsAR))
                'parse list of flds out per table
                For liTablePosinAR = 0 To UBound(pOutTablesAR)
                    ' The count restarts per table so its matches are packed from column 0 in
                    ' field-list order.
                    liFoundCount = 0
                    For liFldPos = 0 To UBound(pOutFldsAR)
                        lsSQL = pOutFldsAR(liFldPos)
                        liRtn = InStr(lsSQL, pOutTablesAR(liTablePosinAR) & ".")
                        If liRtn > 1 AndAlso Mid(lsSQL, liRtn - 1, 1) Like "[A-Za-z0-9_]" Then liRtn = 0
                        If liRtn > 0 Then
                            ' A field matches when it contains the table name followed by a dot,
                            ' and only the text after that dot is kept: for table b and " b.y" the
                            ' match at 2 moves to 3 and Mid from 4 yields "y".
                            liRtn = liRtn + Len(pOutTablesAR(liTablePosinAR))
                            pOutFldsPerAR(liTablePosinAR, liFoundCount) = Mid(pOutFldsAR(liFldPos), liRtn + 1)
                            liFoundCount = liFoundCount + 1
                        End If
                    Next
                Next
                ' True only when both SELECT and FROM were found.
                ParseSQLSelect = True
            End If
        End If
        Exit Function

ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Parse SQL Select  Err=" & Ern & " " & Erd
        If MyTesting = True Then
            Stop
            Resume
        End If
        ' Outside testing, errors are reported through DoErrorsNoReturn with a yes/no prompt, then
        ' the function returns False.
        Call DoErrorsNoReturn(Msg, "ERROR", "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
        Exit Function

    End Function


End Module
