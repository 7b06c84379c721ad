Option Strict Off
Option Explicit On
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Builds the indexed control collections the form works with by store number, then wires
    ''' events and sizing. It takes no input and returns nothing, and any failure inside is logged
    ''' rather than passed to the caller.
    ''' </summary>
    Private Sub PopulateListOfs()

        ' The error handler stays in force for the whole routine. A failure in any single call
        ' below jumps to subError and, after logging, carries on with the very next statement
        ' instead of abandoning setup.
        On Error GoTo subError

        ' Each call pairs the designer control ending in _0 with the collection that will hold it
        ' and its siblings. MaxNoOfStores is the count, so one entry exists per store slot.
        MakeCtlArray(_optCustBlankThenEmail_0, optCustBlankThenEmail, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_lstFTPOptions_0, lstFTPOptions, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_txtFTPURL_0, txtFTPURL, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_txtFTPUser_0, txtFTPUser, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_txtFTPPW_0, txtFTPPW, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_grpFTPSettings_0, grpFTPSettings, MaxNoOfStores, Me, False, False, True)
        ' The status labels, and a few other groups below, use fixed counts such as 30, 8, 5 or 3
        ' instead of the store limit, so their size does not follow MaxNoOfStores.
        MakeCtlArray(_lblStatus_0, lblStatus, 30, Me, False, False, True)
        ' chkReps gets a fresh, empty list right before the call that fills it, so each run starts
        ' from no entries.
        chkReps = New List(Of CheckBox)
        ' This form of the call matches controls by the pattern chk*replace* inside fraReplace
        ' rather than starting from a single _0 control, still bounded by a count of 30.
        MakeCtlArray("chk*replace*", chkReps, 30, fraReplace, "", False)

        ' The store ID labels are sized by MaxStores, a separate value from the MaxNoOfStores used
        ' by the neighbouring calls.
        MakeCtlArray(_Label19_0, lblStoreIDPWAuth, MaxStores, Me, False, False, True)
        MakeCtlArray(_fraBase_0, fraBase, 30, Me, False, False, True)
        MakeCtlArray(_chks_0, chks, 8, Me, False, False, True)
        MakeCtlArray(_lbl_0, lbl, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_lblPickACart_0, lbl2, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_chkUseItemCodeInCart4ShipItem_0, chkUseItemCodeInCart4ShipItem, MaxNoOfStores, Me, False, False, True)

        MakeCtlArray(_chkStatusIgnoreIfBlank_0, chkStatusIgnoreIfBlank, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_chkDontUseNameAsShipAddress1_0, chkDontUseNameAsShipAddress1, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_chkDontUseNameAsBilAddress1_0, chkDontUseNameAsBilAddress1, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_chkCartDiscountPutItemInDesc_0, chkCartDiscountPutItemInDesc, MaxNoOfStores, Me, False, False, True)

        MakeCtlArray(_chkCartDiscountIDMatchCase_0, chkCartDiscountIDMatchCase, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_chkCartDiscountIDEntire_0, chkCartDiscountIDEntire, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_optCustLFName_0, optCustLFName, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_optCustLName_0, optCustLName, MaxNoOfStores, Me, False, False, True)

        MakeCtlArray(_fraOrderStatus_0, fraOrderStatus, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_lblLastOrderDate_0, lblLastOrderDate, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_lblLastOrder_0, lblLastOrder, MaxNoOfStores, Me, False, False, True)

        MakeCtlArray(_chkUseShipIfNoBill_0, chkUseShipIfNoBill, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_chkUseShipAddrIfNoBill_0, chkUseShipAddrIfNoBill, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_optCartDiscInItemType_0, optCartDiscInItemType, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_optCartDiscInItemName_0, optCartDiscInItemName, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_optCartDiscInItemDesc_0, optCartDiscInItemDesc, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_optCartDiscInField_0, optCartDiscInField, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_optCCExpiredErr_0, optCCExpiredErr, 5, Me, False, False, True)
        MakeCtlArray(_optCust1Name_0, optCust1Name, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_optCustFLName_0, optCustFLName, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_optCustFLNamePhone_0, optCustFLNamePhone, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_optCustLFName_0, optCustLFName, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_optCustLFNamePhone_0, optCustLFNamePhone, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_optCustNameOnly_0, optCustNameOnly, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_optCustNamePhone_0, optCustNamePhone, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_optCustLFName_0, optCustLFName, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_optCustNamePhone_0, optCustNamePhone, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_optCustNotSetUp_0, optCustNotSetUp, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_optNameEmail_0, optNameEmail, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_txtAuthCode_0, txtAuthCode, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_txtBaseURL_0, txtBaseURL, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_txtCartDiscountID_0, txtCartDiscountID, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_optShipMethodAsItem_0, optShipMethodAsItem, 5, Me, False, False, True)
        MakeCtlArray(_cboCurrency_0, cboCurrency, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_txtCartID_0, txtCartID, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_txtCartPath_0, txtCartPath, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_txtNamePhoneDigits_0, txtNamePhoneDigits, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_txtNextNo_0, txtNextNo, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_txtOrderStatusCodesAccept_0, txtOrderStatusCodesAccept, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_txtOrderStatusCodesIgnore_0, txtOrderStatusCodesIgnore, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_txtOrderStatusCodesPending_0, txtOrderStatusCodesPending, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_txtPW_0, txtPW, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_txtStoreName_0, txtStoreName, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_txtTrnsNoPrefix_0, txtTrnsNoPrefix, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_cboItemNameIf_0, cboItemNameIf, 3, Me, False, False, True)
        MakeCtlArray(_cboRep_0, cboRep, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_optCustLastAndFirst_0, optCustLastAndFirst, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_txtCurrencyXRate_0, txtCurrencyXRate, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_lblQBPOSStoreNo_0, lblQBPOSStoreNo, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_cboCustomerType_0, cboCustomerType, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_cboCustomerTerms_0, cboCustomerTerms, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_cboCustNoName_0, cboCustNoName, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_cboClass_0, cboClass, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_cboCart_0, cboCart, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_cboCashier_0, cboCashier, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_txtPromoCode_0, txtPromoCode, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_lblQBPOSStoreNo_0, lblQBPOSStoreNo, MaxNoOfStores, Me, False, False, True)
        MakeCtlArray(_cboQBPOSStoreNo_0, cboQBPOSStoreNo, MaxNoOfStores, Me, False, False, True)

        ' Runs only after every collection call above has either finished or been skipped by the
        ' error handler, so it sees the collections in whatever state they were left.
        AddHanders()

        ' Sizing is set up last, once the collections and event wiring are in place.
        DoSetResize(Me)

        ' Leaves before the handler label so the normal path never runs the logging code.
        Exit Sub

subError:
        ' The number and description are copied into Ern and Erd before anything else can reset
        ' Err.
        Ern = Err.Number
        Erd = Err.Description
        ' For example, error 5 would give "Main Populate List OFs Err=5 Invalid procedure call or
        ' argument".
        Msg = "Main Populate List OFs" & " Err=" & Ern & " " & Erd


        ' In testing mode, execution breaks into the debugger and then Resume retries the same
        ' failing statement, so the message is not logged on that path.
        If MyTesting Then Stop : Resume
        Call fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
        ' Resume Next continues with the statement after the one that failed. If the
        ' chkUseItemCodeInCart4ShipItem call fails, setup carries on with the
        ' chkStatusIgnoreIfBlank call.
        Resume Next

    End Sub

End Class
