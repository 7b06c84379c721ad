Imports Interop.qbposfc4
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Module QBPOSCommon

    ''' <summary>
    ''' Reads a card expiry either from one combined date field or from separate month and year
    ''' fields, normalises it, and checks it against iCurrYY/iCurrMM. It returns True only for a
    ''' usable, unexpired date. The outputs are the month, a two-digit year, a four-digit year and,
    ''' optionally, the result of aaaBase.GetCCDate. pOutError receives "Authorization", "Invalid",
    ''' "Expired" or a severity word.
    ''' </summary>
    Public Function GetCCInfo(ByRef pOutMM As Object, ByRef pOutYY As Object, ByRef pOutYYYY As Object, Optional ByRef pOutMMYY As Object = Nothing, Optional ByRef pOutError As Object = Nothing) As Boolean

        Dim sYY As String = ""
        Dim sNewYYYY As String

        Dim iNewYY As Short = 0
        Dim iNewMM As Short = 0

        Dim iCCYY As Short
        Dim iCCMM As Short = 0

        Dim sMMYY As String
        Dim sNewMM As String
        Dim sNewYY As String

        Dim fys = New FixedLengthString(2)
        Dim fysy = New FixedLengthString(4)

        ' Any runtime error jumps to GCCIErr, which makes the function return False.
        On Error GoTo GCCIErr
        If Not IsNothing(pOutError) Then
            pOutError = ""
        End If
        If Not bCanDoCC Then
            ' no auth
            If Not IsNothing(pOutError) Then
                pOutError = "Authorization"
            End If
            Exit Function
        End If
GCCI0:
        ' The combined expiry field is tried first. If it has a value, the separate month/year
        ' fields are never read, and sNewMM and sNewYY are still empty when they reach GetCCDate.
        GetFldIfThere(sYY, pgmFCCDATE, False, 0, False, Nothing, True)
        ' Outputs are cleared here, so every later early exit leaves them empty.
        pOutMM = ""
        pOutYY = ""
        pOutYYYY = ""
        sNewMM = ""
        sNewYY = ""
        If sYY = "" Then
            GetFldIfThere(sYY, pgmFCCDateMM, False, 0, False, Nothing, True)
            GetFldIfThere(sNewYYYY, pgmfCCDateYY, False, 0, False, Nothing, True)
            ' bandaid
            If sYY = "" Or sNewYYYY = "" Then
                Exit Function
            End If
            ' A one-digit month is zero-padded, e.g. "5" becomes "05".
            If Len(sYY) = 1 Then
                sYY = "0" & sYY
            End If
            If sNewYYYY <> "" Then
                ' The year is widened to four digits: "27" becomes "2027" and "7" becomes "2007".
                ' Four digits pass unchanged.
                If Len(sNewYYYY) = 2 Then
                    sNewYYYY = "20" & sNewYYYY
                    fysy.Value = sNewYYYY
                ElseIf Len(sNewYYYY) = 1 Then
                    sNewYYYY = "200" & sNewYYYY
                ElseIf Len(sNewYYYY) = 4 Then
                Else
                    ' Any other length raises a warning. Unless the user picks Cancel, processing
                    ' goes on with that year as it stands.
                    If Not IsNothing(pOutError) Then
                        pOutError = "Invalid"
                    End If
                    Msg = "CC Expiration year is invalid " & vbCrLf & sNewYYYY & " for cust " & TheName & ", rec#" & InCnt
                    DoErrorsNoReturn(Msg, _
                        "WARNING" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & vbTab & TheRefNo & vbTab & Msg, _
                        "Click YES to continue, NO to terminate, Cancel to STOP ", _
                        MsgBoxStyle.YesNoCancel, _
                        MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    ' retB is read straight after the dialog call as the user's answer. Cancel
                    ' stops here and returns False.
                    If retB = MsgBoxResult.Cancel Then
                        frmMain.lblMsg.Text = "Operations Stopped (22111)"
                        Exit Function
                    End If
                End If
                sNewMM = sYY
                sNewYY = sNewYYYY
            End If
        End If

        ' FixedLengthString pads or cuts to its set length, so fys always holds exactly two
        ' characters.
        fysy.Value = sNewYYYY
        fys.Value = Right(fysy.Value, 2)
        WhereAT = "GCCI - after CC"
        If Len(sYY) > 0 Then
            ' sYY still holds either the combined field or the padded month. GetCCDate must return
            ' a non-empty value, or the card is treated as expired below.
            sMMYY = aaaBase.GetCCDate(sNewMM, sNewYY, sYY)
            iCCYY = CShort(Val(sNewYY))
            ' A four-digit year is reduced to two digits for comparison, e.g. 2027 becomes 27.
            If iCCYY >= 100 Then iCCYY = CShort(iCCYY - 2000)
            ' The card is expired if its year is earlier than the current year, or the year
            ' matches and the month is earlier. With a current date of 25/06, a card dated 2025/05
            ' is expired, but 2025/06 is not.
            If Len(sMMYY) = 0 Or iCCYY < iCurrYY Or (iCCYY = iCurrYY And Val(sNewMM) < iCurrMM) Then
                Msg = "Customer Credit card has expired exp=" & sYY & ", rec#=" & InCnt
                If Not IsNothing(pOutError) Then
                    pOutError = "Expired"
                End If
                ' Option 0 means no message. Options 1 to 3 choose ERROR, WARNING or INFO, and any
                ' other state defaults to WARNING. sNewYYYY is reused to carry that word.
                If Not frmMain.optCCExpiredErr(0).Checked Then
                    If frmMain.optCCExpiredErr(1).Checked Then
                        sNewYYYY = "ERROR"
                    ElseIf frmMain.optCCExpiredErr(2).Checked Then
                        sNewYYYY = "WARNING"
                    ElseIf frmMain.optCCExpiredErr(3).Checked Then
                        sNewYYYY = "INFO"
                    Else
                        sNewYYYY = "WARNING"
                    End If
                    ' The severity word replaces "Expired" in pOutError whenever a message is
                    ' shown.
                    If Not IsNothing(pOutError) Then
                        pOutError = sNewYYYY
                    End If
                    DoErrorsNoReturnStd(Msg, _
                        sNewYYYY, _
                        "Click YES to continue, NO to terminate, Cancel to STOP ", _
                        MsgBoxStyle.YesNoCancel, _
                        MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    If retB = MsgBoxResult.Cancel Then
                        frmMain.lblMsg.Text = "Operation Aborted (A343)"
                        frmMain.SetCtls(True)
                        Exit Function
                    End If
                End If
                ' Both branches return False with the outputs still empty, so an expired card
                ' never yields a date.
                If frmMain.optCCExpiredErr(1).Checked Then
                    Exit Function
                Else
                    sNewMM = ""
                    sNewYY = ""
                    fysy.Value = sNewYY
                    Exit Function
                End If
            Else
                ' For a valid card, the four-digit year becomes the source of both year outputs.
                ' For example, "2027" gives YYYY "2027" and YY "27".
                fysy.Value = sNewYY
            End If
        End If
        fys.Value = Right(fysy.Value, 2)
        pOutMM = sNewMM
        pOutYY = fys.Value
        pOutYYYY = fysy.Value
        If Not IsNothing(pOutMMYY) Then
            pOutMMYY = sMMYY
        End If
        GetCCInfo = True
        Exit Function

        '*******************************************************************************************************************

GCCIErr:
        ' Errors are reported as a warning with the context already in Msg. GetCCInfo is then
        ' False. With MyTesting set, execution halts and retries the failing line.
        Ern = Err.Number
        Erd = Err.Description
        If MyTesting Then Stop : Resume
        Msg = "Unable to get cc info" & vbCrLf & Msg
        DoErrorsNoReturnStd(Msg, "WARNING", _
                    "Click YES to continue, NO to terminate", _
                    MsgBoxStyle.YesNo, _
                    MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        GetCCInfo = False
    End Function

    ''' <summary>
    ''' Maps an item-type text to a numeric code by substring, ignoring case. The codes are:
    ''' ASSEMBLY 3, NONINVENTORY 1, GROUP 4, INVENTORY 0, SERVICE 2, SPECIALORDER 5. For example,
    ''' "ItemServiceRet" yields "2".
    ''' </summary>
    Public Function GetItemOrirFromString(ByRef pString As Object) As Object

        Dim sS As String
        ' ss1 is a String, so every code is returned as text. With no match, the result is "-3".
        Dim ss1 As String = -3

        WhereAT = "GIORIR starting"
        On Error GoTo GIORIRErr
        ' -2 is the result only when an error reaches the handler, which leaves the return value
        ' untouched.
        GetItemOrirFromString = -2
        sS = UCase(pString)

        ' The tests run in this order and the first hit wins, so text holding several type names
        ' gets the earliest listed code.
        If InStr(sS, "ITEMINVENTORYASSEMBLYRET") <> 0 Then
            ss1 = 3
        ElseIf InStr(sS, "ITEMNONINVENTORYRET") <> 0 Then
            ss1 = 1
        ElseIf InStr(sS, "ITEMGROUPRET") <> 0 Then
            ss1 = 4
        ElseIf InStr(sS, "ITEMINVENTORYRET") <> 0 Then
            ss1 = 0
        ElseIf InStr(sS, "ITEMSERVICERET") <> 0 Then
            ss1 = 2
        ElseIf InStr(sS, "SPECIALORDER") <> 0 Then
            ss1 = 5
        Else
        End If
        WhereAT = "GIORIR Ending"
        GetItemOrirFromString = ss1
        Exit Function

        '...........................................................................

GIORIRErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Item Orir From String Err=" & CStr(Ern) & " " & Erd & " " & WhereAT

        If MyTesting Then Stop : Resume
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", _
                 MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function

    ''' <summary>
    ''' Searches the object's data-ext list for the entry whose name matches pFldName, ignoring
    ''' case, and puts its value in pOut. On the first match it returns True. If nothing matches or
    ''' the list is absent, pOut stays empty and the result is left unset.
    ''' </summary>
    Public Function GetCustomFieldsForObject(pobj As Object, ByRef pOut As Object, Optional ByRef pFldName As Object = "") As Object
        Dim es As Short = 0
        Dim sUFld As String = ""

        On Error GoTo GCFFIerr
        With frmMain
            DataExtOwnerID = ""
            DataExtName = ""
            DataExtValue = ""
            pOut = ""
            ' pobj is late-bound, so any object exposing DataExtRetList with count and GetAt can
            ' be passed.
            If pobj.DataExtRetList IsNot Nothing Then
                For es = 0 To pobj.DataExtRetList.count - 1
                    DataExtRet = pobj.DataExtRetList.GetAt(es)
                    ' Here you can access your datext data.
                    If DataExtRet.OwnerID IsNot Nothing Then
                        ' OwnerID is optional on an entry. DataExtOwnerID is only updated when the
                        ' entry has one.
                        DataExtOwnerID = DataExtRet.OwnerID.GetValue
                    End If
                    DataExtName = DataExtRet.DataExtName.GetValue
                    ' adjust here to other data ext types.
                    QBPOSGetVal(DataExtRet.DataExtValue, DataExtValue, False, False)
                    sUFld = UCase(pFldName)
                    ' Only the first entry with a matching name is used, and later duplicates are
                    ' ignored.
                    If UCase(DataExtName) = sUFld Then
                        pOut = DataExtValue
                        GetCustomFieldsForObject = True
                        Exit For
                    End If
                Next
            End If
            Exit Function
        End With
        '.............................................................

GCFFIerr:
        ' On error, a message is shown and the function returns with whatever pOut and result had
        ' been set so far.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Custom Fields For Inv Item err=" & CStr(Ern) & " " & Erd
        If MyTesting Then Stop : Resume
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", _
                 MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function

End Module
