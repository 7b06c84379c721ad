''' <summary>
''' Encodes a key into a padded, interleaved string and decodes it back. makeSecurePhp has myShuffle
''' spread the key's characters in reverse order over every third slot of a random string three
''' times its length. It then prefixes two underscores and five random characters and appends seven
''' more. makeInSecurePhp cuts off those seven leading and seven trailing characters, and
''' myUnShuffle reads every third character from the end to restore the key. randstr supplies all
''' the random filler.
''' </summary>
Module phpSecure
    Public Function makeSecurePhp(pKey As String, Optional pAlpha As String = "abcdefghijklmnopqrstuvwxyz0123456780ABCDEFGHIJLMNOPQRSTUVWXYZ|-_") As String
        Dim funRc As String
        Dim [char] As String
        Dim ans As String = ""
        Dim pos As Integer = 0
        Dim numChars As Integer
        Dim length = Len(pKey)
        On Error GoTo errHandle
        Dim randomString = myShuffle(pKey, 3)
        ' Example: a 4-character key becomes 2 + 5 + 12 + 7 = 26 characters.
        ans = "__" + randstr(5, pAlpha) + randomString + randstr(7, pAlpha)
        echo("ran funrc=" + ans)
        Return ans
errHandle:
        ern = Err.Number()
        erd = Err.Description()
        msg = $"{ern} {erd}"
        ' With MyTesting set, execution breaks into the debugger and Resume retries the failing
        ' statement; otherwise the unassigned funRc is returned.
        If MyTesting Then
            Stop
            Resume
        End If
        Return funRc
    End Function
    Function makeInSecurePhp(pKey As String) As String
        Dim funRc As String
        Dim [char] As String
        Dim ans As String = ""
        Dim pos As Integer = 0
        Dim base64 As String = ""
        Dim numChars As Integer
        Dim length = Len(pKey)
        On Error GoTo errHandle
        echo("MIS key=pKey<br>")
        ' Keys shorter than 14 characters give Mid a negative length, which raises and sends
        ' control to the handler.
        ans = Mid(pKey, 8, Len(pKey) - 14)
        funRc = myUnShuffle(ans, 3)
        echo("MIS funrc=$funRC key=$pKey use=$s<br>")
        Return funRc
errHandle:
        ern = Err.Number()
        erd = Err.Description()
        msg = $"{ern} {erd}"
        If MyTesting Then
            Stop
            Resume
        End If
        Return funRc
    End Function
    Private Function myShuffle(pKey As String, pX As Integer) As String
        On Error GoTo errHandle
        Dim ans As String
        Dim InPtr As Integer
        Dim OutPtr As Integer
        Dim OutLen As Integer = Len(pKey) * pX
        Dim funRc As String = randstr(OutLen, "abcdefghijklmnopqrstuvwxyz0123456780ABCDEFGHIJLMNOPQRSTUVWXYZ|-_")
        Dim ar() As String
        Dim outARPtr As Integer
        Dim s1, s2 As String
        ReDim ar(OutLen - 1)
        ' The final slot is left unfilled here, but the loop below always writes it, because its
        ' last placement lands at index OutLen - 1.
        For InPtr = 1 To OutLen - 1
            ar(InPtr - 1) = Mid(funRc, InPtr, 1)
        Next
        outARPtr = pX - 1
        ' For "abc" with pX 3, OutLen is 9 and the loop puts c at index 2, b at 5 and a at 8;
        ' OutPtr stays a multiple of pX, so the division is exact.
        For OutPtr = Len(funRc) To 1 Step -pX
            InPtr = OutPtr / pX - 1
            s1 = pKey.Substring(InPtr, 1)
            ar(outARPtr) = pKey.Substring(InPtr, 1)
            outARPtr = outARPtr + pX
        Next
        funRc = Join(ar, "")
        Return funRc
errHandle:
        ern = Err.Number()
        erd = Err.Description()
        msg = $"{ern} {erd}"
        If MyTesting Then
            Stop
            Resume
        End If
        Return ans
    End Function
    Public Function myUnShuffle(pKey As String, pX As Integer) As String
        Dim InPtr As Integer
        Dim funRc As String = ""
        Dim s1 As String = ""
        Dim s2 As String = ""
        Dim s3 As String = ""
        Dim s4 As String = ""
        Dim OutPtr As Integer
        Dim outARPtr As Integer
        Dim OutLen As Integer = Len(pKey) / pX
        On Error GoTo errHandle
        Dim ar(Len(pKey) - 1) As String
        For InPtr = 0 To pKey.Length - 1
            ar(InPtr) = pKey.Substring(InPtr, 1)
        Next
        echo($"my Un shuff key={pKey} Len={Len(pKey)} outLen={OutLen} pX={pX}<br>")
        ' For 9 characters this reads indices 8, 5, 2, giving back "abc"; an empty key runs no
        ' iterations and returns "".
        For OutPtr = Len(pKey) To 1 Step -pX
            s4 = pKey.Substring(OutPtr - 1, 1)
            ar(outARPtr) = pKey.Substring(OutPtr - 1, 1)
            funRc = funRc + ar(outARPtr)
            echo("my Un shuff loop s1=s1 funRC=funRC inPtr=inPtr outPtr=outPtr outARPtr=outARPtr inPtr=inPtr, ar=ar[outARPtr] <br>")
            outARPtr = outARPtr + 1
        Next
        echo($"my Un shuff ret=funRC lenfun={Len(funRc)}<br>")
exitFunction:
        Return funRc
errHandle:
        ern = Err.Number()
        erd = Err.Description()
        msg = $"CustCSP Find Err={ern} {erd}"
        If MyTesting Then
            Stop
            Resume
        End If
        DoErrorsNoReturn(msg, $"CRITICAL{vbTab}{vbTab}{vbTab}" + msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        ' Returns whatever funRc had built before the error.
        Resume exitFunction
    End Function
    Public Function randstr(pLen As Integer, Optional pAlfa As String = "abcdefghijklmnopqrstuvwxyz0123456780ABCDEFGHIJLMNOPQRSTUVWXYZ|-_") As String
        Dim L1 As Integer
        Dim numChars As Integer
        Dim length As Integer
        Dim rand As Integer
        Dim [char] As String = ""
        Dim ans As String = ""
        length = pLen
        For L1 = 1 To length
            Randomize()
            ' Rnd is in [0, 1), so rand is a 1-based position from 1 to Len(pAlfa) - 1.
            rand = Int((Len(pAlfa) - 1) * Rnd() + 1)
            [char] = Mid(pAlfa, rand, 1)
            ans = ans + [char]
        Next
        Return ans
    End Function
    ''' <summary>
    ''' Discards its argument, so the echo trace calls in this module print nothing.
    ''' </summary>
    Private Sub echo(pS As String)
    End Sub
End Module
