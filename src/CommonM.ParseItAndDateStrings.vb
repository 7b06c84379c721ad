Imports System
Imports System.Reflection
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6


Partial Module CommonM


    Public Function ParseIt(ByRef pS As String, ByRef pFlds() As String, ByRef pDLM As String _
        , Optional ByRef pOkToRedim As Boolean = True, Optional ByRef pRedimInit As Short = 30, Optional ByRef pTrim As Boolean = True _
            , Optional ByRef pStartNo As Short = 0, Optional ByRef pOutIFlds As Short = 0, Optional ByRef pOutReason As String = "") As Boolean

        Dim i As Short, Y As Short, m As Short, T1 As Short, X As Short

        On Error GoTo ErrorHandler
        retB = 0
        pOutReason = ""

        ' ParseItPrev is used only when all three "don't use" checkboxes are ticked; any other mix
        ' sends the line to ParseCSV.
        If frmSpecial.chkDontUseParseCSV.Checked = True And _
            frmSettings.chkDontUseExcelForCSV.Checked = True And _
            frmSettings.chkDontUseExcelForYahoo.Checked = True Then
            ParseIt = ParseItPrev(pS, pFlds, pDLM, pStartNo, pOkToRedim, pOutIFlds)
        Else
            'standard
            ParseIt = ParseCSV(pS, pFlds, pDLM, pOkToRedim, 90, pTrim, pStartNo, pOutIFlds)
        End If

        ' Writes a debug line only when the chosen parser returns False or pOutReason has text; a
        ' successful parse stays quiet.
        If ParseIt = False Or pOutReason <> "" Then
            fnDebug("Parse It Exit " & ParseIt & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        End If

        Exit Function
ErrorHandler:
200:    Ern = Err.Number
        Erd = Err.Description
        Msg = "Parse it err=" & Ern & " " & Erd
        If MyTesting = True Then Stop : Resume
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, MsgYesNo, MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Exit Function
    End Function
    Public Function ParseItPrev(ByRef pS As String, ByRef pFlds() As String, ByRef pDLM As String _
      , Optional ByRef pStartNo As Short = 0, Optional ByRef pOkToRedim As Boolean = True, Optional ByRef pOutIFlds As Short = 0) As Boolean

        Dim X As Short, Y As Short, Redimmed As Boolean
        Dim iLastNonEmpty As Short

        Redimmed = False
        On Error GoTo ErrorHandler

        WhereAT = "TestFld"
        ' This line exists only to test pFlds; if it is not an array, the handler catches the error
        ' (because WhereAT is "TestFld"), allocates slots 0 to 100, and carries on from the next
        ' statement.
        X = UBound(pFlds)
        WhereAT = "Not TestFld"

        ' Clears every slot so that fields from a longer line parsed earlier do not stay in the
        ' array.
        For X = 0 To UBound(pFlds)
            pFlds(X) = ""
        Next X

        ' X is where the next delimiter search starts, Y is where the current field starts, and
        ' iLastNonEmpty is the slot being filled, beginning at pStartNo.
        X = 1 : Y = 1
        iLastNonEmpty = pStartNo

        Do Until X = 0
            ' The search continues from X and ignores quotes, so a delimiter inside a quoted value
            ' still splits the field.
            X = InStr(X, pS, pDLM)

            If X = 0 Then
                X = Len(pS) + 1
                Exit Do
            End If
            pFlds(iLastNonEmpty) = Trim(Mid(pS, Y, X - Y))

            ' Only one leading quote is removed, plus a trailing quote if there is one, so inner
            ' quotes and doubled quotes stay in the text.
            If Left(pFlds(iLastNonEmpty), 1) = Chr(34) Then 'remove the quotes
                pFlds(iLastNonEmpty) = Trim(Mid(pFlds(iLastNonEmpty), 2))

                If Right(pFlds(iLastNonEmpty), 1) = Chr(34) Then
                    pFlds(iLastNonEmpty) = Trim(Left(pFlds(iLastNonEmpty), Len(pFlds(iLastNonEmpty)) - 1)) 'next char is end of line
                End If
            End If

            Y = X
            iLastNonEmpty = iLastNonEmpty + 1
            ' The next field starts one character after the delimiter, so pDLM is taken to be a
            ' single character.
            Y = X + 1
            X = X + 1
        Loop

        ' Stores the text after the last delimiter; for `"a",b` with "," this gives slot 0 = a and
        ' slot 1 = b, and the index that is reported is 1.
        pFlds(iLastNonEmpty) = Trim(Mid(pS, Y, X - Y))
        If Left(pFlds(iLastNonEmpty), 1) = Chr(34) Then 'remove the quotes
            pFlds(iLastNonEmpty) = Trim(Mid(pFlds(iLastNonEmpty), 2))

            If Right(pFlds(iLastNonEmpty), 1) = Chr(34) Then
                pFlds(iLastNonEmpty) = Trim(Left(pFlds(iLastNonEmpty), Len(pFlds(iLastNonEmpty)) - 1)) 'next char is end of line
            End If
        End If
        If Not IsNothing(pOutIFlds) Then
            ' The reported value is the index of the last slot written, not the number of fields;
            ' with pStartNo 0 it equals the field count minus one.
            pOutIFlds = iLastNonEmpty
            FldsEndCol = pOutIFlds
        Else
            iFlds = iLastNonEmpty
            FldsEndCol = iFlds
        End If
        ParseItPrev = True
        Exit Function
ErrorHandler:
200:    Ern = Err.Number
        Erd = Err.Description
        Msg = "Parse it err=" & Ern & " " & Erd
        If WhereAT = "TestFld" Then 'not an array
            ReDim pFlds(100)
            Resume Next
        End If
        ' Error 9 means the line has more fields than the array has slots; when resizing is
        ' allowed, the array is grown once per call to hold every field of the line (one more
        ' than its delimiters, from pStartNo) and the failing store is run again.
        If Ern = 9 Then ' subscript err
            If pOkToRedim = True Then
                If Redimmed = False Then
                    Redimmed = True
                    ReDim Preserve pFlds(pStartNo + UBound(Split(pS, pDLM)))
                    Resume
                End If
            End If
        End If
        If MyTesting = True Then Stop : Resume
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, MsgYesNo, MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Exit Function
    End Function
    Public Function YYYYmmDD(ByRef pDate As Date, Optional ByRef pYY As Boolean = False) As String

        Dim i As Short, d As Short, X As Short
        Dim Y As String
        Dim YYYY As String
        Dim mm As String
        Dim DD As String

        ' In two-digit mode the year is padded to two digits and then only its last two digits are
        ' kept, so a four-digit year loses its century.
        If pYY = True Then
            Y = VB6.Format(Year(pDate), "00")
            If Len(Y) > 2 Then Y = Right(Y, 2)
            YYYY = Y
        Else
            YYYY = VB6.Format(Year(pDate), "0000")
        End If

        mm = VB6.Format(Month(pDate), "00")
        DD = VB6.Format(DateAndTime.Day(pDate), "00")

        ' Month and day are always padded to two digits, so month 3 comes out as 03.
        YYYYmmDD = YYYY & "-" & mm & "-" & DD
    End Function
    Public Function YYYYmmDDTime(ByRef pDate As Date _
                    , Optional ByRef pYY As Boolean = False _
                    , Optional ByVal pSep As String = "T") As String

        Dim i As Short, d As Short, X As Short
        Dim Y As String
        Dim YYYY As String
        Dim mm As String
        Dim DD As String
        Dim TT As String = ""
        Dim hhmmss As String = ""
        Dim hh As String = ""
        Dim mn As String = ""
        Dim ss As String = ""


        If pYY = True Then
            Y = VB6.Format(Year(pDate), "00")
            If Len(Y) > 2 Then Y = Right(Y, 2)
            YYYY = Y
        Else
            YYYY = VB6.Format(Year(pDate), "0000")
        End If

        mm = VB6.Format(Month(pDate), "00")
        DD = VB6.Format(DateAndTime.Day(pDate), "00")
        hh = Format(Hour(pDate), "00")
        mn = Format(Minute(pDate), "00")
        ss = Format(Second(pDate), "00")

        ' Builds the same date part as YYYYmmDD, then adds pSep and the time in 24-hour hh:mm:ss
        ' form, with each part padded to two digits.
        YYYYmmDDTime = YYYY & "-" & mm & "-" & DD & pSep & hh & ":" & mn & ":" & ss
    End Function
    Function GetDateTimeString(Optional ByRef pDt = Nothing, Optional ByRef pTm = Nothing _
        , Optional ByRef pOutDate = Nothing, Optional ByRef pOutTime = Nothing) As String

        Dim d As Date, t2 As Date, loc As Object, loc2 As Object
        Dim takeout As Object, TimePart As Object, DtStr As Object
        Dim B2 As Integer
        Dim hr As Short, mn As Short, ss As Short

        GetDateTimeString = ""

        On Error GoTo ErrorHandler

        pOutDate = ""
        pOutTime = ""
        ' If a date or time argument is given but IsDate rejects it, the code jumps to ParseDtErr,
        ' which returns "" and leaves both outputs as "".
        If Not IsNothing(pDt) Then
            If IsDate(pDt) = False Then
                GoTo ParseDtErr
            End If
        End If
        If Not IsNothing(pTm) Then
            If IsDate(pTm) = False Then
                GoTo ParseDtErr
            End If
        End If
        ' The date defaults to today and the time to the current time when the matching argument
        ' is missing.
        d = Today()
        If Not IsNothing(pDt) Then
            d = CType(pDt, Date)
        End If
        t2 = TimeOfDay
        takeout = Trim(pDt)
        ' A space, or failing that a "T", in pDt marks a time part; if that part is a valid time
        ' it is used and pTm is ignored, and if it is not valid the current time is kept.
        loc = InStr(takeout, " ")
        If loc = 0 Then
            loc = InStr(takeout, "T")
        End If
        If loc > 0 Then
            TimePart = Trim(Mid(takeout, loc + 1))
            If IsDate(TimePart) Then
                t2 = CType(TimePart, Date)
            End If
            TimePart = ""
        Else
            If Not IsNothing(pTm) Then
                t2 = CType(pTm, Date)
            End If
        End If

        takeout = t2

        DtStr = VB6.Format(Val(CStr(Year(d))), "0000") & VB6.Format(Val(CStr(Month(d))), "00") & VB6.Format(Val(CStr(DateAndTime.Day(d))), "00")
        loc2 = Split(takeout, ":")
        loc = UBound(loc2)
        B2 = 0

        hr = Hour(takeout)
        mn = Minute(takeout)
        ss = Second(takeout)
        TimePart = VB6.Format(hr, "00") & VB6.Format(mn, "00") & VB6.Format(ss, "00")

        ' The return value is yyyymmdd_hhmmss; pOutDate gets the same date as yyyy-mm-dd and
        ' pOutTime the time as hh:mm:ss, cut out of the padded strings by position.
        takeout = DtStr & "_" & TimePart
        pOutDate = Left(DtStr, 4) & "-" & Mid(DtStr, 5, 2) & "-" & Right(DtStr, 2)
        pOutTime = Left(TimePart, 2) & ":" & Mid(TimePart, 3, 2) & ":" & Right(TimePart, 2)
        GetDateTimeString = takeout

' A successful run also reaches this label and simply exits with the result it has already set.
ParseDtErr:
        Exit Function

ErrorHandler:
200:    Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Date time String Err=" & Ern & " " & Erd
        If MyTesting = True Then Stop : Resume
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, MsgYesNo, MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Exit Function

    End Function

End Module
