Imports Interop

Partial Module QBPOSCommon
    ''' <summary>
    ''' Looks up customers and returns True when the response holds at least one customer record. It
    ''' builds a single customer query request whose filters come, in priority order, from pListID,
    ''' from the name, company, phone and email arguments, or from the configured customer keys. It
    ''' can page the results, walks every returned record, adds each one to pCol, and copies the
    ''' last accepted record into the pOut arguments. FoundBol is set for every returned record,
    ''' including ones the multi-checks later skip, so the return value can be True while the pOut
    ''' values stay empty.
    ''' </summary>
    Public Function QBPOSCustomerQuerySub(ByVal pName As String, Optional ByVal pFName As String = "", Optional ByVal pLName As String = "", Optional ByVal pDoNameSet As Boolean = False, Optional ByVal pNameSetAR() As String = Nothing, Optional ByRef pMatchCriterion As String = "", Optional ByRef pListID As String = "", Optional ByRef pActive As String = "", Optional ByRef pUseIteration As Boolean = True, Optional ByRef pIterationMax As Short = 300, Optional ByRef pCol As Collection = Nothing, Optional ByRef pDoReverseIfFails As Boolean = False, Optional ByRef pOutName As String = "", Optional ByRef pDoReverseAlso As Boolean = False, Optional ByRef pOutListID As String = "", Optional ByRef pOutEditSequence As String = "", Optional ByRef pOutObj As Object = "", Optional ByRef pOutIsOrigCustNm As String = "", Optional ByVal pUseKeys As Boolean = True, Optional ByRef pIncludeRetElements As String = "ListID,TimeCreated,TimeModified,EditSequence,Name,FullName,IsActive,ParentRef,Sublevel,IsAcceptingChecks,IsUsingCharngeAccount,IsUsingQithQB,CustomerDiscType,CustomerDiscPercent,CompanyName,Salutation,FirstName,MiddleName,LastName,Suffix,BillAddress,BillAddressBlock,PrintAs,Phone,Phone2,Phone3,Phone4,Fax,Email,Contact,AltContact,CustomerType,PriceLevelNumber,StoreExchangeStatus,TaxCategory,SalesRepRef,Balance,TotalBalance,SalesTaxCodeRef,ItemSalesTaxRef,SalesTaxCountry,ResaleNumber,AccountBalance,AccountNumber,AccountLimit,PreferredPaymentMethodRef,CreditCardInfo,JobStatus,JobStartDate,JobProjectedEndDate,JobEndDate,JobDesc,JobTypeRef,Notes,IsStatementWithParent,DeliveryMethod,PriceLevelRef,DataExtRet", Optional ByVal pCompany As String = "", Optional ByVal pPhone As String = "", Optional ByVal pPhonesAR() As String = Nothing, Optional ByVal pEmail As String = "", Optional ByRef pOutTaxCategory As String = "", Optional ByVal pDoMultiChecks As Boolean = False, Optional ByRef pOutReason As String = "") As Boolean
        Dim sWork As String
        Dim sWork2 As String
        Dim CustNm As String
        Dim xPhone As String
        Dim lPhone As String
        Dim xSt As String
        Dim BillStFullAdr As String
        Dim FoundBol As Boolean
        Dim TaxCatg As String
        Dim lName As String
        Dim firstTime As Boolean
        Dim iteratorIDx As String
        Dim bx As Boolean
        Dim pNm1 As String
        Dim StopBolX As Boolean
        ' pLs starts as the trimmed pName and is replaced only when pLName is given, so with no
        ' pLName the last-name and full-name values are the same string.
        Dim pNm As String = Trim(pName)
        Dim pLs As String = Trim(pName)
        Dim pFrst As String = Trim(pFName)
        ' The module-level tax category is cleared first so that a failed lookup does not leave
        ' the previous customer's value behind.
        ThisCustomerTaxCategory = ""
        Dim useMatchCriterion As String
        Dim doIteration As Boolean
        Dim xRec As Boolean
        Dim gListID As String
        Dim RetMatchCriterion As QBPOSFC4.ENMatchStringCriterion
        Dim doCustq2ContactCt As Short
        Dim DoCustQuery2Cnt As Integer
        Dim iX As Integer

        Dim CustListID As String
        Dim CustEditSequence As String

        On Error GoTo ErrorHandler
        If pLName <> "" Then pLs = Trim(pLName)
        gListID = ""

        xRec = False

        sWork = ""
        ' Picks the single name string that may be split below. For example, pName "Smith" with no
        ' first or last name gives pNm = pLs = "Smith" and pFrst = "", so only the fourth branch
        ' matches and sWork = "Smith".
        If pNm <> "" And pFrst = "" And pLs = "" Then
            sWork = pNm
        ElseIf pNm = "" And pLs <> "" And pFrst = "" Then
            sWork = pLs
        ElseIf pNm = "" And pLs = "" And pFrst <> "" Then
            sWork = pFrst
        ElseIf pNm <> "" And pLs <> "" And pFrst = "" Then
            sWork = pNm
        ElseIf pLs <> "" And pFrst <> "" Then
            sWork = pFrst
        Else
            iX = iX
        End If
        ' CustListID joins the names and the id, so it is non-empty whenever any of them was
        ' supplied. It is computed before the split below and gates both iteration and the
        ' multi-record checks.
        CustListID = pNm & pFrst & pLs & pListID
        fnDebug("Customer Query Sub Entered Name=" & pName & ",Match=" & pMatchCriterion & ",Id=" & pListID & ", DoRev=" & pDoReverseIfFails & "/" & pDoReverseAlso & " use Cust Tax Category" & useCustTaxCategory & " Cust Tax Category=" & CustTaxCategory & " Cust Tax Item=" & "" & " FName=" & pFName & " LName=" & pLName)
        ' Splits a single free-form name into first and last only when neither was supplied
        ' separately. sAR is module-level and is reused further down for the return-element list.
        If sWork <> "" And pFrst = "" And pLName = "" Then
            ' The replaces run in order: 4 spaces, then 3, then 2. A run of 5 spaces becomes 2
            ' after the first replace and 1 after the last, so most runs end as single spaces.
            sWork = Replace(Replace(Replace(sWork, "    ", " "), "   ", " "), "  ", " ")
            ' "Smith, John" loses its spaces, becoming "Smith,John", and splits so that pLs =
            ' "Smith" and pFrst = "John". Any further comma parts are joined with spaces into the
            ' first name.
            If sWork.Contains(",") Then
                sAR = Split(Replace(sWork, " ", ""), ",")
                If sAR.Length > 1 Then
                    pLs = sAR(0)
                    sAR(0) = ""
                    pFrst = Trim(Join(sAR, " "))
                End If
            Else
                ' Without a comma, the first word becomes the first name and the last word the
                ' last name. "John A Smith" gives pFrst "John" and pLs "Smith", and the middle
                ' word is dropped.
                sAR = Split(sWork, " ")
                If sAR.Length > 1 Then
                    pLs = sAR(sAR.Length - 1)
                    pFrst = sAR(0)
                End If
            End If
        End If

        Dim QBFC4Form As frmMain = My.Forms.frmMain
        ' The session must be open before the shared request set is built and sent below.
        QBPOSOpen()

        doIteration = False
        sWork = pFrst & pLs
        ' Iteration needs all of these together: some name present, the caller allowing it, not in
        ' the DoingQBOE mode, a non-zero iteration maximum in settings, no CustListID and no
        ' pListID, and IterationSupportedBol.
        If sWork <> "" Then
            If pUseIteration = True Then
                If Not DoingQBOE Then
                    If Val(FormSettingsBase.txtIterationMax.Text) <> 0 Then
                        If CustListID = "" And pListID = "" Then
                            If IterationSupportedBol Then
                                doIteration = True
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' The outputs are reset before the query, so after any early exit the caller sees empty
        ' values rather than another customer's. Assigning True to the String pOutIsOrigCustNm
        ' stores "True".
        If Not IsNothing(pOutListID) Then
            pOutListID = ""
        End If
        pOutName = ""
        pOutEditSequence = ""
        pOutObj = Nothing
        pOutIsOrigCustNm = True

        ' RequestMsgSetC is shared module state. Clearing it first keeps requests from earlier
        ' calls out of this one, and roeStop makes the SDK stop at the first failing request.
        RequestMsgSetC.ClearRequests()
        RequestMsgSetC.Attributes.OnError = QBPOSFC4.ENRqOnError.roeStop
        CustomerQuery = RequestMsgSetC.AppendCustomerQueryRq
        ' A supplied collection is emptied so that it ends up holding only this call's records.
        ' Without a collection, a call with no name and no id exits at once, returning False.
        If Not IsNothing(pCol) Then
            CollectionClear(pCol)
        Else
            If pFrst & pLs = "" And pListID = "" Then
                pOutReason = "Customer Query Sub - no name and no collection "
                fnDebug(pOutReason)
                GoTo CDSubExit
            End If
        End If
        ' UBound raises an error on a Nothing array. Resume Next leaves the -9 sentinel in place,
        ' so the phone filters below are skipped when no array is passed.
        Dim pPhoneNosCt As Short
        pPhoneNosCt = -9
        On Error Resume Next
        pPhoneNosCt = UBound(pPhonesAR)
        On Error GoTo ErrorHandler

        ' A ListID lookup replaces every other filter. A name lookup uses the argument-driven
        ' filters, and the remaining case (no id and no pName) builds filters from the enabled
        ' customer keys.
        If Len(pListID) > 0 Then
            CustomerQuery.ListID.SetValue(pListID)
        ElseIf pNm <> "" Then
            ' This block runs when keys are off, when a company or phone is given, or when an
            ' email is given. With keys on and only a name (for example pName "Smith" alone), it
            ' is skipped, and only the email block below can add a filter.
            If Not pUseKeys OrElse Not ((pNm = "" OrElse pLs <> "" OrElse pFrst <> "") AndAlso (pCompany = "" AndAlso pPhone = "")) OrElse pEmail <> "" Then
                ' RetMatchCriterion is not assigned in this method, so it carries the enum's
                ' default value here. When pLs is non-empty, the last-name filter is overwritten
                ' below with pLs and an exact match.
                QBPOSSetVal(CustomerQuery.ORLastNameFilters.LastNameFilter.LastName,
                    pNm)
                If pNm <> "" Then
                    CustomerQuery.ORLastNameFilters.LastNameFilter.MatchStringCriterion.SetValue(RetMatchCriterion)
                End If
                If pFrst <> "" Then
                    QBPOSSetVal(CustomerQuery.ORFirstNameFilters.FirstNameFilter.FirstName, pFrst)
                    CustomerQuery.ORFirstNameFilters.FirstNameFilter.MatchStringCriterion.SetValue(QBPOSFC4.ENMatchStringCriterion.msEqual)
                End If
                If MyTesting Then

                End If
                If pLs <> "" Then
                    QBPOSSetVal(CustomerQuery.ORLastNameFilters.LastNameFilter.LastName, pLs)
                    CustomerQuery.ORLastNameFilters.LastNameFilter.MatchStringCriterion.SetValue(QBPOSFC4.ENMatchStringCriterion.msEqual)
                End If

                If pCompany <> "" Then
                    QBPOSSetVal(CustomerQuery.ORCompanyNameFilters.CompanyNameFilter.CompanyName, pCompany)
                    CustomerQuery.ORCompanyNameFilters.CompanyNameFilter.MatchStringCriterion.SetValue(QBPOSFC4.ENMatchStringCriterion.msEqual)
                End If

                If pPhone <> "" Then

                End If
                ' The phone array is read from index 1 up to index 4, and index 0 is not used. The
                ' block runs only when UBound is above 1, meaning the array has at least three
                ' elements.
                If pPhoneNosCt > 1 Then
                    If pPhonesAR(1) <> "" Then
                        QBPOSSetVal(CustomerQuery.ORPhoneFilters.PhoneFilter.Phone, pPhonesAR(1))
                        CustomerQuery.ORPhoneFilters.PhoneFilter.MatchStringCriterion.SetValue(QBPOSFC4.ENMatchStringCriterion.msEqual)
                    End If
                    If pPhonesAR(2) <> "" Then
                        QBPOSSetVal(CustomerQuery.ORPhone2Filters.Phone2Filter.Phone2, pPhonesAR(2))
                        CustomerQuery.ORPhone2Filters.Phone2Filter.MatchStringCriterion.SetValue(QBPOSFC4.ENMatchStringCriterion.msEqual)
                    End If
                    If pPhoneNosCt >= 3 AndAlso pPhonesAR(3) <> "" Then
                        QBPOSSetVal(CustomerQuery.ORPhone3Filters.Phone3Filter.Phone3, pPhonesAR(3))
                        CustomerQuery.ORPhone3Filters.Phone3Filter.MatchStringCriterion.SetValue(QBPOSFC4.ENMatchStringCriterion.msEqual)
                    End If
                    If pPhoneNosCt >= 4 AndAlso pPhonesAR(4) <> "" Then
                        QBPOSSetVal(CustomerQuery.ORPhone4Filters.Phone4Filter.Phone4, pPhonesAR(4))
                        CustomerQuery.ORPhone4Filters.Phone4Filter.MatchStringCriterion.SetValue(QBPOSFC4.ENMatchStringCriterion.msEqual)
                    End If
                End If
            End If
            ' The email filter is applied whether or not pUseKeys is set, as long as an email was
            ' passed.
            If pEmail <> "" Then
                QBPOSSetVal(CustomerQuery.OREMailFilters.EMailFilter.EMail, pEmail)
                CustomerQuery.OREMailFilters.EMailFilter.MatchStringCriterion.SetValue(QBPOSFC4.ENMatchStringCriterion.msEqual)
            End If
        Else
            ' Key indexes without a Case branch (4, 5, 6, 10, 11 and 12) add no filter even when
            ' enabled. sWork is reused for every key, so each case tests only what GetFldIfThere
            ' has just left in it.
            For Key As Integer = 0 To 12
                If CustomerKeysBolAR(Key) = True Then
                    Select Case Key
                        Case 0
                            GetFldIfThere(sWork, pgmFLname, False)
                            If pNm <> "" Then
                                sWork = pNm
                            End If
                            If sWork <> "" Then
                                QBPOSSetVal(CustomerQuery.ORLastNameFilters.LastNameFilter.LastName, sWork)
                                CustomerQuery.ORLastNameFilters.LastNameFilter.MatchStringCriterion.SetValue(RetMatchCriterion)
                            End If
                        Case 1
                            GetFldIfThere(sWork, pgmFFname, False)
                            ' A first name passed in takes precedence over the configured
                            ' first-name field value.
                            If pFrst <> "" Then
                                sWork = pFrst
                            End If
                            If sWork <> "" Then
                                QBPOSSetVal(CustomerQuery.ORFirstNameFilters.FirstNameFilter.FirstName, sWork)
                                CustomerQuery.ORFirstNameFilters.FirstNameFilter.MatchStringCriterion.SetValue(RetMatchCriterion)
                            End If
                        Case 2
                            GetFldIfThere(sWork, pgmFCompany, False)
                            If sWork <> "" Then
                                QBPOSSetVal(CustomerQuery.ORCompanyNameFilters.CompanyNameFilter.CompanyName, sWork)
                                CustomerQuery.ORCompanyNameFilters.CompanyNameFilter.MatchStringCriterion.SetValue(RetMatchCriterion)
                            End If
                        Case 3
                            GetFldIfThere(sWork, pgmFPHONE, False)
                            If sWork <> "" Then
                                QBPOSSetVal(CustomerQuery.ORPhoneFilters.PhoneFilter.Phone, sWork)
                                CustomerQuery.ORPhoneFilters.PhoneFilter.MatchStringCriterion.SetValue(RetMatchCriterion)
                            End If
                        Case 7
                            ' The account-number key is matched against the customer Notes field
                            ' with a contains match, not an exact one.
                            GetFldIfThere(sWork, pgmfCustAccntNo, False)
                            If sWork <> "" Then
                                QBPOSSetVal(CustomerQuery.ORNotesFilters.NotesFilter.Notes, sWork)
                                CustomerQuery.ORNotesFilters.NotesFilter.MatchStringCriterion.SetValue(QBPOSFC4.ENMatchStringCriterion.msContains)
                            End If
                        Case 8
                            iX = iX
                            GetFldIfThere(sWork, pgmFEMAIL, False)
                            If sWork <> "" Then
                                QBPOSSetVal(CustomerQuery.OREMailFilters.EMailFilter.EMail, sWork)
                                CustomerQuery.OREMailFilters.EMailFilter.MatchStringCriterion.SetValue(QBPOSFC4.ENMatchStringCriterion.msContains)
                            End If

                        Case 9
                            ' The customer-type key also uses a contains match.
                            GetFldIfThere(sWork, pgmfCustType, False)
                            If sWork <> "" Then
                                QBPOSSetVal(CustomerQuery.ORCustomerTypeFilters.CustomerTypeFilter.CustomerType, sWork)
                                CustomerQuery.ORCustomerTypeFilters.CustomerTypeFilter.MatchStringCriterion.SetValue(QBPOSFC4.ENMatchStringCriterion.msContains)
                            End If
                    End Select
                End If
            Next
        End If
        ' The return-element list is used only for key-based searches (no pName and no pListID),
        ' and only when the setting checkbox is unchecked and the element list is supported.
        ' Otherwise the SDK returns its default element set.
        If IncludeRetElNOTSupported = False And pIncludeRetElements <> "" And FormSettingsBase.chkSkipIncludeRet.CheckState = CheckState.Unchecked And pNm = "" And pListID = "" Then
            sAR = Split(pIncludeRetElements, ",")
            sarCnt = UBound(sAR)
            For iX = 0 To sarCnt
                CustomerQuery.IncludeRetElementList.Add(sAR(iX))
            Next
        End If
        ' DoEvents lets the UI process clicks that set bStop. A set bStop is cleared, retB = 2
        ' marks an abort, and the method returns False directly, skipping the exit log at
        ' CDSubExit.
        If doIteration Then
            Ern = 0
            Application.DoEvents()
            If bStop Then
                bStop = False
                retB = 2
                Return False
            End If
            ' Ern is cleared before starting the iterator. If SetValue raises the error code that
            ' the handler resumes past, Ern becomes non-zero and the query falls back to a single
            ' pass.
            CustomerQuery.iterator.SetValue(QBPOSFC4.ENiterator.itStart)
            If Ern = 0 Then
                If Ern = 0 Then
                End If
            Else
                doIteration = False
            End If
        End If

        Dim iteratorID As String = ""
        ' The count starts at 1 so the loop body runs at least once. Do While treats any non-zero
        ' Integer as True, so paging continues until the SDK reports 0 remaining.
        Dim iteratorRemainingCount As Integer = 1
        If Not DoingQBOE Then
            CustomerQuery.OwnerIDList.Add("0")
        End If
        Do While iteratorRemainingCount
            ResponseMsgSetC = Nothing
            fnDebug("QBPOSTrace Request " & vbTab & RequestMsgSetC.ToXMLString(), 39)
            If bStop Then
                bStopIgnore = False
                retB = 2
                pOutReason = "Stopped"
                GoTo CDSubExit
            End If
            ' Only one request was appended, so the first entry of the response list is this
            ' query's response.
            ResponseMsgSetC =
            QBPOSSessionManager.DoRequests _
                (RequestMsgSetC)
            Response =
            ResponseMsgSetC.ResponseList.GetAt(0)
            fnDebug("QBPOSTrace Response " & vbTab & Response.StatusCode & " " & Response.StatusMessage, 39)
            StatusCode = Response.StatusCode
            StatusMessage = Response.StatusMessage
            StatusSeverity = Response.StatusSeverity
            Msg = "Customer Query Status: " _
                  & "Code = " & StatusCode & ", " _
                  & "Message = " & StatusMessage & ", " _
                  & "Severity = " & StatusSeverity & vbCrLf
            CustomerRetList =
            Response.Detail
            If doIteration Then
                Application.DoEvents()
                If bStop Then
                    bStop = False
                    retB = 2
                    Return False
                End If
            End If

            ' AndAlso binds tighter than OrElse. The method exits when the list is Nothing, or
            ' when the code is above 1, is not 540, and the severity does not start with "warn".
            ' For example, code 1 with a list continues, while code 500 with severity "Error"
            ' exits.
            If StatusCode > 1 AndAlso
                    StatusCode <> 540 AndAlso
                    LCase(Left(StatusSeverity, 4)) <> "warn" OrElse
                    CustomerRetList Is Nothing Then
                'No Customer exists
                pOutReason = Msg
                fnDebug("Customer Query sub " & Msg)
                fnDebug(RequestMsgSetC.ToXMLString())
                If Not RequestMsgSetC Is Nothing Then
                    fnDebug(ResponseMsgSetC.ToXMLString())
                Else
                    fnDebug("Response is nothing")
                End If
                GoTo CDSubExit
            End If
            ' Records are handled in response order, and each one is added to pCol before any
            ' acceptance check.
            If CustomerRetList IsNot Nothing Then
                For I2 As Integer = 0 To CustomerRetList.Count - 1
                    DoCustQuery2Cnt = DoCustQuery2Cnt + 1
                    FoundBol = True
                    CustomerNm = ""
                    CustomerRet = CustomerRetList.GetAt(I2)
                    If Not IsNothing(pCol) Then
                        pCol.Add(CustomerRet)
                    End If
                    ' The name comes from Name, then CompanyName when present, then whatever
                    ' QBPOSGetValFN sets. Resume Next keeps a missing element from jumping to the
                    ' error handler.
                    On Error Resume Next
                    sWork = CustomerRet.Name.GetValue
                    If Not CustomerRet.CompanyName Is Nothing Then
                        sWork = CustomerRet.CompanyName.GetValue
                    End If
                    QBPOSGetValFN(CustomerRet, sWork)
                    On Error GoTo ErrorHandler
                    CustNm = sWork

                    QBPOSGetVal(CustomerRet.TaxCategory, sWork2)
                    If pDoReverseAlso Then
                        If gListID <> "" Then
                            If CustomerRetList.Count = 1 Then
                                If UCase(sWork) = UCase(gListID) Then
                                    pOutIsOrigCustNm = False
                                Else
                                    If UCase(sWork) = UCase(pNm) Then
                                        pOutIsOrigCustNm = True
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' When the query returned several records and CustListID is set, a record is
                    ' accepted only if its phone numbers or bill street match the current source
                    ' record. Records that fail both checks are skipped by Continue For but remain
                    ' in pCol.
                    If pDoMultiChecks Then
                        If CustomerRetList.Count > 1 Then
                            If CustListID <> "" Then
                                iX = iX
                                GetFldIfThere(sWork, pgmFPHONE, False)
                                sWork = Trim(PhoneNoClean(sWork))
                                ' The four customer phone numbers are joined with spaces and
                                ' cleaned with PhoneNoClean before being compared with the source
                                ' phone.
                                lPhone = ""
                                If sWork <> "" Then
                                    QBPOSGetVal(CustomerRet.Phone, xPhone)
                                    lPhone = lPhone & xPhone & " "
                                    QBPOSGetVal(CustomerRet.Phone2, xPhone)
                                    lPhone = lPhone & xPhone & " "
                                    QBPOSGetVal(CustomerRet.Phone3, xPhone)
                                    lPhone = lPhone & xPhone & " "
                                    QBPOSGetVal(CustomerRet.Phone4, xPhone)
                                    lPhone = lPhone & xPhone & " "
                                    xPhone = UCase(Trim(PhoneNoClean(lPhone)))
                                    If xPhone <> "" AndAlso xPhone.Contains(UCase(sWork)) Then GoTo CustAccept
                                End If
                                xPhone = ""
                                ' iX runs over the address field indexes from pgmFBADDR1 to
                                ' pgmFBAddr5, so the field constants must be consecutive. The
                                ' joined lines are uppercased and stripped of spaces, dots, "#"
                                ' and ":".
                                For iX = pgmFBADDR1 To pgmFBAddr5
                                    GetFldIfThere(sWork, iX, False)
                                    xPhone = xPhone & sWork
                                Next iX
                                xPhone = UCase(Replace(Replace(Replace(Replace(xPhone, " ", ""), ".", ""), "#", ""), ":", ""))
                                If CustomerRet.BillAddress IsNot Nothing Then
                                    QBPOSGetVal(CustomerRet.BillAddress.Street, sWork)
                                    If sWork <> "" AndAlso xPhone <> "" Then
                                        ' Example: a customer street of "12 Main St." normalises
                                        ' to "12MAINST", and source lines "12 Main St" and "Apt 4"
                                        ' normalise to "12MAINSTAPT4". The second contains the
                                        ' first, so the record is accepted.
                                        sWork = UCase(Replace(Replace(Replace(Replace(sWork, " ", ""), ".", ""), "#", ""), ":", ""))
                                        If sWork <> "" AndAlso xPhone.Contains(sWork) Then GoTo CustAccept
                                    End If
                                End If
                                Continue For
                            End If
                        End If
                    End If

' Each accepted record overwrites the outputs and the module-level ListID, so when several are
' accepted the pOut values describe the last one.
CustAccept:
                    CustomerNm = CustNm
                    ListID = CustomerRet.ListID.GetValue

                    pOutName = CustomerNm
                    pOutListID = CustomerRet.ListID.GetValue

                    QBPOSGetVal(CustomerRet.TaxCategory, ThisCustomerTaxCategory)
                    pOutTaxCategory = ThisCustomerTaxCategory
                    pOutObj = CustomerRet
                    ' The status label is refreshed once every 100 accepted records, and only when
                    ' a collection is being filled. This keeps long lookups visible without
                    ' redrawing the form for every record.
                    doCustq2ContactCt = doCustq2ContactCt + 1
                    If doCustq2ContactCt >= 100 Then
                        If Not pCol Is Nothing Then
                            My.Forms.frmMain.lblMsg.Text = "Getting Customers " & "Completed " & Format(pCol.Count, "#,###,##0")
                            My.Forms.frmMain.Refresh()
                        End If
                        doCustq2ContactCt = 0
                    End If
                Next
                ' For the next page, the iterator id and remaining count come from this response.
                ' The request set is rebuilt holding only the continue flag, the iterator id and
                ' the page size pIterationMax.
                If doIteration Then
                    My.Forms.frmMain.lblMsg.Text = "Getting Customers " & "Iteration to go " & Format(iteratorRemainingCount, "#,###,##0")
                    FormMain.lblMsg.Refresh()
                    fnDebug(FormMain.lblMsg.Text)
                    Application.DoEvents()
                    If bStop Then
                        bStop = False
                        retB = 2
                        Return False
                    End If
                    iteratorID = Response.iteratorID
                    iteratorRemainingCount = Response.iteratorRemainingCount
                    RequestMsgSetC.ClearRequests()
                    RequestMsgSetC.Attributes.OnError = QBPOSFC4.ENRqOnError.roeStop
                    CustomerQuery = RequestMsgSetC.AppendCustomerQueryRq
                    CustomerQuery.iterator.SetValue(QBPOSFC4.ENiterator.itContinue)
                    CustomerQuery.iteratorID.SetValue(iteratorID)
                    CustomerQuery.ORCustomerListQuery.CustomerListFilter.MaxReturned.SetValue(pIterationMax)
                Else
                    fnDebug("Customer Query Sub no iteration end Iterator Remaining=" & iteratorRemainingCount)
                    iteratorRemainingCount = 0
                    Exit Do
                End If
            Else
                pOutReason = "Customer Query Sub no customer ret list "
                iteratorRemainingCount = 0
                fnDebug(pOutReason)
                Exit Do
            End If
        Loop
        QBFC4Form = Nothing

' CDSubExit is the shared exit for normal completion, early exits and the error handler. It logs
' the outcome and returns FoundBol, which is still False if no record was returned.
CDSubExit:
        fnDebug("Customer Query Sub exit " & FoundBol & " " & pOutReason & " outlistid=" & pOutListID & " tax cat=" & pOutTaxCategory & " cnt=" & DoCustQuery2Cnt)
        Return FoundBol

' Ern and Erd are module-level, so callers and the iteration start above can see the last error.
' In MyTesting mode the handler breaks into the debugger, and for other errors Resume retries the
' failing statement.
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Customer Query Sub Err=" & Ern & " " & Erd
        If MyTesting Then
            If Ern = -2147220725 Then
                Resume Next
            End If
            Stop
            Resume
        End If
        ' This one error code resumes at the next statement, so the query goes on. Every other
        ' code logs the request and response XML for diagnosis.
        If Ern = -2147220725 Then
            Resume Next
        Else
            If Ern = -2147220729 Then
                iX = iX
            End If
            If Not RequestMsgSetC Is Nothing Then
                fnDebug(RequestMsgSetC.ToXMLString())
            Else
                fnDebug("RequestMsgSetC is Nothing ")
            End If
            If Not ResponseMsgSetC Is Nothing Then
                fnDebug(ResponseMsgSetC.ToXMLString())
            Else
                fnDebug("Resposne Msg Set C is nothing ")
            End If
        End If
        If MyTesting Then
            If Ern = -2147220725 Then
                Resume Next
            End If
            Stop
        End If
        Msg = "Unable to complete Customer Query " & vbCrLf & Msg
        pOutReason = Msg
        ' The user chooses among Yes, No and Cancel. A retB of 2 is treated as an abort, the same
        ' value the stop checks above set.
        DoErrorsNoReturnStd(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        If retB = MsgBoxResult.Cancel Then
            My.Forms.frmMain.lblMsg.Text = "Operation aborted (CUQ38)"
        End If
        ' Resume clears the error state and sends control to the common exit, so the method
        ' returns FoundBol instead of raising.
        Resume CDSubExit
    End Function
End Module
