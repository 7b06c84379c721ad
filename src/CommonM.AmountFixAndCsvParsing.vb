Imports System.Web
Imports Microsoft.VisualBasic.Compatibility
Imports Scripting
Imports Microsoft.Office.Interop.Excel
Imports System.Net.Mail
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security

Partial Module CommonM

#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Region "Fix"
    'there are several fix procedures, Fix, FixInv, FixAmt, FixVal
    '  FixInv - Fixes the customer's PO to just the characters that are valid for an invoice number
    '  Fix left and right - to just cleanup the quotes and blank spaces that come from the spreadsheet.

    'out goes the invalid quote combinations.
    '  FixVal takes out $ and FixAmount takes out ,

    Public Function FixAmt(ByRef pAmt As String, Optional ByRef pbGood As Boolean = Nothing, Optional ByRef pBlankIsErr As Boolean = True)
        Dim InvoiceTemp As String 'temp holding place for the scan of the invoice
        Dim J As Integer
        On Error GoTo L0
        ' pbGood is a Boolean, a value type, so IsNothing on it is False and this branch always
        ' runs.
        If Len(pAmt) = 0 Then
            If Not IsNothing(pbGood) Then
                Dim i As Integer
                i = pBlankIsErr
                ' When blanks count as errors, Nothing is returned and pbGood keeps whatever value
                ' the caller passed in.
                If pBlankIsErr Then Return Nothing
                pbGood = True
            End If
            Return Nothing   'for val() this will equal 0
        End If
        ' Accounting negatives such as "(12.50)" become "-12.50)" here, and the next line drops
        ' the ")" to give "-12.50".
        If Left(pAmt, 1) = "(" Then 'make it a negative number
            pAmt = "-" & Mid(pAmt, 2)
        End If
        pAmt = Replace(pAmt, ")", "")
        ' Example: "$1,234.50" loses the comma here and the dollar sign next, leaving "1234.50".
        pAmt = Replace(pAmt, ",", "")
        pAmt = Replace(pAmt, "$", "")
        ' Only all-lower or all-upper tags are removed, so a mixed-case tag such as "<Br>" stays
        ' in the text and fails the numeric test.
        pAmt = Replace(pAmt, "</b>", "")
        pAmt = Replace(pAmt, "</B>", "")
        pAmt = Replace(pAmt, "</br>", "")
        pAmt = Replace(pAmt, "</BR>", "")
        pAmt = Replace(pAmt, "<b>", "")
        pAmt = Replace(pAmt, "<B>", "")
        pAmt = Replace(pAmt, "<br>", "")
        pAmt = Replace(pAmt, "<BR>", "")
        ' pAmt is ByRef, so the caller keeps the partly cleaned text even when 0 is returned.
        If IsNumeric(pAmt) = False Then
            If Not IsNothing(pbGood) Then pbGood = False
            Return 0
        End If
        If Not IsNothing(pbGood) Then pbGood = True
        ' Returns the cleaned string, not a number; FixVal turns it into a number with Val.
        Return pAmt
L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Fix Amt err=" & Ern & " " & Erd
        ' In testing, break into the debugger and then retry the failing statement; otherwise fall
        ' through and return Nothing.
        If MyTesting Then Stop : Resume
    End Function


    Public Function FixValRemoveCurrencyCode(ByRef pS As String, Optional ByRef pOutCurrencyCode As String = "", Optional ByRef pOutCurrencyNdx As Short = -3) As String
        '4/12/11
        '11/4/17 
        Dim i As Integer, X As Short
        FixValRemoveCurrencyCode = pS
        ' pOutCurrencyNdx stays -18 when no code is split off, becomes -20 when a code is split
        ' but not found in the table, and otherwise holds the matching index.
        pOutCurrencyNdx = -18
        Dim S As String = Trim(pS)
        X = InStr(S, " ")
        ' A space at position 2 to 4 means a prefix of one to three characters. Example: "USD
        ' 5.00" gives X=4, code "USD" and remainder "5.00".
        If X > 1 And X < 5 Then 'there is a currency code in the amount
            pOutCurrencyCode = Trim(Left(S, X - 1))
            S = Trim(Mid(S, X + 1))
            pOutCurrencyNdx = -20
            ' Case-insensitive search of the first CurrencyNdx entries of CurrencyCodeAR; the
            ' first match wins.
            If CurrencyNdx > 0 Then
                Dim tcc As String = UCase(pOutCurrencyCode)
                For X = 0 To CurrencyNdx - 1
                    If tcc = UCase(CurrencyCodeAR(X)) Then
                        pOutCurrencyNdx = X
                        Exit For
                    End If
                Next
            End If
        End If
        ' Returns the trimmed remainder and leaves pS unchanged, even though it is passed ByRef.
        FixValRemoveCurrencyCode = S
    End Function

    Public Function FixVal(ByRef pAmt As Object, Optional ByRef pbGood As Boolean = Nothing, Optional ByRef pBlankIsErr As Object = True)
        Dim J As Integer
        Dim bGood As Boolean
        On Error GoTo L0
        ' The token is the cleaned text, 0 for non-numeric input, or Nothing for blank input.
        Dim token As Object = FixAmt(pAmt, bGood, pBlankIsErr)
        FixVal = Val(token)
        ' For a blank with pBlankIsErr True, FixAmt never sets bGood, so it keeps its initial
        ' False.
        If Not IsNothing(pbGood) Then pbGood = bGood
        Exit Function
