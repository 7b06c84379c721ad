Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Xml.Serialization
Imports Interop
Imports Newtonsoft.Json

Partial Module aaaBase
    ''' <summary>
    ''' Every entry follows the same pattern in one statement: write the name, optionally the form,
    ''' then the value, and only then advance i, so all three arrays stay aligned at the same index.
    ''' Adding a default means adding one such line; an entry that leaves out "i += 1" would be
    ''' overwritten by the next one.
    ''' </summary>
    Private Sub SetupDefaultIniValues()
        Dim i As Integer = 0
        ' The handler is set before any array work, so a failure anywhere below, including an
        ' index past the sized bound, goes to ErrorHandler instead of reaching the caller.
        On Error GoTo ErrorHandler

        ' 160 is an upper bound, so each array gets 161 slots (0 to 160). The list below writes
        ' 122 entries, which leaves spare room; a 162nd entry would raise an index error and land
        ' in the handler.
        i = 160
        ' ReDim without Preserve discards any earlier contents and sets every slot to Nothing.
        ' That is what leaves iniDefaultFormAR empty for the entries that never assign a form.
        ReDim iniDefaultNamesAR(i)
        ReDim iniDefaultValAR(i)
        ReDim iniDefaultFormAR(i)

        ' Reset to 0 so the sizing value is not taken as the first free index.
        i = 0
        iniDefaultNamesAR(i) = "txtLoginNonHtmlID" : iniDefaultValAR(i) = "Login" : i += 1
        ' An empty string is a real stored default here, distinct from the Nothing left in slots
        ' that were never written.
        iniDefaultNamesAR(i) = "cboRep*" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "*txtNamePhoneDigits*" : iniDefaultValAR(i) = "4" : i += 1

        iniDefaultNamesAR(i) = "*txtCartDiscountID" : iniDefaultValAR(i) = "Coupon" : i += 1
        iniDefaultNamesAR(i) = "*optCustNotSetUp*" : iniDefaultValAR(i) = "True" : i += 1
        iniDefaultNamesAR(i) = "*txtCartShippingItem*" : iniDefaultValAR(i) = "Shipping" : i += 1
        iniDefaultNamesAR(i) = "*txtCartTaxItem*" : iniDefaultValAR(i) = "Tax" : i += 1
        iniDefaultNamesAR(i) = "*txtLogoffScript*" : iniDefaultValAR(i) = "logoff.php" : i += 1
        iniDefaultNamesAR(i) = "*optDiscAreAmts*" : iniDefaultValAR(i) = "True" : i += 1


        iniDefaultNamesAR(i) = "*txtLoginHtmlID*" : iniDefaultValAR(i) = "<TABLE" : i += 1
        iniDefaultNamesAR(i) = "*txtLoginUserKW*" : iniDefaultValAR(i) = "email_address" : i += 1
        iniDefaultNamesAR(i) = "*txtLoginPasswordKW*" : iniDefaultValAR(i) = "password" : i += 1

        ' From here on, some entries also set iniDefaultFormAR, which ties the pattern to one
        ' form; lines that don't set it keep the Nothing from the ReDim.
        iniDefaultNamesAR(i) = "*txtRowDLM*" : iniDefaultFormAR(i) = "frmStoresAdvanced" : iniDefaultValAR(i) = "|" : i += 1
        iniDefaultNamesAR(i) = "*txtS*" : iniDefaultFormAR(i) = "frmStoresAdvanced" : iniDefaultValAR(i) = "{TAB}" : i += 1
        iniDefaultNamesAR(i) = "*optDiscAreAmts*" : iniDefaultFormAR(i) = "frmStoresAdvanced" : iniDefaultValAR(i) = "True" : i += 1
        iniDefaultNamesAR(i) = "*txtSizeNames*" : iniDefaultFormAR(i) = "frmStoresAdvanced" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "*txtAttrNames*" : iniDefaultFormAR(i) = "frmStoresAdvanced" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "*chkDontUseNameAsBilAddress1" : iniDefaultValAR(i) = "True" : i += 1
        iniDefaultNamesAR(i) = "*chkDontUseNameAsShipAddress1" : iniDefaultValAR(i) = "True" : i += 1


        iniDefaultNamesAR(i) = "txtOrder*" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "txtCart*" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "txtStore*" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "txtBase*" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "txtPW*" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "txtTrns*" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "txtAuth*" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "txtTo*" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "txtFrom*" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "txtCartDiscount*" : iniDefaultValAR(i) = "" : i += 1

        iniDefaultNamesAR(i) = "*txtNextNo*" : iniDefaultValAR(i) = "" : iniDefaultFormAR(i) = "frmMain" : i += 1
        iniDefaultNamesAR(i) = "chkCartDiscount*" : iniDefaultValAR(i) = "False" : i += 1
        iniDefaultNamesAR(i) = "chkList*" : iniDefaultValAR(i) = "False" : i += 1
        iniDefaultNamesAR(i) = "chkRep*" : iniDefaultValAR(i) = "False" : i += 1
        iniDefaultNamesAR(i) = "chkUseShip*" : iniDefaultValAR(i) = "True" : i += 1
        iniDefaultNamesAR(i) = "chksStatus*" : iniDefaultValAR(i) = "False" : i += 1
        iniDefaultNamesAR(i) = "chkCFCustStore*" : iniDefaultValAR(i) = "False" : i += 1
        iniDefaultNamesAR(i) = "cboCust*" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "cboCart*" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "cboClass*" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "cboItem*" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "cboCF*" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "cboStatus*" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "cboTemplate*" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "cboAccnt*" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "cboTax*" : iniDefaultValAR(i) = "" : i += 1
        ' Values are stored as text whatever the control kind, so combo boxes, check boxes and
        ' option buttons all receive strings such as "True" or "".
        iniDefaultNamesAR(i) = "cboCombine*" : iniDefaultValAR(i) = "True" : i += 1
        iniDefaultNamesAR(i) = "optStoreSpNumNone*" : iniDefaultValAR(i) = "True" : i += 1
        iniDefaultNamesAR(i) = "optDiscAre*" : iniDefaultValAR(i) = "True" : i += 1
        iniDefaultNamesAR(i) = "cboCFCustStoreSpNum*" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "lblLast*" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "lblCompany*" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "chkStatusIgnoreIfBlank" : iniDefaultValAR(i) = "False" : i += 1
        iniDefaultNamesAR(i) = "optCustNotSetUp" : iniDefaultValAR(i) = "True" : i += 1
        iniDefaultNamesAR(i) = "lblStoreSpNumMinDigits" : iniDefaultValAR(i) = "5" : i += 1
        iniDefaultNamesAR(i) = "chkCFCustStoreSpNumUpdCust" : iniDefaultValAR(i) = "True" : i += 1
        iniDefaultNamesAR(i) = "cboBarCodeCode*" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "cboCFCustomers*" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "cboCFItems*" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "cboTaxCode" : iniDefaultValAR(i) = "" : i += 1

        iniDefaultNamesAR(i) = "*txtReplace*" : iniDefaultValAR(i) = "" : i += 1


        iniDefaultNamesAR(i) = "*txtSalesTax*" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "*chkStatusIgnore*" : iniDefaultValAR(i) = "False" : i += 1
        iniDefaultNamesAR(i) = "*optUseStatus*" : iniDefaultValAR(i) = "False" : i += 1
        iniDefaultNamesAR(i) = "*txtOrderStatusCodes*" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "*cboStatusAs*" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "*cboTemplate*" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "*chksStatusDelType*" : iniDefaultValAR(i) = "False" : i += 1
        iniDefaultNamesAR(i) = "txtStoreSpNumRef*" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "cboCFCustomers*" : iniDefaultFormAR(i) = "frmCustomFlds" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "cboCFItems*" : iniDefaultFormAR(i) = "frmCustomFlds" : iniDefaultValAR(i) = "" : i += 1

        ' Dates are kept as the text "1/1/1900", like every other value in the table.
        iniDefaultNamesAR(i) = "dtp*" : iniDefaultValAR(i) = "1/1/1900" : i += 1
        iniDefaultNamesAR(i) = "_dtp*" : iniDefaultValAR(i) = "1/1/1900" : i += 1

        ' Patterns may use ? as well as *, as this one does.
        iniDefaultNamesAR(i) = "???Currency*" : iniDefaultValAR(i) = "" : i += 1
        'frmStoreControls
        iniDefaultNamesAR(i) = "*lblStoreSpNumMin*" : iniDefaultFormAR(i) = "frmStoreControls" : iniDefaultValAR(i) = "5" : i += 1
        iniDefaultNamesAR(i) = "*chksStatusDelType*" : iniDefaultFormAR(i) = "frmStoreControls" : iniDefaultValAR(i) = "False" : i += 1
        iniDefaultNamesAR(i) = "*optStoreSpNumNone*" : iniDefaultFormAR(i) = "frmStoreControls" : iniDefaultValAR(i) = "True" : i += 1
        iniDefaultNamesAR(i) = "*chksStatusDelType*" : iniDefaultFormAR(i) = "frmStoreControls" : iniDefaultValAR(i) = "False" : i += 1
        iniDefaultNamesAR(i) = "*chkCFCustStoreSpNumUpdCust*" : iniDefaultFormAR(i) = "frmStoreControls" : iniDefaultValAR(i) = "True" : i += 1
        iniDefaultNamesAR(i) = "*chkDynaTrnsCMifNegMakePos*" : iniDefaultFormAR(i) = "frmStoreControls" : iniDefaultValAR(i) = "True" : i += 1
        iniDefaultNamesAR(i) = "*chkCFCustStoreSpNumUpdCust*" : iniDefaultFormAR(i) = "frmStoreControls" : iniDefaultValAR(i) = "True" : i += 1


        'frmSettingsBase
        iniDefaultNamesAR(i) = "*optStoreOTCClassExtra*" : iniDefaultFormAR(i) = "frmSettingsBase" : iniDefaultValAR(i) = "True" : i += 1
        iniDefaultNamesAR(i) = "*optDescAreAmts*" : iniDefaultFormAR(i) = "frmSettingsBase" : iniDefaultValAR(i) = "True" : i += 1
        iniDefaultNamesAR(i) = "*chkDynaTrnsCMIfNetMakePos*" : iniDefaultFormAR(i) = "frmSettingsBase" : iniDefaultValAR(i) = "True" : i += 1
        iniDefaultNamesAR(i) = "*chkStatusIgnoreIfBlank*" : iniDefaultFormAR(i) = "frmSettingsBase" : iniDefaultValAR(i) = "False" : i += 1

        'frmSettings only:
        iniDefaultNamesAR(i) = "*PayPlanTrns*" : iniDefaultFormAR(i) = "frmSettings" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "*chkReplaceMatch*" : iniDefaultFormAR(i) = "frmSettings" : iniDefaultValAR(i) = "False" : i += 1
        iniDefaultNamesAR(i) = "_chkGiftReplace*" : iniDefaultFormAR(i) = "frmSettings" : iniDefaultValAR(i) = "False" : i += 1
        iniDefaultNamesAR(i) = "_txtpick*" : iniDefaultFormAR(i) = "frmSettings" : iniDefaultValAR(i) = "" : i += 1


        'START OF FORMS

        'frmStoresAdvanced
        iniDefaultNamesAR(i) = "*chkUploadMultiStoreExclQOH*" : iniDefaultFormAR(i) = "frmStoresAdvanced" : iniDefaultValAR(i) = "False" : i += 1
        iniDefaultNamesAR(i) = "*chkUploadMultiStoreExclude*" : iniDefaultFormAR(i) = "frmStoresAdvanced" : iniDefaultValAR(i) = "False" : i += 1

        'frmWebUpload
        iniDefaultNamesAR(i) = "*chkUpdateAutoActiveItems*" : iniDefaultFormAR(i) = "frmWebUpload" : iniDefaultValAR(i) = "True" : i += 1
        iniDefaultNamesAR(i) = "*txtInventoryCriteriaVal*" : iniDefaultFormAR(i) = "frmWebUpload" : iniDefaultValAR(i) = "" : i += 1

        iniDefaultNamesAR(i) = "*chkImportCriteriaNE*" : iniDefaultFormAR(i) = "frmWebUpload" : iniDefaultValAR(i) = "False" : i += 1
        iniDefaultNamesAR(i) = "*chkAddAutoActiveItems*" : iniDefaultFormAR(i) = "frmWebUpload" : iniDefaultValAR(i) = "True" : i += 1
        iniDefaultNamesAR(i) = "*cboInventoryCriteriaOp*" : iniDefaultFormAR(i) = "frmWebUpload" : iniDefaultValAR(i) = "EQ" : i += 1
        iniDefaultNamesAR(i) = "*cboQtyIfNotPositive*" : iniDefaultFormAR(i) = "frmWebUpload" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "*cboInventoryCriteriaFld*" : iniDefaultFormAR(i) = "frmWebUpload" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "*txtInventoryCriteriaVal*" : iniDefaultFormAR(i) = "frmWebUpload" : iniDefaultValAR(i) = "" : i += 1

        'frmChannelAdvisorLinker
        iniDefaultNamesAR(i) = "*cbo*" : iniDefaultFormAR(i) = "frmChannelAdvisorLinker" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "*txt*" : iniDefaultFormAR(i) = "frmChannelAdvisorLinker" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "*chkAddAutoActiveItems*" : iniDefaultFormAR(i) = "frmChannelAdvisorLinker" : iniDefaultValAR(i) = "True" : i += 1
        iniDefaultNamesAR(i) = "*chkTargetActive*" : iniDefaultFormAR(i) = "frmChannelAdvisorLinker" : iniDefaultValAR(i) = "True" : i += 1
        iniDefaultNamesAR(i) = "*chkUpdateItemTypes*" : iniDefaultFormAR(i) = "frmChannelAdvisorLinker" : iniDefaultValAR(i) = "False" : i += 1

        'frmWebDownLoad
        iniDefaultNamesAR(i) = "*txtTrnsOKSQLStringFFN*" : iniDefaultFormAR(i) = "frmWebDownLoad" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "*txtResetSQLFile*" : iniDefaultFormAR(i) = "frmWebDownLoad" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "*txtLastOrderID*" : iniDefaultFormAR(i) = "frmWebDownLoad" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "*txtLastOrder*" : iniDefaultFormAR(i) = "frmWebDownLoad" : iniDefaultValAR(i) = "" : i += 1
        ' One of the few non-empty numeric defaults, stored as the text "100".
        iniDefaultNamesAR(i) = "*txtLimitRecords*" : iniDefaultFormAR(i) = "frmWebDownLoad" : iniDefaultValAR(i) = "100" : i += 1
        iniDefaultNamesAR(i) = "*txtFileERRSQLStringFFN*" : iniDefaultFormAR(i) = "frmWebDownLoad" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "*txtFileOKSQLStringFFN*" : iniDefaultFormAR(i) = "frmWebDownLoad" : iniDefaultValAR(i) = "" : i += 1
        iniDefaultNamesAR(i) = "*chkOrderFlagIgnore*" : iniDefaultFormAR(i) = "frmWebDownLoad" : iniDefaultValAR(i) = "False" : i += 1
        iniDefaultNamesAR(i) = "*chkSQLFileOK*" : iniDefaultFormAR(i) = "frmWebDownLoad" : iniDefaultValAR(i) = "False" : i += 1
        iniDefaultNamesAR(i) = "*chkSQLFileErr*" : iniDefaultFormAR(i) = "frmWebDownLoad" : iniDefaultValAR(i) = "False" : i += 1

        iniDefaultNamesAR(i) = "*chkLastDateIsGMT*" : iniDefaultFormAR(i) = "frmWebDownLoad" : iniDefaultValAR(i) = "False" : i += 1

        iniDefaultNamesAR(i) = "*chkOrderFlagIgnore*" : iniDefaultFormAR(i) = "frmWebDownLoad" : iniDefaultValAR(i) = "False" : i += 1
        iniDefaultNamesAR(i) = "*chkSQLTransErr*" : iniDefaultFormAR(i) = "frmWebDownLoad" : iniDefaultValAR(i) = "False" : i += 1
        iniDefaultNamesAR(i) = "*optNotSet*" : iniDefaultFormAR(i) = "frmWebDownLoad" : iniDefaultValAR(i) = "True" : i += 1
        iniDefaultNamesAR(i) = "*chkValidateOrderNoRange*" : iniDefaultFormAR(i) = "frmWebDownLoad" : iniDefaultValAR(i) = "True" : i += 1
        iniDefaultNamesAR(i) = "*chkStoreInActive*" : iniDefaultFormAR(i) = "frmWebDownLoad" : iniDefaultValAR(i) = "False" : i += 1
        iniDefaultNamesAR(i) = "*chkSQLTransOK*" : iniDefaultFormAR(i) = "frmWebDownLoad" : iniDefaultValAR(i) = "False" : i += 1


        ' This entry sits after the frmWebDownLoad block but is scoped to frmStoresAdvanced. The
        ' form comes from iniDefaultFormAR, not from the comment headings above it.
        iniDefaultNamesAR(i) = "*chkUploadMultiStore*" : iniDefaultFormAR(i) = "frmStoresAdvanced" : iniDefaultValAR(i) = "False" : i += 1


        'frmQBPOSStoresToSites
        iniDefaultNamesAR(i) = "cbo*" : iniDefaultFormAR(i) = "frmQBPOSStoresToSites" : iniDefaultValAR(i) = "" : i += 1


        ' Trims to the entries written. ReDim takes an upper bound, so with 122 entries i is 122
        ' and each array keeps indices 0 to 122. Index 122 is the unwritten slot still holding
        ' Nothing, and Preserve keeps entries 0 to 121.
        ReDim Preserve iniDefaultNamesAR(i)
        ReDim Preserve iniDefaultValAR(i)
        ReDim Preserve iniDefaultFormAR(i)

        ' Without this exit the normal path would fall through into the handler and report an
        ' error that never happened.
        Exit Sub
ErrorHandler:
        ' Err is read first, before any other call can reset it. Ern, Erd and Msg are module-level
        ' and not declared in this method.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Setup Default Ini Values Err=" & Ern & " " & Erd

        ' In testing, Stop breaks into the debugger and Resume re-runs the failing statement, so
        ' an error that keeps happening breaks again each time.
        If MyTesting Then
            Stop
            Resume
        End If

        ' Outside testing the sub ends after this report, so the ReDim Preserve is skipped. The
        ' arrays then keep all 161 slots, with entries only up to the one that failed.
        Call DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Sub

End Module
