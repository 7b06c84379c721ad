Partial Module QBPOSCommon
    ''' <summary>
    ''' Sends one customer modify request for pListID to Point of Sale and returns True when the
    ''' reply status is 0, or 1, or -999999 while DoingQBOE is set. Every other exit returns False:
    ''' a failed DoCustAddUpdate, a status above 1, or an error that reaches the handler without
    ''' resuming. pEditSequence is not read here.
    ''' </summary>
    Public Function CustomerModSubComHdr(ByRef pListID As Object, ByRef pEditSequence As Object, Optional ByRef pTax As Object = "") As Boolean
        Dim CLName As Object
        Dim CFName As Object
        Dim pst As String
        Dim iCnt As Integer
        With frmMain
            On Error GoTo ERR1

            pst = "Customer Mod Sub ComHDr" & pListID
            fnDebug(pst, 5)
            ' Opens the session before the request set is cleared and reused, because the shared
            ' RequestMsgSetC and QBPOSSessionManager must be ready first.
            Call QBPOSOpen("", True, False, "", "")
            RequestMsgSetC.ClearRequests()
            ' Tells the SDK to keep processing later requests in the set after one fails.
            RequestMsgSetC.Attributes.OnError = Interop.qbposfc4.ENRqOnError.roeContinue

            ' Resets the shared module-level City, State and PostalCode. DoCommonAddr declares
            ' local variables with the same names, so it never touches these.
            City = "" : State = "" : PostalCode = ""
            CustomerMod = RequestMsgSetC.AppendCustomerModRq
            CustomerMod.ListID.SetValue(pListID)
            ' DoCustAddUpdate fills in the rest of the modify request. If it returns False,
            ' nothing is sent and this function returns False.
            If DoCustAddUpdate(CustomerMod, CFName, pTax, "") = False Then Exit Function
            fnDebug("QBPOSTrace Request " & vbTab & RequestMsgSetC.ToXMLString(), 39)
            ResponseMsgSetC = QBPOSSessionManager.DoRequests(RequestMsgSetC)
            ' Only the response at index 0 is read, because the cleared set holds just the one
            ' modify request appended above.
            Response = ResponseMsgSetC.ResponseList.GetAt(0) 'write thru 
            fnDebug("QBPOSTrace Response " & vbTab & Response.StatusCode & " " & Response.StatusMessage, 39)

            StatusCode = Response.StatusCode
            StatusMessage = Response.StatusMessage
            retB = MsgBoxResult.Yes
            Msg = Response.Type.GetAsString & " Status: Code = " & Response.StatusCode & ", Message = " & Response.StatusMessage & ", Severity = " & Response.StatusSeverity & vbCrLf
            ' A status code of 1 matches neither branch, so it also reaches Return True.
            If StatusCode = 0 Or (DoingQBOE And StatusCode = -999999) Then
                iCnt = iCnt + 1
            ElseIf StatusCode > 1 Then
                ' retB holds the failing status code from here on, so the abort-label tests below
                ' compare against it.
                retB = Response.StatusCode
                fnDebug(Msg, 5)
                fnDebug("ResponseXML " & ResponseMsgSetC.ToXMLString(), 5)
                fnDebug("RequestXML " & RequestMsgSetC.ToXMLString(), 5)
                ' Builds a name for the messages. It uses the full-name field and, when that is
                ' empty, joins the first and last names, so "Ann" and "Lee" give "Ann Lee".
                Call GetIfThere(CFName, TheNdxAR, pgmFName, Flds, False, 0, True, False, True)
                If CFName = "" Then
                    Call GetIfThere(CFName, TheNdxAR, pgmFFname, Flds, False, 0, True, False, True)
                    Call GetIfThere(CLName, TheNdxAR, pgmFLname, Flds, False, 0, True, False, True)
                    CFName = CFName & " " & CLName
                End If
                ' Status 3100 gives a warning dialog instead of the error dialog, and the function
                ' returns False.
                If Response.StatusCode = 3100 Then 'customer already defined
                    Msg = "Customer Mod Failed, Customer Already Defined " & CFName & vbCrLf & Msg
                    fnDebug(Msg, 5)
                    Call ErrorLogHandling.DoErrorsNoReturn(Msg, "WARNING" & vbTab & CFName & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    Exit Function
                End If
                Msg = "Customer (" & CFName & ") in  transaction " & "(" & TheRefNo & ")" & " could not be updated/added in " & AccntAP & ". Please correct and redo " & vbCrLf & "Continue? " & vbCrLf & Msg
                Call ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & vbTab & InCntWorkingOn & vbTab & CFName & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                If retB = MsgBoxResult.Cancel Then frmMain.lblMsg.Text = "Operation Aborted (CMSDH123)"
                ' Returns False after the error dialog, so the caller can go on to the next
                ' transaction.
                Exit Function 'continue
            End If
            Return True
ERR1:
            Ern = Err.Number
            Erd = Err.Description
            Msg = "Customer Mod Sub Com Hdr Err=" & Ern & " " & Erd
            ' For this one error number, execution goes on at the statement after the one that
            ' failed, without logging or a dialog.
            If Err.Number = -2147220725 Then Resume Next
            If RequestMsgSetC Is Nothing Then
                fnDebug("Customer Mod Sub Com Hdr Request msg setc is nothing", 5)
            Else
                fnDebug(RequestMsgSetC.ToXMLString(), 5)
            End If
            Msg = "Unable to complete Customer Mod " & vbCrLf & Msg
            Call ErrorLogHandling.DoErrorsNoReturnStd(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            ' Once the handler has run, the function ends without Return True, so it returns
            ' False.
            If retB = MsgBoxResult.Cancel Then frmMain.lblMsg.Text = "Operation aborted (CMD38)"
        End With
    End Function

    ''' <summary>
    ''' Fills pObj.ShippingInformation from the imported ship-to fields and returns True when the
    ''' address is accepted. pOutReason carries any reason given by the weltaVio check.
    ''' </summary>
    Public Function DoCommonAddr(ByRef pObj As Object, Optional ByRef pDoShipping As Boolean = True, Optional ByRef pBAddr1NotUsed As Object = Nothing, Optional ByRef pSAddr1NotUsed As Object = Nothing, Optional ByRef pDoBilling As Boolean = True, Optional ByRef pOutReason As String = "") As Boolean
        Dim BNdx As Short = 0
        Dim SNdx As Short = 0
        Dim fnd As Short = 0
        Dim endx As Short = 0
        Dim eFndx As Short = 0
        Dim Comp As String = ""
        Dim fname As String = ""
        Dim LName As String = ""
        Dim Name As String = ""
        Dim EMail As String = ""
        Dim WebSiteAddr As String = ""
        Dim City As String = ""
        Dim State As String = ""
        Dim Found As Boolean = False
        Dim addrAR(16) As String
        Dim MErn As Short = 0
        On Error GoTo ERR1

        'Does common addr stuff - weltaVio may not be used for the imported data in which case this will be quicker
        retB = 0
        pOutReason = ""
        ' When billing is off, shipping is always filled. When billing is on and shipping is off,
        ' the function returns True without changing pObj.
        If pDoBilling = False Then

        Else
            If pDoShipping = False Then Found = True : GoTo SkipRest
        End If
        Call GetFldIfThere(City, pgmFSCITY, False, 0, False, Nothing, True)
        Call GetFldIfThere(State, pgmFSSTATE, False, 0, False, Nothing, True)
        ' Joins city and state, so the PayPal test below sees an empty value only when both fields
        ' are empty.
        City = City & State
        BNdx = TheNdxAR(pgmFSCITY)
        endx = TheNdxAR(pgmFSSTATE)
        Dim iOptNdxs() As String
        ReDim iOptNdxs(16)
        MErn = 0

        ' The PayPal path is taken only when the store's cart is PayPal, city and state are both
        ' empty, and both field indexes are negative.
        If FormStores.cboCart(ThisStoreNdx).Text = "PayPal" AndAlso City = "" AndAlso BNdx < 0 AndAlso endx < 0 Then 'don't do anything - paypal does not have billing or shipping info

            Call PayPalSAddr(pObj)
            Found = True : GoTo SkipRest
        End If
        ' City was needed only for that test, so it is cleared before the shipping address is
        ' built.
        City = ""
        Call GetCommonAddrArrayForShipAddrOnly("S", iOptNdxs, MErn, pBAddr1NotUsed, pgmFSADDR1, pgmFSFName, "")
        ' Copies the address array gathered for the "S" side onto the shipping object.
        Call CopyAddrARToObj(pObj.ShippingInformation, iOptNdxs)
        QBPOSSetValNdx(pObj.ShippingInformation.companyname, pgmFSCompany, False, 0, True)
        Call GetFldIfThere(fname, pgmFSFName, False, 0, False, Nothing, True)
        Call GetFldIfThere(LName, pgmFSLName, False, 0, False, Nothing, True)
        ' State is reused to hold the ship-to full name. If the name field is empty, it falls back
        ' to the trimmed first and last names, so "Ann" with an empty last name gives "Ann".
        Call GetFldIfThere(State, pgmFSName, False, 0, False, Nothing, True) 'fname LName
        If State = "" Then State = Trim(fname & " " & LName)
        QBPOSSetVal(pObj.ShippingInformation.FullName, State, False, "", Nothing, 0, True)
        QBPOSSetValNdx(pObj.ShippingInformation.Phone, pgmFSPhone, False, 0, True)
        QBPOSSetValNdx(pObj.ShippingInformation.Phone2, pgmFSPhone2, False, 0, True)
        QBPOSSetValNdx(pObj.ShippingInformation.Phone3, pgmFSPhone3, False, 0, True)
        QBPOSSetValNdx(pObj.ShippingInformation.Phone4, pgmFSPhone4, False, 0, True)
        If CartProfile = "weltaVio" Then
            ' Leaves early only when the weltaVio check fails and retB is 2. Any other result still
            ' marks the address as found.
            If awsweltaVioSupport.weltaVioCheckAddr(pOutReason) = False AndAlso retB = 2 Then GoTo SkipRest 'didn't find it
        End If
        Found = True
SkipRest:
        ' Writes a trace only on failure or when a reason was returned.
        If Found = False OrElse pOutReason <> "" Then Call fnDebug("Do Common Address Exit " & Found & " " & pOutReason, 5)
        Return Found
ERR1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Common Address Err=" & Ern & " " & Erd
        ' In testing mode, the two listed codes skip the failing statement. Any other code stops
        ' in the debugger, and Resume then runs the failing statement again.
        If MyTesting Then
            If Ern = ErrFunctionNotSupported438 Or Ern = -2147220725 Then Resume Next
            Stop
            If Ern = ErrFunctionNotSupported438 Or Ern = -2147220725 Then Resume Next
            Resume
        End If
        ' Outside testing, the two listed codes skip the failing statement. Any other code shows
        ' the critical dialog, and the function returns False.
        If Ern = ErrFunctionNotSupported438 Or Ern = -2147220725 Then Resume Next
        Call ErrorLogHandling.DoErrorsNoReturnStd(Msg, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function
End Module
