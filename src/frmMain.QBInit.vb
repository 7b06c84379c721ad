Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    Public cboCustNoName As List(Of ComboBox)
    Public optCustNameOnly As List(Of RadioButton)

    ''' <summary>
    ''' Connects to the point-of-sale company file and fills the lookup collections and pick
    ''' lists. It returns True only when it runs through to the end. Any branch that jumps to
    ''' GoExit, and any error the handler does not resume past, returns False, with pOutReason
    ''' holding the warning or error text where one was built.
    ''' </summary>
    Function QBInit(Optional ByRef pOutReason As String = "") As Boolean
        Dim bReturnValue As Boolean = False

        ' Found is reused. It first takes the licence check's result, which is copied into
        ' DoingMC, and later takes the vendor query's result.
        Dim Found As Boolean = False, iCC As Integer = 0, iFoundAt As Integer = 0, iFoundAt2 As Integer = 0, iCount As Integer = 0, sAns As String = "", sSentToQB As String = ""
        Dim sApool As String = "", sA As String = "", sZ As String = ""
        ' The error mode changes many times below. Sections under On Error Resume Next skip
        ' failing statements silently, while sections under ErrorHandler end the init through
        ' the handler.
        On Error GoTo ErrorHandler
        pOutReason = ""
        If MyTesting Then
            B = FixDate(sApool, "2009-01-01")
            B2 = FixDate(sA, "1236282792")
        End If

        fnDebug("QB Init Entered ", 5, False, True, True, False, False, 100000, 10000000)
        CollectionClear(PaymentMethodCollection) : CollectionClear(ShipMethodCollection)

        ' The first open is the only one whose failure stops the init. Its reason passes
        ' straight back to the caller through pOutReason.
        If Not QBPOSOpen("", True, False, "", pOutReason) Then GoTo GoExit

        ' The server text is split on " - ", and only a three-part entry supplies an expected
        ' file name. For example, "PC - Shop - X" gives UBound 2, so s = "Shop". One or two
        ' parts leave s blank, which disables the file-name test below.
        sAR = Split(cboServers.Text, " - ") : sarCnt = UBound(sAR)
        Dim s As String = "" : If sarCnt = 2 Then s = Trim(sAR(1))
        txtQBPOSCompany.Text = Trim(txtQBPOSCompany.Text)
        ' The user is warned when an expected company name is given and differs from the
        ' opened one, or when both file names are known and differ. Both comparisons are
        ' trimmed and case-insensitive.
        If Not (txtQBPOSCompany.Text = "" OrElse UCase(Trim(QBCompanyName)) = UCase(txtQBPOSCompany.Text)) OrElse (QBCompanyFileNameCurr <> "" AndAlso s <> "" AndAlso UCase(Trim(QBCompanyFileNameCurr)) <> UCase(s)) Then
            iCount = iCount
            Msg = "The QBPOS company file opened is not the one expected " & vbCrLf & "Opened=" & QBCompanyName & " <> " & txtQBPOSCompany.Text & "=Expected" & vbCrLf & vbCrLf & "Opened File Name=" & QBCompanyFileNameCurr & " Last=" & s & vbCrLf & vbCrLf & "Continue using the opened file?"
            ' The choice is read back from retB. Only Cancel closes the connection and aborts,
            ' so Yes and No both carry on with the opened file.
            DoErrorsNoReturnCancelStop(Msg, "WARNING" & vbTab & Msg, "", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
            'FYI skipOnStop=true means I want them returned here
            If retB = vbCancel Then
                QBPOSClose("") : pOutReason = Msg
                GoTo GoExit
            End If
        Else
            If QBCompanyFileNameCurr = "" Then fnDebug("QB Init Warning QBCompanyFileNameCurr = blank ", 5, False, True, True, False, False, 100000, 10000000) 'SEP 14 2012 ADDED
        End If

        ' The licence check runs only in trial mode and is skipped while testing.
        If pvTrial AndAlso Not MyTesting Then
            lblMsg.Text = "Checking Authorization "
            If Not SetUpAndDOAntiPiracy(Found, "") Then
                QBPOSClose("")

                ' After a failed licence check, every download and import control is disabled,
                ' so the user cannot start work on a closed connection.
                cmdGo.Enabled = False : cmdDownload.Enabled = False : cmdDownloadItems.Enabled = False : mnuDownload.Enabled = False : cmdAllDownloads.Enabled = False : filXLS.Enabled = False
                GoTo GoExit
            Else : DoingMC = Found
            End If
        End If

        If thisPV > 3 Then
            'skip most of the init BECAUSE JANUARY 4 2014 THIS NO LONGER APPLIES
        End If
        lblMsg.Text = "Checking Authorization complete "
        GoTo GoAhead
GoAhead:

        If cboQBCountry.Text = "" AndAlso Country <> "" Then cboQBCountry.Text = Country 'SEP 30 2016

        sApool = MyCommand

        lblMsg.Text = "Opening logs "
        OpenErrLog("OUTPUT", True, True)
        lblCopyRight.Text = My.Application.Info.Copyright : sApool = ""
        If cboQBCountry.Text <> "" Then Country = cboQBCountry.Text
        If chkOnlineEdition.Checked Then DoingQBOE = True : ItIsQBOE = True
        If DoingQBOE = True Then IncludeRetElNOTSupported = True
        If Not QBPOSOpen("", True, False, "", "") Then
        End If

        sApool = ""
        DoingQBOE = False
        If chkOnlineEdition.Checked Then sApool = " OE " : DoingQBOE = True : ItIsQBOE = True
        If QBPOSOpen("", True, False, "", "") Then
        End If

        'JUNE 21 2010 FINALLY MAKE THE PROGRAM SMART ENOUGH TO DEFAULT IT
        For ic As Integer = 0 To cboCart(ThisStoreNdx).Items.Count - 1
            If Len(cboCart(ThisStoreNdx).Text) = 0 AndAlso UCase(cboCart(ThisStoreNdx).Items.Item(ic).ToString) = UCase(DefaultCart) Then cboCart(ThisStoreNdx).SelectedIndex = ic : Exit For
        Next

        ' CartProfile is derived only when it is still empty, by taking the cart text before
        ' any "{". For example, "osCommerce{2}" gives "osCommerce", and text without a brace
        ' is used whole.
        If Len(CartProfile) = 0 Then
            Dim pos As Integer = InStr(cboCart(ThisStoreNdx).Text, "{")
            If pos > 0 Then CartProfile = Microsoft.VisualBasic.Left(cboCart(ThisStoreNdx).Text, pos - 1) Else CartProfile = cboCart(ThisStoreNdx).Text
        End If
        ' ZenCart carts share the osCommerce profile from here on.
        If CartProfile = "ZenCart" Then CartProfile = "osCommerce"

        ' The payment list always starts with these two fixed choices, at indexes 0 and 1,
        ' ahead of anything added later.
        cboPaymentItem.Items.Clear() 'NOV 1 2010
        cboPaymentItem.Items.Add("- Do a Receive Payment -")
        cboPaymentItem.Items.Add("-- Do NOT create Receive Payments --")

        ' Only the last statement takes effect, so the open and the collection clears that
        ' follow run with errors ignored.
        On Error Resume Next : On Error GoTo ErrorHandler : On Error Resume Next
        QBPOSOpen("", True, False, "", "")
        CollectionClear(ItemSalesTaxCollection) : CollectionClear(ItemSalesTaxGroupCollection) : CollectionClear(ItemCollection) : CollectionClear(ItemInventoryAssemblyCollection) : CollectionClear(ItemInventoryCollection) : CollectionClear(ItemNonInventoryCollection) : CollectionClear(ItemServiceCollection) : CollectionClear(ItemOtherChargesCollection) : CollectionClear(ItemGroupCollection) : CollectionClear(ItemDiscountCollection)
        CheckItemXBounds(True, 20, 1000, -99, False)

        If FormSettingsBase.chkBypassItemQuery.Checked = False Then 'SAVE ALOT OF TIME
            On Error Resume Next
            Dim sError As String = "", sWarning As String = ""
            FormStores.lblMsg.Text = "Getting Initial Items from QuickBooks Point Of Sale®"
            ' The iteration limit setting both switches limiting on, when its value is above
            ' zero, and gives the limit. Results are collected into ItemCollection.
            QBPOSItemQuerySub(-9999, "", "", "", "", "", "", "", "", "", "", "", "", "", True, Val(FormSettingsBase.txtIterationMax.Text) > 0, Val(FormSettingsBase.txtIterationMax.Text), oJunk, Nothing, Nothing, "", ItemCollection, True, False, -9999, False, "", Interop.qbposfc4.ENMatchStringCriterion.mscEqual, Interop.qbposfc4.ENMatchNumericCriterion.mncEqual, "", "", -4, "", "", "0", "", "", "", "", "", "", "", "", False, Nothing, "")
            On Error Resume Next
        End If

        ' From here, errors raised while processing items go to ErrorHandler instead of being
        ' skipped.
        On Error GoTo ErrorHandler : fnDebug(Name & " processing items for company " & QBCompanyName, 5, False, True, True, False, False, 100000, 10000000)
        ' The sales-tax arrays are shrunk to one slot and their index is reset before GetItems
        ' runs.
        ReDim SalesTaxItemsAR(0) : ReDim dSalesTaxItemsRateAR(0) : SalesTaxNdx = 0
        If GetItems() Then iCC = iCC
        Item = ""
        TheALU = ""

        fnDebug(Name & " processing items complete for company " & QBCompanyName, 5, False, True, True, False, False, 100000, 10000000)
        If cboDiscountItem.Items.Count > 0 Then cboDiscountItem.SelectedIndex = 0

        fnDebug(Name & " complete Sales Tax items complete ", 5, False, True, True, False, False, 100000, 10000000)
        On Error Resume Next : On Error GoTo ErrorHandler : fnDebug(Name & " Doing Payment Methods ", 5, False, True, True, False, False, 100000, 10000000)

        On Error Resume Next : On Error GoTo ErrorHandler
        fnDebug(Name & " procesing accounts", 5, False, True, True, False, False, 100000, 10000000)

        B = Not frmSpecial.chks(5).Checked
        CollectionClear(AccountCollection)
        iCC = iCC
        ' The deposit account defaults to "Undeposited Funds", matched without regard to case,
        ' when that entry is listed.
        If cboAccntDepositTo.Items.Count > 0 Then
            For ic As Integer = 0 To cboAccntDepositTo.Items.Count - 1
                If UCase(cboAccntDepositTo.Items.Item(ic).ToString) = UCase("Undeposited Funds") Then cboAccntDepositTo.SelectedIndex = ic : Exit For
            Next
        End If

        ' The first spreadsheet file is selected when files exist and none is selected yet.
        If filXLS.Items.Count > 0 AndAlso filXLS.SelectedIndex < 0 Then filXLS.SelectedIndex = 0

        'JAN 31 2010 
        CollectionClear(CustomerCollection)

        ' CustomerCollection was cleared above, so bypassing the query leaves the customer
        ' lists holding only their blank entries.
        If FormSettingsBase.chkBypassCustomerQuery.Checked = False Then
            On Error Resume Next
            QBPOSCustomerQuerySub("", "", "", False, Nothing, "", "", "", Val(FormSettingsBase.txtIterationMax.Text) > 0, Val(FormSettingsBase.txtIterationMax.Text), CustomerCollection, False, "", False, "", "", "", "", True, "ListID,TimeCreated,TimeModified,EditSequence,Name,FullName,IsActive,ParentRef,Sublevel,IsAcceptingChecks,IsUsingCharngeAccount,IsUsingQithQB,CustomerDiscType,CustomerDiscPercent,CompanyName,Salutation,FirstName,MiddleName,LastName,Suffix,BillAddress,BillAddressBlock,PrintAs,Phone,Phone2,Phone3,Phone4,Fax,Email,Contact,AltContact,CustomerType,PriceLevelNumber,StoreExchangeStatus,TaxCategory,SalesRepRef,Balance,TotalBalance,SalesTaxCodeRef,ItemSalesTaxRef,SalesTaxCountry,ResaleNumber,AccountBalance,AccountNumber,AccountLimit,PreferredPaymentMethodRef,CreditCardInfo,JobStatus,JobStartDate,JobProjectedEndDate,JobEndDate,JobDesc,JobTypeRef,Notes,IsStatementWithParent,DeliveryMethod,PriceLevelRef,DataExtRet", "", "", Nothing, "", "", False, "")
        End If

        For Each CBO In cboCustNoName
            CBO.Items.Clear() : CBO.Items.Add("")
        Next

        ' The customer arrays are sized to the collection count plus 10 before the loop copies
        ' each customer into them.
        iCC = CustomerCollection.Count : CheckCustomerBounds(True, iCC + 10, 100, -99, False)
        For Each CustomerRet In CustomerCollection
            sApool = CustomerRet.FullName.GetValue

            ' Every customer's full name goes into every store's list in the same order, so
            ' the lists stay parallel across stores.
            For Each CBO In cboCustNoName : CBO.Items.Add(sApool) : Next

            CopyCustomerObjToAR(CustomerRet, False, False)
        Next
        If cboCustNoName(ThisStoreNdx).Items.Count > 0 Then cboCustNoName(ThisStoreNdx).SelectedIndex = 0

        CollectionClear(SalesRepCollection)

        fnDebug(Name & " Processing Sales Reps", 5, False, True, True, False, False, 100000, 10000000)
        SalesRepNdx = 0
        ' The sales-rep arrays are reset to six empty slots, 0 to 5, with the index back at
        ' zero.
        ReDim SalesRepNamesAR(SalesRepNdx + 5) : ReDim SalesRepInitialsAR(SalesRepNdx + 5)

        On Error Resume Next : On Error GoTo ErrorHandler : CollectionClear(ClassCollection)

        ' A Yahoo profile forces name-only customer matching and the orders.txt file pattern.
        If CartProfile = "Yahoo" Then optCustNameOnly(ThisStoreNdx).Checked = True : txtPattern.Text = "orders.txt" 'FEB 25 2008

        ' Errors are ignored for the rest of the init, including the vendor query.
        On Error Resume Next : If MyTesting Then chkOnlineEdition.Enabled = True
        fnDebug(Name & " main load - check Email Outlook ", 5, False, True, True, False, False, 100000, 10000000)

        CollectionClear(VendorCollection)
        If FormSettingsBase.chkBypassVendorQuery.Checked = False Then
            On Error Resume Next
            ' The iteration limit text is passed here as it stands, while the item and
            ' customer queries pass it through Val.
            Found = VendorQuerySub(sJunk, oJunk, VendorCollection, "", "", "", "", "", "", "", Nothing, "", False, Val(FormSettingsBase.txtIterationMax.Text) > 0, FormSettingsBase.txtIterationMax.Text, False, "")
            If Found Then
            End If
        End If

        CollectionClear(CustomerTypeCollection)
        ' This is the only place bReturnValue becomes True, so reaching GoExit by any other
        ' path returns False.
        On Error Resume Next : bReturnValue = True

' GoExit is the common exit, shared by early aborts, the normal end and the error handler, and it
' logs the result and reason.
GoExit:
        fnDebug("QB Init Exit " & CStr(bReturnValue) & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000) : Return bReturnValue

ErrorHandler:
        Ern = Err.Number : Erd = Err.Description : Msg = "qb Init Err=" & CStr(Ern) & " " & Erd

        ' This error number resumes at the next statement and is never reported.
        If Ern = -2147220725 Then Resume Next
        ' While testing, execution halts in the debugger and Resume retries the failing
        ' statement.
        If MyTesting Then Stop : Resume
        pOutReason = Msg
        ' Any other error is shown to the user, returns False with the message in pOutReason,
        ' and leaves through GoExit.
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing) : bReturnValue = False : Resume GoExit
    End Function
End Class
