Imports Interop.qbposfc4

Partial Module QBPOSCommon


    ''' <summary>
    ''' Builds one customer-add request from the parameters, the settings and the current record's
    ''' fields, sends it through QBPOSSessionManager, and returns True only when the response status
    ''' is 0. Label 20 rebuilds the request for a name-reverse retry, label 21 resubmits the
    ''' existing request, label 1 is the single exit that logs and returns bAdded, and label 2 is
    ''' the error handler. On success, pOutListID, pOutName and pOutObj carry the new customer, and
    ''' module-level values such as retB, CustomerNewName and the tax category fields are also
    ''' written.
    ''' </summary>
    Public Function CustomerAddSubComHdr(ByRef pLName As String, ByVal pFName As String,
                                         Optional ByRef pBAddr1 As String = "",
                                         Optional ByRef pOutName As String = Nothing, Optional ByRef pOutListID As String = Nothing,
                                         Optional ByRef pOutEditSequence As String = Nothing, Optional ByRef pOutObj As Object = Nothing,
                                         Optional ByVal pReportErr As Boolean = True, Optional ByVal pTaxTF As String = "", Optional ByVal pTaxItem As String = "", Optional ByVal pCustomerType As String = "", Optional ByVal pTerms As String = "", Optional ByVal pTaxAmtNot0TF As String = "", Optional ByRef pOutReason As String = "") As Boolean

        ' used to add an customer to the QuickBooksPOS list
        Dim bAdded As Boolean
        Dim qListID As String
        Dim termsName As String
        Dim bTaxLocFound As Boolean
        Dim e As Integer, i As Integer, n As Integer, o As Integer, s As Integer
        Dim t As String = ""
        Dim x As String = ""
        Dim y As String = ""
        Dim aa As String = ""
        Dim az As String = ""
        Dim gotLastName As String = ""
        Dim cx As String = ""
        Dim cyAddr1 As String = ""
        Dim bNameChanged As Boolean
        Dim tryCnt As Short
        Dim termsVal As String = "" ' terms
        Dim custTypeVal As String = "" ' customer type
        Dim sNewName As String = ""
        Dim fNameIn As String = pFName
        Dim dupName As String = ""
        Dim rTaxAmt As Double = 0.0
        Dim respDetail As Object

        ' Any runtime error jumps to label 2, which either resumes at the next statement or
        ' reports the error and resumes at label 1, so errors end in a False return rather than an
        ' exception.
        On Error GoTo 2

        Dim taxCode As String = ""
        Dim taxCat As String = ""

        DoEvents() ' let some events process

        ' A pending user cancel is used up here before any request is built. retB 2 is the cancel
        ' value that later checks in this method also test.
        If bStop Then
            bStop = False
            retB = 2
            frmMain.lblMsg.Text = "Cancelled by user (CASCH004217)"
            Return False
        End If

        ' These module-level results are reset so the caller never sees values left from a
        ' previous customer.
        bNameChanged = False
        CustomerNewName = ""
        CustomerFirstNameNew = ""
        tryCnt = 0 ' count of duplicate names

        ' WhereAT records the current step so that the error handler can name it in its message.
        WhereAT = "CASCH - Init"

        fnDebug(String.Concat("Customer Add Sub Com Hdr ", pLName, " first=", pFName, " addr=", pBAddr1), 5, False, True, True, False, False, 100000, 10000000L)

        QBPOSOpen("", True, False, "", "")

        ' For a ChannelAdvisors marketplace set to ignore tax, the order counts as untaxed;
        ' otherwise the collected tax is read. Below, only whether rTaxAmt is zero matters, and it
        ' selects the tax category.
        If CartProfile = "ChannelAdvisors" AndAlso TheMarketPlace <> "" AndAlso FormCartDefaults.chkCAMarketPlaceIgnoreTaxFor.Checked AndAlso Trim(FormCartDefaults.txtCAMarketPlaceIgnoreTax.Text) <> "" AndAlso IsTaxExcluded("") Then
            rTaxAmt = 0
        Else
            rTaxAmt = GetTaxAmt(True, True)
        End If

20:
        ' The outputs and the request set are cleared here, so the customer-add request starts
        ' fresh.
        pOutListID = ""
        pOutName = ""
        pOutEditSequence = ""
        pOutObj = Nothing

        RequestMsgSetC.ClearRequests()
        RequestMsgSetC.Attributes.OnError = CType(1, ENRqOnError)
        City = ""
        State = ""
        PostalCode = ""

        CustomerAdd = RequestMsgSetC.AppendCustomerAddRq()
        ' With both names blank nothing is sent, and control goes to the exit with bAdded False
        ' and the reason in pOutReason.
        If pLName = "" AndAlso pFName = "" Then
            pOutReason = "Customer Add Sub ComHdr - Name is blank"
            fnDebug(pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
            GoTo 1 ' skip add
        End If

        If pLName = "" Then
        End If

        QBPOSSetVal(CustomerAdd.LastName, pLName, False, "", Nothing, 0, True)

        ' In this mode the last name comes from the full last-name field. If that field is empty,
        ' the full-name field is split: the first word becomes the first name and the rest the
        ' last name, so "Mary Ann Smith" gives "Mary" and "Ann Smith".
        If FormMain.optNameEmail(ThisStoreNdx).Checked Then ' full last name in last name
            QBPOSSetValNdx(CustomerAdd.LastName, pgmFLname, False, 0, True)
            GetIfThere(t, TheNdxAR, pgmFLname, Flds, False, 0, True, False, True)

            If t = "" Then ' no full last name
                GetIfThere(t, TheNdxAR, pgmFName, Flds, False, 0, True, False, True)
                ' Collapsing runs of spaces keeps Split from producing empty words, which would
                ' shift the word taken as the first name.
                t = Replace(Replace(Replace(t, "    ", " "), "   ", " "), "  ", " ")
                sAR = Split(t, " ")
                sarCnt = UBound(sAR)
                ' sarCnt is the upper bound of the array, so 0 means a single word, which is then
                ' used only as the last name.
                If sarCnt > 0 Then
                    t = sAR(0) : sAR(0) = ""
                    x = Trim(Join(sAR))
                    QBPOSSetVal(CustomerAdd.FirstName, t, False, "", Nothing, 0, True) : QBPOSSetVal(CustomerAdd.LastName, x, False, "", Nothing, 0, True)
                ElseIf sarCnt = 0 Then
                    QBPOSSetVal(CustomerAdd.LastName, t, False, "", Nothing, 0, True)
                End If
            Else
                QBPOSSetVal(CustomerAdd.LastName, pLName, False, "", Nothing, 0, True)
            End If

            GetFldIfThere(t, pgmFFname, False, 0, False, Nothing, True)
            QBPOSSetVal(CustomerAdd.FirstName, t, False, "", Nothing, 0, True)
        Else
            ' Otherwise each name falls back in turn. The first name comes from the parameter,
            ' then the first-name field. The last name comes from the parameter, then the
            ' last-name field, then useCustNm, then the full-name field.
            aa = fNameIn
            If aa = "" Then
                GetFldIfThere(aa, pgmFFname, False, 0, False, Nothing, True)
            End If
            az = pLName
            If az = "" Then
                GetFldIfThere(az, pgmFLname, False, 0, False, Nothing, True)
            End If
            If az = "" Then
                az = useCustNm
            End If
            If az = "" Then
                GetFldIfThere(az, pgmFName, False, 0, False, Nothing, True)
            End If
            e = e
            QBPOSSetVal(CustomerAdd.FirstName, aa, False, "", Nothing, 0, True)
            If az = "" AndAlso useCustNm <> "" Then
                QBPOSSetVal(CustomerAdd.LastName, useCustLastNm, False, "", Nothing, 0, True)
            ElseIf az <> "" Then
                QBPOSSetVal(CustomerAdd.LastName, az, False, "", Nothing, 0, True)
            ElseIf aa = "" AndAlso az = "" Then
                CustomerAdd.LastName.SetValue(useCustNm)
            End If
        End If

        ' put in dummy last name if not there
        QBPOSGetVal(CustomerAdd.LastName, gotLastName, False, False)
        ' A last name is still required here, so useCustNm is logged and used in its place.
        If gotLastName = "" Then ' if no last name default to first name so customer can be found
            WriteLog("INFO" & vbTab & InCntWorkingOn & vbTab & useCustNm & vbTab & vbTab & "Last Name Missing using " & vbTab & useCustNm, True, "", "", "", "", "", "")
            QBPOSSetVal(CustomerAdd.LastName, useCustNm, False, "", Nothing, 0, True)
        End If

        ' A False result stops the add only when retB shows a user cancel; after other address
        ' failures the add continues.
        If Not DoCustCommonAddr(CustomerAdd, pOutReason) Then ' get address info if a ship to name is provided
            If retB = 2 Then GoTo 1 ' cancelled
        End If

        GetFldIfThere(cyAddr1, pgmFBADDR1, False, 0, False, Nothing, True)

        ' The tax category is taken first from the record's tax location. If that is blank and tax
        ' was charged, it comes from the settings default, or from the default-location field when
        ' tax is an item. If no tax was charged and tax is not an item, the non-tax category is
        ' used. A blank location with tax 1.50, not an item, gives cboTaxCategory.Text.
        GetFldIfThere(taxCat, pgmFTaxLocation, False, 0, bTaxLocFound, Nothing, True) ' tax location the vendor had this customer paying
        If taxCat = "" AndAlso rTaxAmt <> 0 AndAlso Not FormSettings.chkTaxIsItem.Checked Then
            taxCat = FormSettings.cboTaxCategory.Text ' when tax is not an item get default tax rate 
        ElseIf taxCat = "" AndAlso rTaxAmt <> 0 AndAlso FormSettings.chkTaxIsItem.Checked Then ' tax is an item
            GetFldIfThere(taxCat, pgmFTaxLocationDefault, False, 0, False, Nothing, True)
        ElseIf Not FormSettings.chkTaxIsItem.Checked Then ' get non tax category 
            If taxCat = "" Then
                taxCat = FormSettings.cboNonTaxItem.Text
            End If
        End If

        ' DoCustomerSalesTaxBy may change taxCat only when the record had no tax location field
        ' and the first new-customer tax option is not chosen. If the call succeeds but leaves the
        ' category blank, the default category is used.
        If Not bTaxLocFound AndAlso Not FormSettings.optTaxesNewCust(0).Checked Then
            If Not Taxes.DoCustomerSalesTaxBy(taxCat, taxCode, pTaxAmtNot0TF, pOutReason) Then
                e = e
            Else
                If taxCat = "" Then
                    taxCat = FormSettings.cboTaxCategory.Text ' when tax is not an item get default tax rate 
                End If
            End If
        End If
        ' When tax was charged and tax is an item, taxCat is read again from the default-location
        ' field after the steps above.
        If rTaxAmt <> 0 AndAlso FormSettings.chkTaxIsItem.Checked Then
            GetFldIfThere(taxCat, pgmFTaxLocationDefault, False, 0, False, Nothing, True)
        End If
        t = taxCat
        ' The chosen category is copied into module-level variables, which the exit log line also
        ' reports.
        useCustTaxCategory = taxCat
        CustTaxCategory = taxCat
        UseTaxCategory = UseTaxCategory

        WhereAT = "CASCH - after Addr"
        QBPOSSetValNdx(CustomerAdd.CompanyName, pgmFCompany, False, 0, True)

        QBPOSSetValNdx(CustomerAdd.Phone, pgmFPHONE, False, 0, True)
        QBPOSSetValNdx(CustomerAdd.Phone2, pgmFPHONE2, False, 0, True)
        QBPOSSetValNdx(CustomerAdd.Phone3, pgmFPhone3, False, 0, True)
        QBPOSSetValNdx(CustomerAdd.Phone4, pgmFPhone4, False, 0, True)

        QBPOSSetValNdx(CustomerAdd.EMail, pgmFEMAIL, False, 0, True)

        WhereAT = "CASCH - B4 CC"

        QBPOSSetValNdx(CustomerAdd.CustomerID, pgmFCustId, False, 0, True)

        If bCanDoCC Then
            Call DoCustCreditCard(CustomerAdd)
        End If

        ' Terms come from the parameter first, then from the UseCustomerTerms setting, then from
        ' the record's terms field. "-- Blank --" means no terms and also clears UseCustomerTerms
        ' itself, so later calls fall through to the record field.
        If pTerms <> "" Then
            termsVal = pTerms
        ElseIf UseCustomerTerms <> "" Then
            If UseCustomerTerms = "-- Blank --" Then
                UseCustomerTerms = ""
            Else
                termsVal = UseCustomerTerms
            End If
        Else
            GetIfThere(termsVal, TheNdxAR, pgmFTerms, Flds, False, 0, True, False, True)
        End If
        If termsVal <> "" Then
            CObj(CustomerAdd).TermsRef.FullName.SetValue(termsVal)
        End If

        ' Customer type follows the same order. Here "-- Blank --" gives an empty value but leaves
        ' UseCustomerType unchanged.
        If pCustomerType <> "" Then
            custTypeVal = pCustomerType
        ElseIf UseCustomerType <> "" Then
            If UseCustomerType = "-- Blank --" Then
                custTypeVal = ""
            Else
                custTypeVal = UseCustomerType
            End If
        Else
            GetIfThere(custTypeVal, TheNdxAR, pgmfCustType, Flds, False, 0, True, False, True)
        End If

        QBPOSSetVal(CustomerAdd.CustomerType, custTypeVal, False, "", Nothing, 0, True)

        QBPOSSetValNdx(CustomerAdd.Salutation, pgmFSalutation, False, 0, True)
        t = pTaxTF
        ' The category is set on the request in both branches. On the US path the flag string goes
        ' through CBool, and a string that does not convert raises an error handled at label 2.
        If t <> "" AndAlso Country = "US" Then ' tax flag passed in for US only
            B = CBool(t)
            If rTaxAmt <> 0 Then
                e = e
            End If
            QBPOSSetVal(CustomerAdd.TaxCategory, taxCat, False, "", Nothing, 0, True)
            useCustTaxCategory = taxCat
            CustTaxCategory = taxCat
        Else
            QBPOSSetVal(CustomerAdd.TaxCategory, taxCat, False, "", Nothing, 0, True)
        End If

        WhereAT = "CASCH - add it"
21:
        ' Resubmit entry point: each pass counts one attempt, and a cancel is honoured before
        ' anything is sent.
        tryCnt += 1 ' say tried again one more time
        If bStop Then
            bStop = False
            retB = 2
            GoTo 1
        End If

        fnDebug("QBPOSTrace Request " & vbTab & RequestMsgSetC.ToXMLString, 39, False, True, True, False, False, 100000, 10000000L)
        ' The request set holds only the one customer-add request, so only the first response is
        ' read.
        ResponseMsgSetC = QBPOSSessionManager.DoRequests(RequestMsgSetC)
        Response = ResponseMsgSetC.ResponseList.GetAt(0)

        fnDebug("QBPOSTrace Response " & vbTab & CStr(Response.StatusCode) & " " & Response.StatusMessage, 39, False, True, True, False, False, 100000, 10000000L)
        StatusCode = Response.StatusCode
        StatusMessage = Response.StatusMessage

        ' Errors are ignored only while Response.Detail is read, so a failure there leaves
        ' CustomerRet as Nothing instead of reaching the handler.
        CustomerRet = Nothing : On Error Resume Next : CustomerRet = Response.Detail : On Error GoTo 2
        ListID = "" : EditSequence = ""
        If Not CustomerRet Is Nothing Then
            If Not CustomerRet.ListID Is Nothing Then
                ListID = CustomerRet.ListID.GetValue
            End If
        End If

        retB = MsgBoxResult.Yes

        ' Status 0 is success, and any status above 1 is reported below. Status 1 takes neither
        ' branch, so the method returns False without a message.
        If StatusCode = 0 Then
            TheCountsAR(10) += 1
            If Not IsNothing(pOutListID) Then pOutListID = CustomerRet.ListID.GetValue
            If Not IsNothing(pOutName) Then QBPOSGetValFN(CustomerRet, pOutName)
            pOutObj = CustomerRet
            bAdded = True
        ElseIf StatusCode > 1 Then
            Msg = Response.Type.GetAsString() & " Status: Code = " & CStr(Response.StatusCode) & ", Message = " & Response.StatusMessage & ", Severity = " & Response.StatusSeverity & vbNewLine & "Rec#=" & InCnt - 1 & vbNewLine
            retB = Response.StatusCode
            fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L) : fnDebug("ResponseXML " & ResponseMsgSetC.ToXMLString(), 5, False, True, True, False, False, 100000, 10000000L)
            fnDebug("RequestXML " & RequestMsgSetC.ToXMLString, 5, False, True, True, False, False, 100000, 10000000L)

            ' t is rebuilt from the record as the customer name shown in the messages below. The
            ' single-customer option uses the name chosen on the main form instead.
            GetIfThere(t, TheNdxAR, pgmFFname, Flds, False, 0, True, False, True)
            GetIfThere(x, TheNdxAR, pgmFLname, Flds, False, 0, True, False, True)

            t = Trim(t & " " & x)
            t = MakeCustNm(Flds, Nothing, "", "", "")
            If frmMain.optCust1Name(ThisStoreNdx).Checked Then
                t = frmMain.cboCustNoName(ThisStoreNdx).Text

            End If

            WhereAT = "CASCH - after Do  Response statuscode"
            e = InStr(StatusMessage, "QuickBooks Terms """)

            ' For this status with a terms name in the message, the user is asked to fix the terms
            ' in Point of Sale. Unless clipboard use is disabled, the terms name is put on the
            ' clipboard for pasting.
            If StatusCode = 3140 And e > 0 Then
                e += Len("QuickBooks Terms """)
                QBPOSGetValFN(CObj(CustomerAdd).TermsRef, termsName)
                If Not bClipBoardDisabled Then
                    My.Computer.Clipboard.Clear()
                    My.Computer.Clipboard.SetText(termsName)
                End If
                If Not bClipBoardDisabled Then
                    aa = "Fix the terms name in QuickBooks Point Of Sale®. You can just be pasted into the appropriate name field" & vbNewLine &
               "Hit Yes after you have fixed QuickBooks Point Of Sale®"
                Else
                    aa = "Fix the terms name in QuickBooks Point Of Sale®." & vbNewLine &
               "Hit Yes after you have fixed QuickBooks Point Of Sale®"
                End If
                DoErrorsNoReturnStd(Msg, "ERROR", aa & "No to Terminate, Cancel to Skip", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

                ' retB holds the user's answer. 2 skips with a cancel message, 0 or 1 ends the
                ' method, and 6 sends the same request again through label 21. Exit Function here
                ' bypasses the exit log at label 1 and returns False.
                If retB = MsgBoxResult.Cancel Then ' skip but let user intervene
                    frmMain.lblMsg.Text = "Operation cancelled (11192)"
                    Exit Function

                ElseIf retB = 0 Or retB = 1 Then ' terminate or no 
                    Exit Function
                ElseIf retB = MsgBoxResult.Yes Then ' can resubmit
                    GoTo 21
                End If
                Exit Function

            ElseIf StatusCode = 3100 Then

                ' A name already in use is retried with the name reversed, unless the bypass
                ' setting is on or either phone-based customer naming option is selected.
                If InStr(StatusMessage, "already in use") > 0 And FormSettings.chkNameReverseBypass.CheckState = CheckState.Unchecked And Not (frmMain.optCustFLNamePhone(ThisStoreNdx).Checked Or frmMain.optCustLFNamePhone(ThisStoreNdx).Checked) Then

                    ' The duplicate name is the text between the quote after "The name " and the
                    ' next quote. That prefix is 10 characters long, so e moves to the name's
                    ' first character. The message The name "Smith John" is already in use gives
                    ' dupName Smith John.
                    e = InStr(StatusMessage, "The name """)   'aready in use with create
                    If e > 0 Then
                        e += 10
                        i = InStr(e, StatusMessage, """")
                        If i > 0 Then
                            dupName = Mid(StatusMessage, e, i - e)
                            sNewName = NameReverse(dupName, "") ' gives first name, lastname
                            fnDebug("Customer Add Sub Com Hhdr - Name Reverse Retry " & sNewName, 5, False, True, True, False, False, 100000, 10000000L)
                            If sNewName = "" Then
                                fnDebug("Customer Add Sub Com Hdr mName =  nil", 5, False, True, True, False, False, 100000, 10000000L)
                            Else
                                ThisCustomerQueriedBol = True
                                ' If a customer already exists under the reversed name, its ListID
                                ' and name are kept in module-level variables and the method exits
                                ' with bAdded False rather than adding a second customer.
                                If QBPOSCustomerQuerySub(sNewName, fNameIn, "", False, Nothing, "", "", "", True, 300, Nothing, False, gotLastName, False, qListID, ThisCustomerEditSequence, "", "", True, "ListID,TimeCreated,TimeModified,EditSequence,Name,FullName,IsActive,ParentRef,Sublevel,IsAcceptingChecks,IsUsingCharngeAccount,IsUsingQithQB,CustomerDiscType,CustomerDiscPercent,CompanyName,Salutation,FirstName,MiddleName,LastName,Suffix,BillAddress,BillAddressBlock,PrintAs,Phone,Phone2,Phone3,Phone4,Fax,Email,Contact,AltContact,CustomerType,PriceLevelNumber,StoreExchangeStatus,TaxCategory,SalesRepRef,Balance,TotalBalance,SalesTaxCodeRef,ItemSalesTaxRef,SalesTaxCountry,ResaleNumber,AccountBalance,AccountNumber,AccountLimit,PreferredPaymentMethodRef,CreditCardInfo,JobStatus,JobStartDate,JobProjectedEndDate,JobEndDate,JobDesc,JobTypeRef,Notes,IsStatementWithParent,DeliveryMethod,PriceLevelRef,DataExtRet", "", "", Nothing, "", "", False, "") Then
                                    CustomerNewName = gotLastName
                                    ThisCustomerListID = qListID
                                    GoTo 1
                                End If

                                ' Otherwise the reversed name is set, and control returns to label
                                ' 21 while fewer than 10 attempts have been made. After that, or
                                ' if reversal gives nothing, the duplicate is reported below.
                                CObj(CustomerAdd).Name.SetValue(sNewName)
                                bNameChanged = True

                                If tryCnt < 10 Then GoTo 21
                            End If
                        End If
                    End If
                End If
                ' The reason is returned through pOutReason, and the warning dialog appears only
                ' when pReportErr is True.
                Msg = "Customer Add failed, Customer Already Defined " & t & ", rec#=" & InCnt - 1 & vbNewLine & Msg
                pOutReason = Msg

                fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
                If pReportErr Then
                    DoErrorsNoReturn(Msg, "WARNING" & vbTab & t & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    If retB = MsgBoxResult.Cancel Then frmMain.lblMsg.Text = "Operation Aborted (QBD333)"
                End If
                GoTo 1

            End If
            ' Any other failure status is shown when pReportErr is True, and control then falls
            ' through to the exit with bAdded False.
            t = "Customer " & t & " in  transaction () not defined in QuickBooks Point Of Sale®. Please correct and redo(CustAddComHdr)" + vbNewLine + "Continue? "
            If pReportErr Then
                DoErrorsNoReturn(Msg & "Click YES to continue, NO to terminate", "4", "ERROR" & vbTab & Replace(Msg, vbNewLine, vbTab), MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            End If
        End If
        WhereAT = "CASCH - err fnd"
        respDetail = Response.Detail

        WhereAT = "CASCH - done"

1:      fnDebug("Customer Addd Sub Com Hdr exit " & bAdded & " " & pOutReason & " use Cust Tax Category=" & useCustTaxCategory & " Cust Tax Category=" & CustTaxCategory & " tax Collected=" & rTaxAmt, 5, False, True, True, False, False, 100000, 10000000L)

        Return bAdded

2:      Ern = Err.Number : Erd = Err.Description

        Msg = "Customer Add Sub Com Hdr err=" & Ern & " " & Erd & " " & WhereAT
        ' For these two error numbers the error is only logged and execution resumes at the next
        ' statement, so the add continues past them.
        If Ern = ErrFunctionNotSupported438 Or Ern = -2147220725 Then
            fnDebug(Msg & " resume next", 5, False, True, True, False, False, 100000, 10000000L)
            Resume Next
        End If
        ' In testing mode execution breaks into the debugger and then retries the failing
        ' statement.
        If MyTesting Then Stop : Resume
        Msg = "Unable to complete Customer Add  " & vbNewLine & Msg
        DoErrorsNoReturnStd(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        If retB = MsgBoxResult.Cancel Then
            frmMain.lblMsg.Text = "Operation aborted (CAAA38)"
        End If
        ' Resuming at label 1 clears the error state and returns bAdded, which is False unless the
        ' success branch already ran.
        Resume 1


    End Function

End Module
