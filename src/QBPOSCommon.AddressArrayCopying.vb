Partial Module QBPOSCommon
    ''' <summary>
    ''' Splits the comma-separated shipping text read from field pgmFSADDR2 into parts and writes
    ''' them to pObj.ShipAddress; the parts sit in sAR, and ar keeps the same slot layout that
    ''' CopyAddrARToObj reads (13 city, 14 state, 15 postal code, 16 country).
    ''' </summary>
    Private Function PayPalSAddr(pObj As Object) As Boolean
        Dim Ndx As Int16 = 0
        Dim i As Int16 = 0
        Dim ii As Int16 = 0
        Dim j As Int16 = 0
        Dim k As Int16 = 0
        Dim Fld As String = ""
        Dim FOne As String = ""
        Dim Fx As String = ""
        Dim Fy As String = ""
        Dim Fz As String = ""
        Dim FTwo As String = ""
        Dim FOne2 As String = ""
        Dim FTwo2 As String = ""
        Dim k3 As Int16 = 0
        Dim ar(16) As String

        k3 = 0

        Call GetFldIfThere(Fld, pgmFSADDR2, False, 0, False, Nothing, True)

        ' Turns runs of three or two spaces into one space, so splitting the state-and-postal part
        ' on single spaces yields exactly two pieces.
        Fld = Replace(Replace(Fld, Space(3), " "), Space(2), " ")
        ' Drops the space after each comma so that the split parts start with text; Trim below
        ' cleans any that remain.
        Fld = Replace(Fld, ", ", ",")
        If Fld <> "" Then
            Fld = Replace(Fld, Space(2), " ")
            sAR = Split(Fld, ",")
            ii = UBound(sAR)
            For i = 0 To ii
                sAR(i) = Trim(sAR(i))
            Next i

            ' With one, two or three parts the text is not parsed for city, state or postal code;
            ' the parts go only to address-line fields.
            If ii = 0 Then
                Call QBPOSSetVal(pObj.ShipAddress.Addr1, Fld, False, "", Nothing, 0, True)
                Return True
            ElseIf ii = 1 Then
                Call QBPOSSetVal(pObj.ShipAddress.Addr1, sAR(0), False, "", Nothing, 0, True)
                Call QBPOSSetVal(pObj.ShipAddress.Addr2, sAR(1), False, "", Nothing, 0, True)
                Return True
            ElseIf ii = 2 Then
                Call QBPOSSetVal(pObj.ShipAddress.Addr1, sAR(0), False, "", Nothing, 0, True)
                Call QBPOSSetVal(pObj.ShipAddress.Addr2, sAR(1), False, "", Nothing, 0, True)
                Call QBPOSSetVal(pObj.ShipAddress.Addr3, sAR(2), False, "", Nothing, 0, True)
                Return True
            ElseIf ii > 2 Then
                ar(16) = sAR(ii)
                sAR2 = Split(sAR(ii - 1), " ")
                sar2Cnt = UBound(sAR2)
                For i = 0 To sar2Cnt
                    sAR2(i) = Trim(sAR2(i))
                Next i

                ' State and postal code are filled only when the part splits into exactly two
                ' words; "IL 62704" does, while "New York 10001" gives three words and leaves both
                ' unset.
                If sar2Cnt = 1 Then
                    ' A ship address may expose State or Province but not both, so whichever
                    ' assignment fails is skipped without error.
                    On Error Resume Next
                    Call QBPOSSetVal(pObj.ShipAddress.State, sAR2(0), False, "", Nothing, 0, True)
                    Call QBPOSSetVal(pObj.ShipAddress.Province, sAR2(0), False, "", Nothing, 0, True)
                    On Error GoTo L0
                    Call QBPOSSetVal(pObj.ShipAddress.PostalCode, sAR2(1), False, "", Nothing, 0, True)
                    ar(14) = sAR2(0)
                    ar(15) = sAR2(1)
                End If

                Call QBPOSSetVal(pObj.ShipAddress.City, sAR(ii - 2), False, "", Nothing, 0, True)
                ar(13) = sAR(ii - 2)
                Call QBPOSSetVal(pObj.ShipAddress.Country, sAR(ii), False, "", Nothing, 0, True)

                ' j counts the parts in front of the city. Only the first four reach Addr1 to
                ' Addr4, and empty parts leave their ar slot unset.
                j = ii - 2
                k3 = 0
                If j > 0 Then
                    For i = 0 To j - 1
                        If sAR(i) <> "" Then ar(i) = sAR(i)
                    Next
                    'assume street2=other sub addresses and street country etc
                    Call QBPOSSetVal(pObj.ShipAddress.Addr1, ar(0), False, "", Nothing, 0, True)
                    Call QBPOSSetVal(pObj.ShipAddress.Addr2, ar(1), False, "", Nothing, 0, True)
                    Call QBPOSSetVal(pObj.ShipAddress.Addr3, ar(2), False, "", Nothing, 0, True)
                    Call QBPOSSetVal(pObj.ShipAddress.Addr4, ar(3), False, "", Nothing, 0, True)
                End If

            End If
        End If

        Return True

L0:
        ' Ern, Erd and Msg are shared with the other handlers in this module, so they hold the
        ' latest error until another handler overwrites them.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Pay Pal S Addr Err=" & Ern & " " & Erd
        If MyTesting Then
            If Ern = ErrFunctionNotSupported438 Or Ern = -2147220725 Then
                Resume Next
            End If
            Stop
            If Ern = ErrFunctionNotSupported438 Or Ern = -2147220725 Then
                Resume Next
            End If
            Exit Function
            Resume
        End If
        If Ern = ErrFunctionNotSupported438 Or Ern = -2147220725 Then
            Resume Next
        End If
        ' Any other error is shown to the user as critical, with the choice to continue or
        ' terminate.
        Call DoErrorsNoReturnStd(Msg, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function

    ''' <summary>
    ''' Writes an address array in the layout built by GetCommonAddrArrayForShipAddrOnly or
    ''' PayPalSAddr (0 to 2 street lines, 13 city, 14 state, 15 postal code, 16 country) into
    ''' pAddrObj, whatever object type it is.
    ''' </summary>
    Private Function CopyAddrARToObj(ByVal pAddrObj As Object, ByRef pAddrAR() As String) As Boolean
        Dim i As Int16 = 0
        Dim ii As Int16 = 0
        Dim j As Int16 = 0
        Dim k As Int16 = 0
        Dim k3 As Int16 = 0
        Dim iAddr As Int16 = 0
        Dim Fld As String = ""
        Dim FOne As String = ""
        Dim FTwo As String = ""
        Dim Fx As String = ""
        Dim Fy As String = ""
        Dim Fz As String = ""
        Dim FOne2 As String = ""
        Dim FTwo2 As String = ""

        On Error GoTo L0

        Call QBPOSSetValNdx(pAddrObj.CompanyName, pgmFSCompany, False, 0, True)

        Fx = ""
        j = 2
        k = 0 'first index to move
        If pAddrAR(0) <> "" And pAddrAR(1) = "" And pAddrAR(2) = "" Then
            k = 0
        Else
        End If

        ' Probes for a Street2 property: if the assignment raises no error, Street gets only slot
        ' 0. Otherwise slots 0 to 2 are joined with single spaces, so ["10 Main St","Apt 4",""]
        ' becomes "10 Main St Apt 4".
        On Error Resume Next
        Call QBPOSSetVal(pAddrObj.Street2, pAddrAR(1), False, "", Nothing, 0, True)
        Ern = Err.Number
        Erd = Err.Description
        On Error GoTo L0


        If Ern = 0 Then j = 0
        For i = k To j
            Fx = Trim(Fx & " " & pAddrAR(i))
        Next i

        Call QBPOSSetVal(pAddrObj.Street, Fx, False, "", Nothing, 0, True)
        Call QBPOSSetVal(pAddrObj.Country, pAddrAR(16), False, "", Nothing, 0, True)
        Call QBPOSSetVal(pAddrObj.City, pAddrAR(13), False, "", Nothing, 0, True)
        Call QBPOSSetVal(pAddrObj.State, pAddrAR(14), False, "", Nothing, 0, True)
        Call QBPOSSetVal(pAddrObj.PostalCode, pAddrAR(15), False, "", Nothing, 0, True)

        Return True

