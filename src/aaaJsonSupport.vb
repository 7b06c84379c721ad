Module aaaJSONSupport
    ''' <summary>
    ''' Returns the text between "tag": and the next comma, with quotes and spaces optionally
    ''' removed. Every failure gives an empty string and sets pOutReason, except a value longer than
    ''' pMaxLen, which gives an empty string and no reason.
    ''' </summary>
    Public Function GetJsonVal(pFromJSONStr As String, pTag As String, Optional pMaxLen As Integer = -5, Optional pRemoveDQs As Boolean = True, _
                                Optional pTrim As Boolean = True, Optional ByRef pOutHasDQs As Boolean = False, Optional ByRef pOutReason As String = "") As String
        Dim i As Integer, x As Integer
        Dim tVal As String = ""
        Dim tMsg As String = ""
        Dim tTemp As String = ""
        Dim tRet As String = ""
        On Error GoTo ErrorHandler

        pOutReason = ""
        pOutHasDQs = False
        If pFromJSONStr = "" Then
            pOutReason = "JSON blank"
        Else
            i = pFromJSONStr.IndexOf("""" & pTag & """" & ":")
            If i > 0 Then
                ' This moves i from the opening quote of the key to the character just after the
                ' colon. In {"id":"42","n":1} with tag id, the key is found at 1, so i and x
                ' become 6.
                i += Len(pTag) + 3
                x = i
                ' The value runs to the first comma after it, wherever that is. A value with no
                ' later comma fails, and a nested value stops at its first inner comma. In the
                ' example the comma is at 10.
                i = pFromJSONStr.IndexOf(",", i + 1)
                If i > 0 Then
                    ' A pMaxLen of zero or less, such as the default of -5, turns the length limit
                    ' off.
                    If pMaxLen <= 0 OrElse (i - x) < pMaxLen Then
                        ' Mid counts from 1, so x + 1 starts at the zero-based index x. In the
                        ' example, Mid(str, 7, 4) gives "42" with its quotes.
                        tVal = Mid(pFromJSONStr, x + 1, i - x)
                        If pTrim Then tVal = Trim(tVal)
                        If tVal <> "" Then
                            ' Trimming comes before the quote check, so a value with a space
                            ' before its opening quote still has its quotes found.
                            If tVal.StartsWith("""") AndAlso tVal.EndsWith("""") Then
                                pOutHasDQs = True
                                If pRemoveDQs Then tVal = Mid(tVal, 2, Len(tVal) - 2)
                            End If
                        End If
                        tRet = tVal
                        If pTrim Then tRet = Trim(tRet)
                    End If
                Else
                    pOutReason = "End comma not found"
                End If
            Else
                pOutReason = "Not Found " & pTag
            End If
        End If
ExitHere:
        ' Only failures are logged. A successful lookup writes nothing.
        If pOutReason <> "" Then
            Call fnDebug("Get JSON value Exit " & tRet & " " & pOutReason & " tag=" & pTag & " JSON=" & pFromJSONStr, 5, False, True, True, False, False, 100000, 10000000L)
        End If
        Return tRet

ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "Get Json Val Err=" & Ern & " " & Erd
        ' In testing, Stop breaks into the debugger and Resume runs the failing statement again.
        If MyTesting Then Stop : Resume
        Resume ExitHere
    End Function

    ''' <summary>
    ''' Serialises the remove object, finds its first property as text inside the serialised main
    ''' object, cuts text around it and parses the result again. pOutInJSONObj is replaced only when
    ''' that parse succeeds.
    ''' </summary>
    Public Function AaaJSONRemove(ByRef pOutInJSONObj As Newtonsoft.Json.Linq.JObject, ByRef pJSONRemoveObj As Newtonsoft.Json.Linq.JObject, Optional ByRef pOutReason As String = "") As Boolean
        Dim i As Integer, n As Integer, im As Integer
        Dim x As Integer, m As Integer, m1 As Integer, L As Integer, L1 As Integer, cBrack As Integer
        Dim tVal As String = ""
        Dim tMsg As String = ""
        Dim tTemp As String = ""
        Dim tJSONStr As String = ""
        Dim tNameStr As String = ""
        Dim tJSONObjX As Newtonsoft.Json.Linq.JObject = pOutInJSONObj

        On Error GoTo ErrorHandler

        AaaJSONRemove = False

        If pOutInJSONObj Is Nothing Then
            pOutReason = "main object is nothing"
        ElseIf pJSONRemoveObj Is Nothing Then
            pOutReason = "Remove object is nothing"
        Else
            ' Line breaks are stripped so that both objects become single-line strings that
            ' IndexOf can search.
            tJSONStr = pJSONRemoveObj.ToString.Replace(vbCrLf, "").Replace(vbCr, "").Replace(vbLf, "")
            im = tJSONStr.IndexOf(":")
            ' tNameStr holds everything before the first colon, including the opening brace and
            ' the indentation.
            tNameStr = Left(tJSONStr, im)
            i = tJSONStr.IndexOf(",", im)
            ' tVal starts after the opening brace and is i + 2 characters long, so it runs past
            ' the first comma. With no comma it runs up to the closing brace.
            tVal = Mid(tJSONStr, 1 + 1, i + 2).Trim
            If i < 0 Then tVal = Mid(tJSONStr, 1 + 1, tJSONStr.LastIndexOf("}") - 1).Trim
            im = im
            im = im
            tJSONStr = pOutInJSONObj.ToString.Replace(vbCrLf, "").Replace(vbCr, "").Replace(vbLf, "")
            im = 0
            im = tJSONStr.IndexOf(tVal)
            x = im
            ' After this loop, m is the 1-based position of the nearest "{" before the match, or 0
            ' if there is none.
            For m = x To 1 Step -1
                If Mid(tJSONStr, m, 1) = "{" Then Exit For
            Next
            x = m
            If im > -1 Then
                im += 1
                im += Len(tVal)
                ' Whether or not tNameStr occurs again later, the whole enclosing object is
                ' removed.
                n = tJSONStr.IndexOf(tNameStr, im)
                If n > -1 Then
                    For m = x To tJSONStr.Length
                        If Mid(tJSONStr, m, 1) = "{" Then
                            cBrack += 1
                        ElseIf Mid(tJSONStr, m, 1) = "}" Then
                            cBrack -= 1
                            If cBrack = 0 Then Exit For
                        End If
                    Next
                    tTemp = Left(tJSONStr, x - 1) & Mid(tJSONStr, m + 2)
                    im = im
                    pOutInJSONObj = Newtonsoft.Json.Linq.JObject.Parse(tTemp)
                Else
                    im = im
                    L = tJSONStr.Length
                    For m = im To 1 Step -1
                        If Mid(tJSONStr, m, 1) = "{" Then Exit For
                    Next
                    m1 = m
                    L1 = L
                    ' Braces are counted from the opening brace until the count returns to zero,
                    ' which leaves m on the matching "}".
                    For m = m1 To L1
                        If Mid(tJSONStr, m, 1) = "{" Then
                            cBrack += 1
                        ElseIf Mid(tJSONStr, m, 1) = "}" Then
                            cBrack -= 1
                            If cBrack = 0 Then Exit For
                        End If
                    Next
                    im = im
                    ' The cut runs from the opening brace to one character past the closing brace,
                    ' taking a following comma with it.
                    tTemp = Left(tJSONStr, x - 1) & Mid(tJSONStr, m + 2)
                    pOutInJSONObj = Newtonsoft.Json.Linq.JObject.Parse(tTemp)
                End If
            Else
                pOutReason = "Cound not find in main object " & tVal
            End If

            im = im
            ' The function returns True whenever both objects exist and no error is raised,
            ' including when tVal was not found.
            AaaJSONRemove = True

            If MyTesting Then My.Computer.FileSystem.WriteAllText(Ztemp & "JS0.JSON", pOutInJSONObj.ToString, False)
        End If

ExitHere:
        ' This log line is written on every exit, even when pOutReason is empty.
        Call fnDebug("aaaSJON Remove Exit " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)

        Exit Function
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Aaa JSON Remove err=" & Ern & " " & Erd & vbCrLf & WhereAT
        If MyTesting Then Stop : Resume
        ' For this one error number, execution carries on at the next statement, without reporting
        ' the error.
        If Err.Number = -2147220725 Then Resume Next
        pOutReason = Msg
        Call DoErrorsNoReturnStd(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        ' A retB of 2, the value of MsgBoxResult.Cancel, shows a cancel notice on the main form.
        If retB = MsgBoxResult.Cancel Then My.Forms.frmMain.lblMsg.Text = "Operation Canceled (aJSON1231)"
        Resume ExitHere
    End Function

End Module
