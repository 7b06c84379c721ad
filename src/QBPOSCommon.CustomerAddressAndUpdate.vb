Partial Module QBPOSCommon

#Region "Const..."

#End Region

#Region "not orig to Mid"


    ''' <summary>
    ''' Writes the bill address, appends one ship-to entry and, if the store option is checked and
    ''' there is no bill street text, copies the ship address over the bill address. Returns True
    ''' only when every step finishes; on an exception it fills pOutReason, logs and returns False.
    ''' </summary>
    Function DoCustCommonAddr(ByVal pCustAddModObj As Object, Optional ByRef pOutReason As String = "") As Boolean

        Dim cx As Integer
        Dim tAddr As String, bName As String, BillName As String
        Dim bAddr1UsedB, bNameUsedB, bAddr1bUsedB, bAddr3UsedB, bAddr4UsedB, sAddr2UsedB As Boolean

        Dim BillAddress As String

        Try
            ' The result is False and the reason is empty from the start, so any early Exit
            ' Function or caught exception returns False.
            DoCustCommonAddr = False
            CommonM.retB = 0
            pOutReason = ""

            If UseCustomerTerms = "" Then 'nothing to do for this
            Else
                If UseCustomerTerms <> "-- Blank --" Then
                End If


            End If

            '-----first, get Billing Address Fields

            tAddr = ""

            '----- initialize and add Bill Address fields if there
            Dim BillAddressLines(16) As String
            ' BillAddrIdx only advances on a non-empty field, so blank lines are skipped and the
            ' rest pack upward. Example: ADDR1 "", ADDR2 "Suite 5", ADDR3 "12 Main St" gives
            ' lines(0)="Suite 5" and lines(1)="12 Main St".
            Dim BillAddrIdx As Short = 0
            CommonHeadingsM.GetFldIfThere(tAddr, CommonHeadingsM.pgmFBADDR1, False, 0, bAddr1UsedB, Nothing, True)

            If Len(tAddr) = 0 Then
                CommonHeadingsM.GetFldIfThere(tAddr, CommonHeadingsM.pgmFName, False, 0, bNameUsedB, Nothing, True)
                If Len(BillName) = 0 Then
                    CommonHeadingsM.GetFldIfThere(tAddr, CommonHeadingsM.pgmFFname, False, 0, False, Nothing, True)
                    CommonHeadingsM.GetFldIfThere(BillName, CommonHeadingsM.pgmFLname, False, 0, False, Nothing, True)
                    BillName = Trim(tAddr & " " & BillName)
                End If
            End If

            If BillName <> "" Then
            End If

            ' tAddr is reused for every field read, so each value must be stored before the next
            ' read replaces it.
            CommonHeadingsM.GetFldIfThere(tAddr, CommonHeadingsM.pgmFBADDR1, False, 0, bAddr1bUsedB, Nothing, True)
            If Len(tAddr) > 0 Then
                BillAddressLines(BillAddrIdx) = tAddr
                BillAddrIdx += 1

            End If
            CommonHeadingsM.GetFldIfThere(tAddr, CommonHeadingsM.pgmFBADDR2, False, 0, False, Nothing, True)
            If Len(tAddr) > 0 Then
                BillAddressLines(BillAddrIdx) = tAddr
                BillAddrIdx += 1
            End If
            CommonHeadingsM.GetFldIfThere(tAddr, CommonHeadingsM.pgmFBADDR3, False, 0, bAddr3UsedB, Nothing, True)
            If Len(tAddr) > 0 Then
                BillAddressLines(BillAddrIdx) = tAddr
                BillAddrIdx += 1
            End If
            CommonHeadingsM.GetFldIfThere(tAddr, CommonHeadingsM.pgmFBADDR4, False, 0, bAddr4UsedB, Nothing, True)
            If Len(tAddr) > 0 Then
                BillAddressLines(BillAddrIdx) = tAddr
                BillAddrIdx += 1
            End If

            ' Up to five bill lines are gathered, but only lines(0) and lines(1) are written to
            ' Street and Street2; the others only count toward the empty-address test further
            ' down.
            CommonHeadingsM.GetFldIfThere(tAddr, CommonHeadingsM.pgmFBAddr5, False, 0, False, Nothing, True)
            If Len(tAddr) > 0 Then
                BillAddressLines(BillAddrIdx) = tAddr
                BillAddrIdx += 1
            End If
            cx = 0

            '--- put out Bill Address info
            QBPOSSetVal(pCustAddModObj.BillAddress.Street, BillAddressLines(cx), False, "", Nothing, 0, True)
            cx = cx + 1
            QBPOSSetVal(pCustAddModObj.BillAddress.street2, BillAddressLines(cx), False, "", Nothing, 0, True)
            cx = cx + 1
            ' CANNOT USE CommonHeadingsM.GetFldIfThere for following, as the header constants are ref'ed in Passthru
            aaaBase.QBPOSSetValNdx(pCustAddModObj.BillAddress.City, CommonHeadingsM.pgmFBCITY, False, 0, True)
            ' City, state, postal code and country come straight from the bill fields, whether or
            ' not any street line was found.
            aaaBase.QBPOSSetValNdx(pCustAddModObj.BillAddress.State, CommonHeadingsM.pgmFBSTATE, False, 0, True)
            aaaBase.QBPOSSetValNdx(pCustAddModObj.BillAddress.PostalCode, CommonHeadingsM.pgmFBPOSTALCODE, False, 0, True)
            aaaBase.QBPOSSetValNdx(pCustAddModObj.BillAddress.Country, CommonHeadingsM.pgmFBCOUNTRY, False, 0, True)


            '-----now, get ShipAddress fields

            '-----initialize and add ship address fields if there

            Dim ShipAddrLines(16) As String
            ' Ship street lines pack the same way as the bill lines, into slots 0 to 4 of
            ' ShipAddrLines.
            Dim ShipAddrIdx As Short = 0
            Dim AppendingOK As Boolean

            CommonHeadingsM.GetFldIfThere(tAddr, CommonHeadingsM.pgmFBADDR1, False, 0, False, Nothing, True)

            If Len(tAddr) = 0 Then
                CommonHeadingsM.GetFldIfThere(tAddr, CommonHeadingsM.pgmFName, False, 0, False, Nothing, True)

                If Len(BillName) = 0 Then
                    CommonHeadingsM.GetFldIfThere(tAddr, CommonHeadingsM.pgmFFname, False, 0, False, Nothing, True)
                    CommonHeadingsM.GetFldIfThere(BillName, CommonHeadingsM.pgmFLname, False, 0, False, Nothing, True)

                    BillName = Trim(tAddr & " " & BillName)

                End If
            End If

            If BillName <> "" Then
            End If

            CommonHeadingsM.GetFldIfThere(tAddr, CommonHeadingsM.pgmFSADDR1, False, 0, bAddr1UsedB, Nothing, True)
            If Len(tAddr) > 0 Then
                ShipAddrLines(ShipAddrIdx) = tAddr
                ShipAddrIdx += 1
            End If
            CommonHeadingsM.GetFldIfThere(tAddr, CommonHeadingsM.pgmFSADDR2, False, 0, sAddr2UsedB, Nothing, True)
            If Len(tAddr) > 0 Then
                ShipAddrLines(ShipAddrIdx) = tAddr
                ShipAddrIdx += 1
            End If
            CommonHeadingsM.GetFldIfThere(tAddr, CommonHeadingsM.pgmFSADDR3, False, 0, bAddr1bUsedB, Nothing, True)
            If Len(tAddr) > 0 Then
                ShipAddrLines(ShipAddrIdx) = tAddr
                ShipAddrIdx += 1
            End If
            CommonHeadingsM.GetFldIfThere(tAddr, CommonHeadingsM.pgmFSADDR4, False, 0, bAddr3UsedB, Nothing, True)
            If Len(tAddr) > 0 Then
                ShipAddrLines(ShipAddrIdx) = tAddr
                ShipAddrIdx += 1
            End If
            CommonHeadingsM.GetFldIfThere(tAddr, CommonHeadingsM.pgmFSAddr5, False, 0, False, Nothing, True)
            If Len(tAddr) > 0 Then
                ShipAddrLines(ShipAddrIdx) = tAddr
                ShipAddrIdx += 1
            End If

            ' Slots 11 and 13 to 16 hold the note, city, state, postal code and country. Street
            ' lines never reach past slot 4, so these slots cannot be overwritten by them.
            CommonHeadingsM.GetFldIfThere(ShipAddrLines(13), CommonHeadingsM.pgmFSCITY, False, 0, False, Nothing, True)
            CommonHeadingsM.GetFldIfThere(ShipAddrLines(14), CommonHeadingsM.pgmFSSTATE, False, 0, False, Nothing, True)
            CommonHeadingsM.GetFldIfThere(ShipAddrLines(15), CommonHeadingsM.pgmFSPOSTALCODE, False, 0, False, Nothing, True)
            CommonHeadingsM.GetFldIfThere(ShipAddrLines(16), CommonHeadingsM.pgmFSCOUNTRY, False, 0, False, Nothing, True)
            CommonHeadingsM.GetFldIfThere(ShipAddrLines(11), CommonHeadingsM.pgmFSAddrNote, False, 0, False, Nothing, True)

            ' Only for this cart profile, a failed address check with retB equal to 2 leaves the
            ' function returning False before any ship-to entry is appended.
            If CartProfile = "weltaVio" Then
                ' special code for doing some last-chance, for this one particular case, modifications weltaVio requests when sending addresses to Amazon
                ' intentionally buried in specific cart support module
                If Not awsweltaVioSupport.weltaVioCheckAddr(pOutReason) Then

                    If retB = 2 Then Exit Function
                End If
            End If

            cx = 0
            ' AppendingOK is set True just before the test, so the ship-to block always runs.
            AppendingOK = True
            If AppendingOK Then
                If Not MyTesting Then
                End If

                Dim ShipTo As Interop.qbposfc4.IShipAddress
                ShipTo = Nothing
                ' Both branches call Append, so each call to this function adds one new ship-to
                ' entry to the list.
                If Not pCustAddModObj.ShipAddressList Is Nothing Then
                    ShipTo = pCustAddModObj.ShipAddressList.Append
                Else
                    ShipTo = pCustAddModObj.ShipAddressList.Append
                End If
                CommonHeadingsM.GetFldIfThere(tAddr, CommonHeadingsM.pgmFSCompany, False, 0, False, Nothing, True)
                QBPOSSetVal(ShipTo.CompanyName, tAddr, False, "", Nothing, 0, True)
                ' The full name is built as first, middle, last, with a trim after each join so a
                ' missing part leaves no double space. Example: "Ann", "", "Lee" gives "Ann", then
                ' "Ann Lee".
                CommonHeadingsM.GetFldIfThere(tAddr, CommonHeadingsM.pgmFSFName, False, 0, False, Nothing, True)
                CommonHeadingsM.GetFldIfThere(BillName, CommonHeadingsM.pgmFSLName, False, 0, False, Nothing, True)
                CommonHeadingsM.GetFldIfThere(bName, CommonHeadingsM.pgmFSMName, False, 0, False, Nothing, True)
                tAddr = tAddr & " " & bName
                tAddr = Trim(tAddr)
                tAddr = tAddr & " " & BillName
                tAddr = Trim(tAddr)

                QBPOSSetValFN(ShipTo, tAddr, False)

                ' Only the first two packed ship lines are used, in the same way as the bill
                ' street.
                QBPOSSetVal(ShipTo.Street, ShipAddrLines(cx), False, "", Nothing, 0, True)
                cx = cx + 1
                QBPOSSetVal(ShipTo.Street2, ShipAddrLines(cx), False, "", Nothing, 0, True)
                cx = cx + 1
                ' Ship city, state, postal code and country come from the fixed slots filled
                ' above.
                QBPOSSetVal(ShipTo.City, ShipAddrLines(13), False, "", Nothing, 0, True)
                QBPOSSetVal(ShipTo.State, ShipAddrLines(14), False, "", Nothing, 0, True)
                QBPOSSetVal(ShipTo.PostalCode, ShipAddrLines(15), False, "", Nothing, 0, True)
                QBPOSSetVal(ShipTo.Country, ShipAddrLines(16), False, "", Nothing, 0, True)
            End If

            ' Only the street lines are joined, with no separator, so BillAddress is empty exactly
            ' when no bill street field had text; bill city or state alone do not count.
            BillAddress = Trim(Join(BillAddressLines, ""))

            ' The option is read per store, through ThisStoreNdx.
            If aaaBase.FormMain.chkUseShipAddrIfNoBill(aaaBase.ThisStoreNdx).Checked = True Then

                ' The fallback overwrites the bill street, city, state, postal code and country
                ' with the ship values. It does not change what was written for the ship-to entry.
                If BillAddress = "" Then
                    '---- then use the ship address as the bill address
                    cx = 0
                    QBPOSSetVal(pCustAddModObj.BillAddress.Street, ShipAddrLines(cx), False, "", Nothing, 0, True)
                    cx = cx + 1
                    QBPOSSetVal(pCustAddModObj.BillAddress.Street2, ShipAddrLines(cx), False, "", Nothing, 0, True)
                    cx = cx + 1
                    QBPOSSetValNdx(pCustAddModObj.BillAddress.City, CommonHeadingsM.pgmFSCITY, False, 0, True)
                    QBPOSSetValNdx(pCustAddModObj.BillAddress.State, CommonHeadingsM.pgmFSSTATE, False, 0, True)
                    QBPOSSetValNdx(pCustAddModObj.BillAddress.PostalCode, CommonHeadingsM.pgmFSPOSTALCODE, False, 0, True)
                    QBPOSSetValNdx(pCustAddModObj.BillAddress.Country, CommonHeadingsM.pgmFSCOUNTRY, False, 0, True)


                End If

            End If

            DoCustCommonAddr = True ' successful

            Exit Function

        Catch ex As Exception
            ' The reason combines Err.Number, the exception message and, when present, the inner
            ' exception's message.
            pOutReason = "Do Cust Common Addr Err=" & Err.Number & " " & ex.Message
            If Not ex.InnerException Is Nothing Then
                pOutReason &= " " & ex.InnerException.Message
            End If
            If MyTesting Then Stop
            ' The log line joins CRITICAL, InCntWorkingOn, TheName and the reason with tabs. The
            ' function then returns False, as set at entry.
            Call ErrorLogHandling.DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

        End Try

    End Function


#End Region

#Region "not orig"



    ''' <summary>
    ''' Fills one customer add or modify object: it calls DoCustCommonAddr for the addresses, sets
    ''' the phone, e-mail, name, type and salutation fields, works out a tax code from pTax as the
    ''' tax category and finishes with the credit card fields. Returns True when it reaches the
    ''' end; runtime errors go to L0.
    ''' </summary>
    Public Function DoCustAddUpdate(ByVal pobj As Object, ByRef pBAddr1 As Object, Optional ByRef pTax As String = "", Optional ByRef pOutReason As String = "") As Boolean
        ' add one cx/supp pysically

        'Replaced original fm free code in Core\mdlCustFM.bas

        Dim n As String
        Dim Phone, Phone2 As String 'ensure each phone # is in proper format

        ' Unstructured error handling: any runtime error below jumps to L0.
        On Error GoTo L0

        CommonM.fnDebug("Do Cust Add Upddate Entered " & pTax, 5, False, True, True, False, False, 100000, 10000000L)

        ' DoCustCommonAddr reports its own errors; when it fails, this method returns False with
        ' its reason in pOutReason.
        If Not DoCustCommonAddr(pobj, pOutReason) Then Exit Function

        ' Both phone lookups pass the same pOutReason by reference, so a reason set by the second
        ' replaces one set by the first.
        Phone = CommonM.GetPhoneNo(CommonHeadingsM.pgmFPHONE, Nothing, True, pOutReason)
        Phone2 = CommonM.GetPhoneNo(CommonHeadingsM.pgmFPHONE2, Nothing, True, pOutReason)

        '---- get fields specific to customers

        QBPOSSetVal(pobj.Phone, Phone, False, "", Nothing, 0, True)
        QBPOSSetVal(pobj.Phone2, Phone2, False, "", Nothing, 0, True)
        ' Fax and mobile are copied by header index as they are, without going through GetPhoneNo
        ' like the first two phones.
        QBPOSSetValNdx(pobj.Phone3, CommonHeadingsM.pgmFFax, False, 0, True)
        QBPOSSetVal(pobj.Email, Email, False, "", Nothing, 0, True)
        QBPOSSetValNdx(pobj.phone4, CommonHeadingsM.pgmfMobile, False, 0, True)
        QBPOSSetValNdx(pobj.FirstName, CommonHeadingsM.pgmFFname, False, 0, True)
        QBPOSSetValNdx(pobj.LastName, CommonHeadingsM.pgmFLname, False, 0, True)

        QBPOSSetValNdx(pobj.CustomerType, CommonHeadingsM.pgmfCustType, False, 0, True)
        QBPOSSetValNdx(pobj.Salutation, CommonHeadingsM.pgmFSalutation, False, 0, True)

        n = pTax

        ' A tax code is chosen, and set as the customer's tax category, only when pTax is non-empty,
        ' Country equals "US" and DoingQBOE is False; otherwise the category is left as it is.
        If n <> "" And Country = US And DoingQBOE = False Then
            ' The truth of B picks the default: if B tests True, n becomes
            ' DefaultTaxableSalesTaxCode, otherwise it stays DefaultNonTaxableSalesTaxCode.
            B = n
            n = DefaultNonTaxableSalesTaxCode
            If B Then
                n = DefaultTaxableSalesTaxCode
            End If
            QBPOSSetVal(pobj.TaxCategory, n, False, "", Nothing, 0, True)
        End If
        ' WhereAT marks the progress point reached, just before the credit card step.
        WhereAT = "CASCH - after CC 222"
        ' Credit card fields are set last, after the addresses and contact fields are already on
        ' the object.
        DoCustCreditCard(pobj)

        DoCustAddUpdate = True

        CommonM.fnDebug("Do Cust Add Upddate Exit " & DoCustAddUpdate & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Function


' Error handler reached from any runtime error after On Error GoTo L0.
L0:

        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Cust Add Update Err=" & Ern & " " & Erd

        ' With MyTesting set, Stop breaks into the debugger and Resume retries the statement that
        ' failed.
        If MyTesting Then
            Stop
            Resume
        End If

        Msg = "Unable to complete Customer Add/Upd " & vbCrLf & Msg
        ' The prompt offers Yes, No and Cancel and is logged as ERROR. DoCustAddUpdate is still
        ' False here, so the caller sees a failure.
        Call ErrorLogHandling.DoErrorsNoReturnStd(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        ' When retB is 2 after the prompt, the main form's message label shows that the operation
        ' was aborted.
        If retB = MsgBoxResult.Cancel Then
            My.Forms.frmMain.lblMsg.Text = "Operation aborted (CAU38)"
        End If

    End Function


#End Region

End Module
