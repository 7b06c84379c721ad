Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Module aaaBase

    ''' <summary>
    ''' Returns the card expiry as month plus two-digit year (MMYY) and fills pToMo and pToYYYYY by
    ''' reference. Strings the runtime reads as dates are parsed as dates. Other strings are parsed
    ''' by the store's cart type and checked against today's month. An expired card returns an empty
    ''' string. An invalid one is logged and returns no value.
    ''' </summary>
    Public Function GetCCDate(ByRef pToMo As Object, ByRef pToYYYYY As Object, ByRef pFrom As Object) As String
        Dim ccMoTmp, ccYearTmp, s, ccStr2, ccStr3 As String
        Dim m2 As Integer, whereCnt As Integer
        Dim chkDT As DateTime, whereIs As Object
        Dim myYY, myMO As String

        Dim ccLen As Integer

        With frmMain
            ' Cleared first, so an early exit on a date string that does not split into exactly
            ' two parts leaves both outputs blank.
            pToMo = ""
            pToYYYYY = ""
            If IsDate(pFrom) Then
                ' Longer strings are converted directly. Short ones such as "3/27" split into "03"
                ' and "27", the year becomes "2027", and the result is "0327".
                If Len(pFrom) > 5 Then
                    chkDT = pFrom
                    pToMo = VB6.Format(Month(chkDT), "00")
                    pToYYYYY = VB6.Format(Year(chkDT), "0000")
                Else
                    sAR = Split(pFrom, "/")
                    sarCnt = UBound(sAR)
                    If sarCnt = 1 Then
                        pToMo = VB6.Format(Val(sAR(0)), "00")
                        s = VB6.Format(Val(sAR(1)), "00")
                        ccLen = Len(s)
                        If ccLen <> 4 Then s = "20" + s
                        pToYYYYY = s
                    Else
                        Exit Function
                    End If
                End If
                ' The date path returns without the expiry comparison below.
                GetCCDate = pToMo & Right(pToYYYYY, 2)
                Exit Function
            End If

            s = pFrom
            GetCCDate = ""
            If Len(s) = 0 Then Exit Function

            ccStr2 = s
            ccStr3 = ""

            ' Today's two-digit year and zero-padded month, joined later as YYMM for the expiry
            ' test.
            myYY = Right(Year(Today()), 2)
            myMO = Month(Today())
            If Len(myMO) = 1 Then myMO = "0" & myMO
            If frmMain.cboCart(ThisStoreNdx).Text = TransactionMgr Then
                ' Fixed positions: "32027" gives month "03" and year "2027", while "032027" gives
                ' the first two and last four characters. Either way the result is "0327".
                If Len(s) = 5 Then
                    ccMoTmp = "0" & Left(pFrom, 1)
                    ccYearTmp = Right(pFrom, 4)
                Else
                    ccMoTmp = Left(pFrom, 2)
                    ccYearTmp = Right(pFrom, 4)
                End If

                pToMo = ccMoTmp
                pToYYYYY = ccYearTmp
                GetCCDate = ccMoTmp & Right(ccYearTmp, 2)
                ccStr3 = s
            Else
                ' Three slash-separated parts take the month from the first part and the year from
                ' the last two characters of the third, returning with no expiry check.
                whereIs = Split(pFrom, "/")
                whereCnt = UBound(whereIs)
                If whereCnt = 2 Then
                    ccYearTmp = Right(whereIs(whereCnt), 2)
                    ccMoTmp = VB6.Format(Val(whereIs(0)), "00")
                    pToMo = ccMoTmp
                    pToYYYYY = ccYearTmp
                    GetCCDate = ccMoTmp & Right(ccYearTmp, 2)
                    Exit Function
                End If
                ' Compact form: "0327" and "327" both give month "03" and year "27", so on this
                ' path pToYYYYY holds only two digits.
                If whereCnt = 1 Then s = Right("0" & Trim(whereIs(0)), 2) & Right(Trim(whereIs(1)), 2)
                ccStr3 = Right(s, 2)
                ccYearTmp = ccStr3

                If Len(s) = 3 Then
                    s = "0" & Left(s, 1)
                Else
                    s = Left(s, 2)
                End If
                ccMoTmp = s
            End If
            ' On the Transaction Manager path, s and ccStr3 both still hold the whole input, so
            ' the input as a whole must be numeric.
            If Not IsNumeric(s) Or Not IsNumeric(ccStr3) Then
                pToMo = ccMoTmp
                pToYYYYY = ccYearTmp
                If s <> IndUseCon Then 'use this pattern to skip bad CC dates
                    Msg = "Invalid CC Date (" & ccStr2 & "& in rec#" & InCnt
                    fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
                    Exit Function
                End If
            Else
                ' Both sides become YYMM numbers: month 03 of year 27 gives 2703, which counts as
                ' expired only when today's YYMM is larger, such as 2704.
                ccLen = Val(Right(ccYearTmp, 2) & ccMoTmp)
                m2 = Val(myYY & myMO)
                pToMo = ccMoTmp
                pToYYYYY = ccYearTmp
                If ccLen < m2 Then
                    Msg = "Credit Card Date Expired mo=" & ccMoTmp & " yr=" & ccYearTmp
                    ' The outputs still hold the parsed month and year, so the caller can report
                    ' what was rejected.
                    GetCCDate = "" 'caller denotes blanks or invalid as warnings
                    fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
                    Exit Function
                End If
            End If

            pToMo = ccMoTmp
            pToYYYYY = ccYearTmp
            GetCCDate = ccMoTmp & Right(ccYearTmp, 2)
        End With
    End Function

    ''' <summary>
    ''' Builds the customer display name from the order's fields using whichever naming option is
    ''' checked for the store. Fields are read by heading index through GetIfThere. Shipping names
    ''' can replace blank billing names and are written back into pFlds with PutIfThere. It also
    ''' returns first and last names, a reason text and, when pAddr1 is passed, a name for shipping.
    ''' </summary>
    Public Function MakeCustNm(ByRef pFlds() As String, Optional ByRef pAddr1 As String = Nothing, Optional ByRef pOutFirstName As String = "",
                               Optional ByRef pOutLastName As String = "", Optional ByRef pOutReason As String = "") As String
        Dim rv As String
        Dim numDigits As Short
        Dim useName As String, RmCCtr As Short
        Dim shipNm As String, bName As String, addr As String
        Dim sAddr1, sName1, bP As String, geNm As String, fNv As String
        Dim tmpNm As String, chkNm As String, sAddr1NotUsedAlwaysNil As String, MsgTmp As String
        rv = ""
        pOutReason = ""
        retB = 0
        Try
            useBAddr1 = ""
            useSAddr1NotUsedAlwaysNil = ""
            pOutFirstName = ""
            pOutLastName = ""
            ' Loads email into QBPOSCommon.Email, the last name into geNm, the first name into
            ' tmpNm, the full or company name into addr and the phone into bP.
            CommonHeadingsM.GetIfThere(QBPOSCommon.Email, TheNdxAR, pgmFEMAIL, pFlds, False, 0, True, False, True)
            CommonHeadingsM.GetIfThere(geNm, TheNdxAR, pgmFLname, pFlds, False, 0, True, False, True)       'for default if shipping blank uses this
            CommonHeadingsM.GetIfThere(tmpNm, TheNdxAR, pgmFFname, pFlds, False, 0, True, False, True)
            CommonHeadingsM.GetIfThere(addr, TheNdxAR, pgmFName, pFlds, False, 0, True, False, True)
            CommonHeadingsM.GetIfThere(bP, TheNdxAR, pgmFPHONE2, pFlds, False, 0, True, False, True)
            'check for weird situation - if extra comma - comes in as "first name, lastname,"
            If Right(geNm, 1) = "," Then
                ' A trailing comma is dropped, so "Last," becomes "Last".
                geNm = Left(geNm, Len(geNm) - 1)
            End If
            ' The last name is preferred over the long name as the working name.
            If geNm <> "" Then
                bName = geNm
            ElseIf addr <> "" Then 'use long name
                bName = addr
            End If
            pOutFirstName = tmpNm
            pOutLastName = geNm

            ' First shipping fallback, used only when every billing name is blank. Shipping first
            ' and last names are copied into the billing fields of pFlds so that later steps and
            ' the caller see them.
            If FormMain.chkUseShipIfNoBill(ThisStoreNdx).Checked Then
                If bName = "" AndAlso tmpNm = "" AndAlso geNm = "" Then 'blank names, just ship
                    CommonHeadingsM.GetIfThere(shipNm, TheNdxAR, pgmFSFName, pFlds, False, 0, True, False, True)
                    If tmpNm = "" Then
                        tmpNm = shipNm
                        PutIfThere(shipNm, TheNdxAR, pgmFFname, pFlds, 0)
                    End If
                    CommonHeadingsM.GetIfThere(shipNm, TheNdxAR, pgmFSLName, pFlds, False, 0, True, False, True)
                    If geNm = "" Then 'blank names, just ship
                        geNm = shipNm
                        PutIfThere(shipNm, TheNdxAR, pgmFLname, pFlds, 0)
                    End If
                    If geNm <> "" Then
                        bName = geNm
                    ElseIf addr <> "" Then 'use long name
                        bName = addr
                    End If
                    MsgTmp = "INFO" & vbTab & InCntWorkingOn & vbTab & OrderIDStr & vbTab & "No Billing name - shipping used " & bName
                    WriteLog(MsgTmp, True, "", "", "", "", "", "")
                    pOutFirstName = tmpNm
                    pOutLastName = geNm
                End If
            End If

            If bP = "" Then CommonHeadingsM.GetIfThere(bP, TheNdxAR, pgmFPHONE2, pFlds, False, 0, True, False, True)
            ' Filled only when the caller supplies pAddr1. It takes the long name, or else "first
            ' last".
            If Not IsNothing(pAddr1) Then 'Using Billing Name for shipping
                pAddr1 = addr
                If addr = "" Then
                    pAddr1 = Trim(tmpNm & " " & geNm)
                End If
            End If

            ' Empty only when the billing names, and any shipping names copied above, are all
            ' blank.
            chkNm = Trim(tmpNm & geNm & addr)
            If FormMain.chkUseShipIfNoBill(ThisStoreNdx).Checked AndAlso chkNm = "" Then
                If Trim(tmpNm) & Trim(geNm) = "" Then
                Else
                    If FormMain.optCustFLName(ThisStoreNdx).Checked Then
                        addr = Trim(tmpNm & " " & sAddr1NotUsedAlwaysNil)
                    Else
                        If tmpNm = "" Then
                            addr = geNm
                        Else
                            addr = Trim(geNm & ", " & tmpNm)
                        End If
                        If Trim(Replace(addr, ",", "")) = "" Then addr = ""
                    End If
                End If
                bName = addr
                PutIfThere(addr, TheNdxAR, pgmFName, pFlds, 0)
                PutIfThere(tmpNm, TheNdxAR, pgmFFname, pFlds, 0)
                PutIfThere(geNm, TheNdxAR, pgmFLname, pFlds, 0)
                MsgTmp = "INFO" & vbTab & InCntWorkingOn & vbTab & OrderIDStr & vbTab & "No Billing name - shipping used " & bName
                WriteLog(MsgTmp, True, "", "", "", "", "", "")
            End If

            ' Second fallback. If the shipping names are also blank, the name is built from the
            ' three shipping address fields.
            If FormStores.chkUseShipIfNoBill(ThisStoreNdx).Checked AndAlso chkNm = "" Then
                CommonHeadingsM.GetIfThere(tmpNm, TheNdxAR, pgmFSFName, pFlds, False, 0, True, False, True)
                CommonHeadingsM.GetIfThere(geNm, TheNdxAR, pgmFSLName, pFlds, False, 0, True, False, True)
                If Trim(tmpNm) & Trim(geNm) = "" Then
                    CommonHeadingsM.GetIfThere(sAddr1, TheNdxAR, pgmFSAddr12, pFlds, False, 0, True, False, True)
                    CommonHeadingsM.GetIfThere(sName1, TheNdxAR, pgmFSAddr13, pFlds, False, 0, True, False, True)
                    CommonHeadingsM.GetIfThere(addr, TheNdxAR, pgmFSADDR1, pFlds, False, 0, True, False, True)
                    addr = Trim(addr & " " & sAddr1 & " " & sName1)
                    ' Runs of three and then two spaces left by empty parts collapse to one, so "A
                    ' B" becomes "A B".
                    addr = Replace(Replace(addr, Space(3), " "), Space(2), " ")
                Else
                    If FormStores.optCustFLName(ThisStoreNdx).Checked Then
                        addr = tmpNm & " " & sAddr1NotUsedAlwaysNil
                    Else
                        addr = geNm & ", " & tmpNm
                    End If
                End If
                bName = addr
                PutIfThere(addr, TheNdxAR, pgmFName, pFlds, 0)
                PutIfThere(tmpNm, TheNdxAR, pgmFFname, pFlds, 0)
                PutIfThere(geNm, TheNdxAR, pgmFLname, pFlds, 0)
                MsgTmp = "INFO" & vbTab & InCntWorkingOn & vbTab & OrderIDStr & vbTab & "No Billing name - shipping used " & bName
                WriteLog(MsgTmp, True, "", "", "", "", "", "")
            End If
            ' The number of trailing phone digits used in names defaults to 20 when the setting is
            ' blank or not numeric.
            If FormMain.txtNamePhoneDigits(ThisStoreNdx).Text = "" Or IsNumeric(FormMain.txtNamePhoneDigits(ThisStoreNdx).Text) = False Then
                Msg = "txtNamePhoneDigits is invalid using 20"
                numDigits = 20
            Else
                numDigits = Val(FormMain.txtNamePhoneDigits(ThisStoreNdx).Text)
            End If
            ' Each removal string is stripped and the last numDigits characters are kept. With "-"
            ' removed and 4 digits, "123-4567" becomes "4567".
            For RmCCtr = 0 To rmNdx - 1
                bP = Replace(bP, RemoveAR(RmCCtr), "")
            Next
            fNv = Right(bP, numDigits)
            fNv = Trim(fNv)

            ' The first checked option wins. optCust1Name joins every part without separators and
            ' jumps to lFind, which skips the trimming, the no-name default and the email
            ' fallback.
            If FormMain.optCust1Name(ThisStoreNdx).Checked Then
                bName = Trim(tmpNm & geNm & bP & QBPOSCommon.Email & addr)
                rv = bName
                useCustFirstNm = tmpNm : useCustLastNm = geNm
                GoTo lFind
            ElseIf FormMain.optCustLastAndFirst(ThisStoreNdx).Checked Then
                bName = Trim(Trim(tmpNm) & " " & Trim(geNm))
                If bName = "" Then
                    bName = addr
                End If
            ElseIf FormMain.optCustLName(ThisStoreNdx).Checked Then
                bName = Trim(geNm)
                If bName = "" Then
                    bName = addr
                End If
            ElseIf FormMain.optCustFLNamePhone(ThisStoreNdx).Checked Then
                ' Orders with only a company name use that name plus the phone digits.
                If Len(addr) > 0 And tmpNm = "" And geNm = "" Then  'have only company using name first name phone
                    bName = Trim(addr & fNv)
                Else
                    bName = Trim(tmpNm & geNm & fNv)
                End If

            ElseIf FormMain.optCustLFNamePhone(ThisStoreNdx).Checked Then ' Last, first
                If Len(addr) > 0 And tmpNm = "" And geNm = "" Then  'have only company using name first name phone
                    bName = addr & fNv
                Else
                    ' Produces "Last, First 4567" from last name, first name and digits.
                    bName = Trim(geNm & ", " & tmpNm & " " & fNv)
                End If
            ElseIf FormMain.optCustNameOnly(ThisStoreNdx).Checked Then
                bName = addr
            ElseIf FormMain.optCustNamePhone(ThisStoreNdx).Checked Then
                bName = Trim(addr & fNv)
            ElseIf FormMain.optCustFLName(ThisStoreNdx).Checked And Len(addr) = 0 Then
                bName = Trim(tmpNm & " " & geNm)
            ElseIf FormMain.optCustLFName(ThisStoreNdx).Checked And Len(addr) = 0 Then
                bName = Trim(geNm & ", " & tmpNm)
                If Trim(Replace(bName, ",", "")) = "" Then addr = ""
                If bName = "" Then bName = addr
            ElseIf FormMain.optNameEmail(ThisStoreNdx).Checked And QBPOSCommon.Email <> "" Then
                bName = QBPOSCommon.Email
                If bName = "" Then bName = addr
            ElseIf FormMain.optNameEmail(ThisStoreNdx).Checked And addr = "" Then
                bName = QBPOSCommon.Email
                If bName = "" Then bName = addr
            ElseIf FormMain.optNameEmail(ThisStoreNdx).Checked Then
                bName = QBPOSCommon.Email
                If bName = "" Then bName = addr
            Else
                ' The fallback uses the long name, or "first last" when there is none, and logs
                ' the change.
                If addr = "" Then
                    useName = Trim(tmpNm & " " & geNm)
                Else
                    useName = Trim(addr)
                End If
                fnDebug("Make Cust Nm, Default, should not occur Was " & bName & " tobe=" & useName, 5, False, True, True, False, False, 100000, 10000000L)
                bName = useName
            End If
            bName = Trim(bName)
            ' A lone comma left from an empty "last, first" becomes blank and then takes the
            ' store's no-name text.
            If bName = "," Then bName = ""
            If bName = "" Then bName = FormMain.cboCustNoName(ThisStoreNdx).Text
            fnDebug("Make Cust Nm Exit, " & bName, 5, False, True, True, False, False, 100000, 10000000L)
            If FormMain.optCustLName(ThisStoreNdx).Checked Then
                useCustFirstNm = tmpNm
            End If
            useCustFirstNm = tmpNm : useCustLastNm = geNm
            If bName = "" Then bName = addr 'needed for One name Company
            If bName = "" Then bName = FormMain.cboCustNoName(ThisStoreNdx).Text
        Catch ex As Exception
            ' On any exception the reason is recorded and passed to DoErrorsNoReturn. Execution
            ' then continues below with whatever bName held.
            pOutReason = "Make Cust Nm Err=" & Err.Number & " " & ex.Message
            If Not ex.InnerException Is Nothing Then
                pOutReason &= " " & ex.InnerException.Message
            End If
            If MyTesting Then
                Stop
            End If
            DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try

        rv = bName
        ' The email replaces the name only when the name is still empty, which after the no-name
        ' fallback means that text was blank too.
        If rv = "" AndAlso FormMain.optCustBlankThenEmail(ThisStoreNdx).Checked Then
            pOutReason = "Blank name using email " & QBPOSCommon.Email
            rv = QBPOSCommon.Email
        End If
' Jump target for optCust1Name, which bypasses the email substitution above.
lFind:
        fnDebug("Make Cust Nm Exit " & rv & " Reason=" & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        MakeCustNm = rv
    End Function


End Module