L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Fix Val err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
    End Function
#End Region
    ''' <summary>
    ''' Fills pFlds from index pStartNo and returns True. When a badly quoted line is reported and
    ''' abandoned, or an error is trapped, it returns False.
    ''' </summary>
    Public Function ParseCSV(ByRef pS As String, ByRef pFlds() As String, Optional ByRef pDLM As String = ",", Optional ByRef pOkToRedim As Boolean = True, Optional ByRef pRedimInit As Short = 90, Optional ByRef pTrim As Boolean = True, Optional ByRef pStartNo As Short = 0, Optional ByRef pOutIFlds As Short = -999) As Boolean
        Dim J As Integer = 0, j2 As Integer, EndLenS As Integer, F As String, FX As Integer, qtCnt As Integer, B As Boolean = False, qtStartPosition As Integer
        Dim N As Integer, mc As Integer, Sx As Integer = 0, K As Integer = pStartNo, X As Integer, ts As Integer
        On Error GoTo L9
        ' -9 stays in place if the function exits before the end.
        If Not IsNothing(pOutIFlds) Then pOutIFlds = -9
        B = False : F = ""
        EndLenS = Len(pS) + 1
        ' UBound on an array that was never allocated raises error 9; Resume Next leaves it in Ern
        ' so the next test can allocate the array.
        On Error Resume Next
        N = UBound(pFlds)
        Ern = Err.Number : Erd = Err.Description
        On Error GoTo L9
        ' Without the redim flag, the array is reallocated at its current size, which clears old
        ' values.
        If pOkToRedim Or Not IsArray(pFlds) Or Ern = 9 Then
            ReDim pFlds(pRedimInit)
        Else
            ReDim pFlds(UBound(pFlds))
        End If
        ' X is advanced by hand inside the body to skip characters already used; B is True while
        ' inside a quoted field.
        For X = 1 To Len(pS)
            If B Then
                If Mid(pS, X, 2) = DDQ Then
                    F = F & """" : X = X + 1
                Else
                    If Mid(pS, X, 1) = """" Then
                        ' qtCnt is set to 1 when a quote opens, so a closing quote brings it to 0.
                        ' It drops below zero only when B stayed set after the last recovery path,
                        ' and then the line is reported and parsing stops.
                        qtCnt = qtCnt - 1
                        If qtCnt < 0 Then 'or qtCnt > 1 Then
                            If MyTesting Then Stop
                            Msg = "Parse CSV, Invalid formated msg, Apx Rec#=" & InCnt
                            DoErrorsNoReturn(Msg, "ERROR" & vbTab & InCntWorkingOn & Ts2 & Msg, MsgYesNoCancelStop, vbYesNoCancel, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
                            If retB = DialogResult.Cancel Then
                                frmMain.lblMsg.Text = "Import Stopped (121) " & frmMain.lblMsg.Text : Exit Function
                            End If
                            Exit Function
                        ElseIf qtCnt = 0 Then
                            '7/27/20 
                            If pOkToRedim And K > UBound(pFlds) Then ReDim Preserve pFlds(K + 10)
                            If pTrim Then F = Trim(F)
                            If K > UBound(pFlds) And pOkToRedim Then ReDim Preserve pFlds(K + 1)
                            pFlds(K) = F : K = K + 1 : F = ""
                            ' A closing quote must be followed by the delimiter or be the last
                            ' character. Otherwise the recovery below runs.
                            If Not Mid(pS, X + 1, 1) = pDLM And X < EndLenS - 1 Then
                                If MyTesting Then Stop
                                fnDebug("Parse CSV, Improperly formated field apx rec#" & InCntWorkingOn & vbNewLine & pS, 5, False, True, True, False, False, 100000, 10000000L)
                                ' Find the next delimiter and step back two characters to look at
                                ' what precedes it.
                                ts = InStr(X, pS, pDLM)
                                If ts > 0 Then
                                    'debug a messed up quote
                                    ts = ts - 2 : If ts > 0 Then
                                        If Mid(pS, ts, 2) = """" & pDLM Then
                                            B = False : X = X + 1
                                        Else
                                            ' Example: for `"ab"x,c`, X=4 and ts=4, and `"x` is
                                            ' not quote-delimiter. So K steps back, X returns to
                                            ' the opening quote mc=1, and L0 stores `"ab"x`
                                            ' unquoted up to j2=6. Parsing then goes on with "c".
                                            K = K - 1 : X = mc
                                            j2 = InStr(ts + 2, pS, pDLM) : B = False : GoTo L0
                                        End If
                                    End If
                                Else
                                    ' No delimiter follows the stray text, so the line is reported
                                    ' and abandoned.
                                    Msg = "Parse CSV, Invalid formated msg, Apx Rec#=" & InCnt
                                    DoErrorsNoReturn(Msg, "ERROR" & vbTab & InCntWorkingOn & Ts2 & Msg, MsgYesNoCancelStop, vbYesNoCancel, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
                                    If retB = DialogResult.Cancel Then
                                        frmMain.lblMsg.Text = "Import Stopped (121) " & frmMain.lblMsg.Text : Exit Function
                                    End If
                                    Exit Function
                                End If
                            Else
                                ' Normal close: skip the delimiter that follows the quote.
                                B = False : X = X + 1
                            End If
                        End If
                    Else
                        F = F & Mid(pS, X, 1)
                    End If
                End If
            Else
                ' Record where the quote opened in mc for recovery; the quote itself is not added
                ' to F.
                If Mid(pS, X, 1) = """" Then B = True : qtCnt = 1 : mc = X : GoTo L6
                ' Example "a,,b": fields "a", "" and "b". A trailing delimiter adds no empty
                ' field, because the loop ends at the last character.
                j2 = InStr(X, pS, pDLM)
L0:
                ' No more delimiters, so the field runs to the end; EndLenS is the length plus
                ' one.
                If j2 = 0 Then j2 = EndLenS
                F = Mid(pS, X, j2 - X)
                If pOkToRedim And K > UBound(pFlds) Then ReDim Preserve pFlds(K + 10)
                If pTrim Then F = Trim(F)
                pFlds(K) = F : K = K + 1 : F = ""
                X = j2
            End If
L6:
        Next X
        ' With pStartNo 0 this is the field count minus one.
        iFlds = K - 1  'make to zero startng
        ' pOutIFlds gets K, one past the last filled index.
        If Not IsNothing(pOutIFlds) Then pOutIFlds = K
        ' Fields still wrapped in quotes, such as those stored by recovery, lose the outer pair
        ' and have doubled quotes collapsed. Scanning starts at 0, not pStartNo.
        For K = 0 To iFlds
            If Left(pFlds(K), 1) = """" And Right(pFlds(K), 1) = """" And Len(pFlds(K)) > 1 Then
                pFlds(K) = Mid(pFlds(K), 2, Len(pFlds(K)) - 2)
                pFlds(K) = Replace(pFlds(K), DDQ, """")
            End If
        Next
        If iFlds > 0 Then FldsEndCol = iFlds
        ' When the array has spare slots, FldsEndCol becomes one less than its upper bound.
        If UBound(pFlds) > FldsEndCol Then FldsEndCol = UBound(pFlds) - 1
        ParseCSV = True
L8:        Exit Function
L9:
        Ern = Err.Number : Erd = Err.Description
        Msg = "Parse CSV err=" & Ern & " " & Erd
        'Ern=9 means subscript out of range, if pFlds(K) > 100 then resize
        If WhereAT = "TestFld" And Ern = 13 Then ReDim pFlds(100) : Resume Next
        ' In testing, break, then leave through L8 returning False.
        If MyTesting Then Stop : Resume L8 : Resume
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, MsgYesNo, vbYesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume L8
    End Function


    ''' <summary>
    ''' Same character walk with untyped parameters. Any closing quote not followed by a delimiter
    ''' is reported and the line abandoned. There is no UBound guard, no final quote-stripping pass
    ''' and no FldsEndCol update.
    ''' </summary>
    Public Function oldParseCSV(ByRef pS, ByRef pFlds, Optional ByRef pDLM = ",", Optional ByRef pOkToRedim = True, Optional ByRef pRedimInit = 30, Optional ByRef pTrim = True, Optional ByRef pStartNo = 0, Optional ByRef pOutIFlds = Nothing) As Boolean
        Dim EndLenS As Short, F As String, FX As Integer, qtCnt As Short, B As Boolean = False, qtStartPosition As Integer
        Dim J As Integer = 0, J2 As Short, J3, mc As Integer, Sx As Integer = 0, K As Short = pStartNo, X As Object, ts As Integer
        On Error GoTo L0
        If Not IsNothing(pOutIFlds) Then pOutIFlds = -9
        B = False : F = ""
        EndLenS = Len(pS) + 1
        ' Without pOkToRedim the caller's array must already be allocated.
        If pOkToRedim Then ReDim pFlds(pRedimInit)
        For X = 1 To Len(pS)
            If B Then
                If Mid(pS, X, 2) = DDQ Then
                    F = F & """" : X = X + 1
                Else
                    If Mid(pS, X, 1) = """" Then
                        qtCnt = qtCnt - 1
                        If qtCnt < 0 Then 'or qtCnt > 1 Then
                            If MyTesting Then Stop
                            Msg = "Parse CSV, Invalid formated msg, Apx Rec#=" & InCnt
                            DoErrorsNoReturn(Msg, "ERROR" & vbTab & InCntWorkingOn & Ts2 & Msg, MsgYesNoCancelStop, vbYesNoCancel, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
                            If retB = DialogResult.Cancel Then
                                frmMain.lblMsg.Text = "Import Stopped (121) " & frmMain.lblMsg.Text : Exit Function
                            End If
                            Exit Function
                        ElseIf qtCnt = 0 Then
                            If pOkToRedim And K > UBound(pFlds) Then ReDim Preserve pFlds(K + 10)
                            If pTrim Then F = Trim(F)
                            If K > UBound(pFlds) And pOkToRedim Then ReDim Preserve pFlds(K + 1)
                            pFlds(K) = F : K = K + 1 : F = ""
                            If Not Mid(pS, X + 1, 1) = pDLM And X < EndLenS - 1 Then
                                If MyTesting Then Stop
                                Msg = "Parse CSV, Invalid formated msg, Apx Rec#=" & InCnt
                                DoErrorsNoReturn(Msg, "ERROR" & vbTab & InCntWorkingOn & Ts2 & Msg, MsgYesNoCancelStop, vbYesNoCancel, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
                                If retB = DialogResult.Cancel Then
                                    frmMain.lblMsg.Text = "Import Stopped (121) " & frmMain.lblMsg.Text : Exit Function
                                End If
                                Exit Function
                            Else
                                B = False : X = X + 1
                            End If
                        End If
                    Else
                        F = F & Mid(pS, X, 1)
                    End If
                End If
            Else
                ' L8 is the loop's Next, so the opening quote is skipped.
                If Mid(pS, X, 1) = """" Then B = True : qtCnt = 1 : GoTo L8
                J2 = InStr(X, pS, pDLM)
                If J2 = 0 Then J2 = EndLenS
                F = Mid(pS, X, J2 - X)
                If pOkToRedim And K > UBound(pFlds) Then ReDim Preserve pFlds(K + 10)
                If pTrim Then F = Trim(F)
                pFlds(K) = F : K = K + 1 : F = ""
                X = J2
            End If
L8:
        Next X
        iFlds = K - 1  'make to zero startng
        If Not IsNothing(pOutIFlds) Then pOutIFlds = K
        oldParseCSV = True
        Exit Function
L0:
        Ern = Err.Number : Erd = Err.Description
        Msg = "Parse CSV err=" & Ern & " " & Erd
        'Ern=9 means subscript out of range, if pFlds(K) > 100 then resize
        If WhereAT = "TestFld" And Ern = 13 Then ReDim pFlds(100) : Resume Next
        ' In testing, break and then retry the failing statement.
        If MyTesting Then Stop : Resume
        ' Outside testing, show the error and return False.
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, MsgYesNo, vbYesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function


End Module