L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Copy AddrARToObj Err=" & Ern & " " & Erd
        ' Unsupported properties are logged through fnDebug and skipped, so an object without
        ' Country or State still gets its other fields.
        If Ern = ErrFunctionNotSupported438 Or Ern = -2147220725 Then
            Call fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
            Resume Next
        End If
        If MyTesting Then
            Stop : Resume
            retB = 2
            Return False
            Resume
            If Ern = ErrFunctionNotSupported438 Or Ern = -2147220725 Then
                Resume Next
            End If
            Resume
        End If
        If Ern = ErrFunctionNotSupported438 Or Ern = -2147220725 Then
            Resume Next
        End If
        Call DoErrorsNoReturnStd(Msg, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function

    ''' <summary>
    ''' Packs the name or first address line plus the following address lines, skipping empty ones,
    ''' into pOutAddrAR from slot 0 upward, with pOutNdx ending at the count of lines stored. Fixed
    ''' slots hold the note (11), city (13), state (14), postal code (15) and country (16).
    ''' ppgmFaddr1 and ppgmFName are the base field indexes, so the same code serves billing or
    ''' shipping.
    ''' </summary>
    Public Function GetCommonAddrArrayForShipAddrOnly(ByRef BillOrShip As String, ByRef pOutAddrAR() As String, ByRef pOutNdx As Int16, ByRef pBAddr1NotUsed As Object, ByRef ppgmFaddr1 As Int16, ByRef ppgmFName As Int16, Optional ByRef pUseBaddr1 As String = "") As Boolean
        Dim DontUseName As Boolean
        Dim i As Int16 = 0
        Dim ii As Int16 = 0
        Dim j As Int16 = 0
        Dim k As Int16 = 0
        Dim k3 As Int16 = 0
        Dim Fld As String = ""
        Dim FOne As String = ""
        Dim FTwo As String = ""
        Dim Fx As String = ""
        Dim Fy As String = ""
        Dim Fz As String = ""
        Dim FOne2 As String = ""
        Dim FTwo2 As String = ""


        On Error GoTo L0



        ' Always starts from an empty 17-slot array, so slots that are not filled below stay
        ' Nothing.
        ReDim pOutAddrAR(16)
        pOutNdx = 0
        ' "B" selects the store's billing checkbox, and any other value selects the shipping one;
        ' checked means the customer name never stands in for line one.
        If BillOrShip = "B" Then
            DontUseName = frmMain.chkDontUseNameAsBilAddress1(ThisStoreNdx).Checked
        Else
            DontUseName = frmMain.chkDontUseNameAsShipAddress1(ThisStoreNdx).Checked
        End If
        Fld = ""
        If Not IsNothing(pBAddr1NotUsed) Then Fld = pBAddr1NotUsed
        ' Fallback order for line one: pBAddr1NotUsed, then pUseBaddr1, then the field at
        ' ppgmFaddr1, then (when names are allowed) pgmFName, then first and last name joined.
        ' Example: with only first "Ann" and last "Lee" present, slot 0 becomes "Ann Lee".
        If IsNothing(pBAddr1NotUsed) Or Fld = "" Then
            'assume we use billaddr1 in the name as a minimum. username if not
            Fld = pUseBaddr1
            ' pgmFBADDR1 cancels out, so this reads the field at ppgmFaddr1 itself.
            If Fld = "" Then Call GetFldIfThere(Fld, pgmFBADDR1 - pgmFBADDR1 + ppgmFaddr1, False, 0, False, Nothing, True)
            If Not DontUseName Then
                If Fld = "" Then Call GetFldIfThere(Fld, pgmFName, False, 0, False, Nothing, True)
                If Fld = "" Then
                    Call GetFldIfThere(Fld, pgmFFname - pgmFFname + ppgmFName, False, 0, False, Nothing, True)
                    ' The last-name field is found at the same distance from ppgmFName as
                    ' pgmFLname is from pgmFFname.
                    Call GetFldIfThere(FTwo, pgmFLname - pgmFFname + ppgmFName, False, 0, False, Nothing, True)
                    Fld = Trim(Trim(Fld) & " " & Trim(FTwo))
                End If
            End If
        End If
        Fld = Trim(Fld)
        If Fld <> "" Then
            pOutAddrAR(pOutNdx) = Fld
            pOutNdx += 1
        End If

        ' Reads the fields after line one, as many as lie between pgmFBADDR2 and pgmFBAddr5, and
        ' stores the non-empty ones in the next free slots.
        For i = ppgmFaddr1 + 1 To ppgmFaddr1 + 1 + pgmFBAddr5 - pgmFBADDR2
            Call GetFldIfThere(Fld, i, False, 0, False, Nothing, True)
            If Fld <> "" Then
                pOutAddrAR(pOutNdx) = Fld
                pOutNdx += 1
            End If
        Next

        ' Each fixed field keeps its distance from pgmFBADDR1 but is moved onto the base
        ' ppgmFaddr1, so a shipping base reads the matching shipping fields.
        Call GetFldIfThere(pOutAddrAR(11), pgmfBAddrNote - pgmFBADDR1 + ppgmFaddr1, False, 0, False, Nothing, True)
        Call GetFldIfThere(pOutAddrAR(16), pgmFBCOUNTRY - pgmFBADDR1 + ppgmFaddr1, False, 0, False, Nothing, True)
        Call GetFldIfThere(pOutAddrAR(13), pgmFBCITY - pgmFBADDR1 + ppgmFaddr1, False, 0, False, Nothing, True)
        Call GetFldIfThere(pOutAddrAR(14), pgmFBSTATE - pgmFBADDR1 + ppgmFaddr1, False, 0, False, Nothing, True)
        Call GetFldIfThere(pOutAddrAR(15), pgmFBPOSTALCODE - pgmFBADDR1 + ppgmFaddr1, False, 0, False, Nothing, True)

        Return True

L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Common Addr Array Err=" & Ern & " " & Erd
        If MyTesting Then
            If Ern = ErrFunctionNotSupported438 Or Ern = -2147220725 Then
                Resume Next
            End If
            Stop
            If Ern = ErrFunctionNotSupported438 Or Ern = -2147220725 Then
                Resume Next
            End If
            Resume
        End If
        ' Unsupported-property errors are logged and skipped; all others go to the critical-error
        ' dialog.
        If Ern = ErrFunctionNotSupported438 Or Ern = -2147220725 Then
            Call fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
            Resume Next
        End If
        Call DoErrorsNoReturnStd(Msg, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function
End Module
