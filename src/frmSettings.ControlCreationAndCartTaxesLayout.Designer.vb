Partial Class frmSettings
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._Frame5_1 = New System.Windows.Forms.GroupBox()
        Me.chkTaxForceThis = New System.Windows.Forms.CheckBox()
        Me.chkTaxNone = New System.Windows.Forms.CheckBox()
        Me.chkTaxIsItem = New System.Windows.Forms.CheckBox()
        Me.cboNonTaxItem = New System.Windows.Forms.ComboBox()
        Me.cboTaxCategory = New System.Windows.Forms.ComboBox()
        Me._lbl_33 = New System.Windows.Forms.Label()
        Me._lbl_32 = New System.Windows.Forms.Label()
        Me.optTaxLetQBCalculateCheckChange = New System.Windows.Forms.RadioButton()
        Me.optTaxLetQBCalculateCheckWarning = New System.Windows.Forms.RadioButton()
        Me.optTaxAmtAndCodeDecide = New System.Windows.Forms.RadioButton()
        Me.optTaxLetQBCalculate = New System.Windows.Forms.RadioButton()
        Me.fraTaxMapping = New System.Windows.Forms.GroupBox()
        Me.optTaxUseCountyExternalFile = New System.Windows.Forms.RadioButton()
        Me.optTaxUseGenericExternalFile = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTaxUsePostalCodeFFn = New System.Windows.Forms.TextBox()
        Me._cboItemTax_5 = New System.Windows.Forms.ComboBox()
        Me._cboItemTax_4 = New System.Windows.Forms.ComboBox()
        Me._cboItemTax_3 = New System.Windows.Forms.ComboBox()
        Me._cboItemTax_2 = New System.Windows.Forms.ComboBox()
        Me._cboItemTax_1 = New System.Windows.Forms.ComboBox()
        Me.optTaxUseNone = New System.Windows.Forms.RadioButton()
        Me.optTaxUseDropDown = New System.Windows.Forms.RadioButton()
        Me.optTaxUsePostalCodeExternalFile = New System.Windows.Forms.RadioButton()
        Me.optTaxUseStateCodeExternalFile = New System.Windows.Forms.RadioButton()
        Me._txtSalesTaxState_0 = New System.Windows.Forms.TextBox()
        Me._cboItemTax_0 = New System.Windows.Forms.ComboBox()
        Me._cboTaxCode_0 = New System.Windows.Forms.ComboBox()
        Me._cboTaxCode_1 = New System.Windows.Forms.ComboBox()
        Me._txtSalesTaxState_1 = New System.Windows.Forms.TextBox()
        Me._cboTaxCode_2 = New System.Windows.Forms.ComboBox()
        Me._txtSalesTaxState_2 = New System.Windows.Forms.TextBox()
        Me._cboTaxCode_3 = New System.Windows.Forms.ComboBox()
        Me._txtSalesTaxState_3 = New System.Windows.Forms.TextBox()
        Me._cboTaxCode_4 = New System.Windows.Forms.ComboBox()
        Me._txtSalesTaxState_4 = New System.Windows.Forms.TextBox()
        Me._cboTaxCode_5 = New System.Windows.Forms.ComboBox()
        Me._txtSalesTaxState_5 = New System.Windows.Forms.TextBox()
        Me._lbl_0 = New System.Windows.Forms.Label()
        Me.Frame6 = New System.Windows.Forms.GroupBox()
        Me.chkTrackNoAppend = New System.Windows.Forms.CheckBox()
        Me.optShipItemAppendSubItem = New System.Windows.Forms.RadioButton()
        Me.optShipItemAppendDesc = New System.Windows.Forms.RadioButton()
        Me.optShipItemAppendName = New System.Windows.Forms.RadioButton()
        Me.optShipItemAppendNone = New System.Windows.Forms.RadioButton()
        Me._Frame5_0 = New System.Windows.Forms.GroupBox()
        Me.txtGiftMsgBlanksB4Aft = New System.Windows.Forms.TextBox()
        Me.txtGiftMsgPreTxtBlanks = New System.Windows.Forms.TextBox()
        Me.txtGiftMsg = New System.Windows.Forms.TextBox()
        Me.optGiftMsgNone = New System.Windows.Forms.RadioButton()
        Me._chkGiftReplaceMatchCase_2 = New System.Windows.Forms.CheckBox()
        Me._chkGiftReplaceLeftMost_2 = New System.Windows.Forms.CheckBox()
        Me._chkGiftReplaceDesc_2 = New System.Windows.Forms.CheckBox()
        Me._cboGiftReplaceWith_2 = New System.Windows.Forms.ComboBox()
        Me._txtGiftReplaceFnd_2 = New System.Windows.Forms.TextBox()
        Me._chkGiftReplaceMatchCase_1 = New System.Windows.Forms.CheckBox()
        Me._chkGiftReplaceLeftMost_1 = New System.Windows.Forms.CheckBox()
        Me._chkGiftReplaceDesc_1 = New System.Windows.Forms.CheckBox()
        Me._cboGiftReplaceWith_1 = New System.Windows.Forms.ComboBox()
        Me._txtGiftReplaceFnd_1 = New System.Windows.Forms.TextBox()
        Me._chkGiftReplaceMatchCase_0 = New System.Windows.Forms.CheckBox()
        Me._chkGiftReplaceLeftMost_0 = New System.Windows.Forms.CheckBox()
        Me._chkGiftReplaceDesc_0 = New System.Windows.Forms.CheckBox()
        Me._cboGiftReplaceWith_0 = New System.Windows.Forms.ComboBox()
        Me._txtGiftReplaceFnd_0 = New System.Windows.Forms.TextBox()
        Me.optGiftMsgDescFirst = New System.Windows.Forms.RadioButton()
        Me.optGiftMsgDescLast = New System.Windows.Forms.RadioButton()
        Me._lbl_6 = New System.Windows.Forms.Label()
        Me._lbl_5 = New System.Windows.Forms.Label()
        Me._lbl_4 = New System.Windows.Forms.Label()
        Me._lbl_3 = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.label222 = New System.Windows.Forms.Label()
        Me.txtReplaceSepChar = New System.Windows.Forms.TextBox()
        Me.chkReplaceStandardCtlChrsWithSpace = New System.Windows.Forms.CheckBox()
        Me.chkReplaceStandardCtlChrsWithCtlChars = New System.Windows.Forms.CheckBox()
        Me._chkReplaceLeftMost_3 = New System.Windows.Forms.CheckBox()
        Me._chkReplaceLeftMost_2 = New System.Windows.Forms.CheckBox()
        Me._chkReplaceLeftMost_1 = New System.Windows.Forms.CheckBox()
        Me._chkReplaceMatchCase_3 = New System.Windows.Forms.CheckBox()
        Me._chkReplaceMatchCase_2 = New System.Windows.Forms.CheckBox()
        Me._chkReplaceMatchCase_1 = New System.Windows.Forms.CheckBox()
        Me._chkReplaceLeftMost_0 = New System.Windows.Forms.CheckBox()
        Me._chkReplaceMatchCase_0 = New System.Windows.Forms.CheckBox()
        Me._txtReplaceFnd_0 = New System.Windows.Forms.TextBox()
        Me._chkReplaceDesc_0 = New System.Windows.Forms.CheckBox()
        Me._cboReplaceWith_0 = New System.Windows.Forms.ComboBox()
        Me._txtReplaceFnd_1 = New System.Windows.Forms.TextBox()
        Me._chkReplaceDesc_1 = New System.Windows.Forms.CheckBox()
        Me._txtReplaceFnd_2 = New System.Windows.Forms.TextBox()
        Me._chkReplaceDesc_2 = New System.Windows.Forms.CheckBox()
        Me._cboReplaceWith_1 = New System.Windows.Forms.ComboBox()
        Me._cboReplaceWith_2 = New System.Windows.Forms.ComboBox()
        Me._txtReplaceFnd_3 = New System.Windows.Forms.TextBox()
        Me._chkReplaceDesc_3 = New System.Windows.Forms.CheckBox()
        Me._cboReplaceWith_3 = New System.Windows.Forms.ComboBox()
        Me._lbl_1 = New System.Windows.Forms.Label()
        Me._lbl_2 = New System.Windows.Forms.Label()
        Me.chkPrintFormsUseDefaults = New System.Windows.Forms.CheckBox()
        Me.chkPrintFormsAfterImport = New System.Windows.Forms.CheckBox()
        Me.chkPutDateTimeInFileName = New System.Windows.Forms.CheckBox()
        Me.chkRenameInputFile = New System.Windows.Forms.CheckBox()
        Me.optCustomerQuery = New System.Windows.Forms.RadioButton()
        Me.optCustomerQueryEntity = New System.Windows.Forms.RadioButton()
        Me.optCustomerQueryNone = New System.Windows.Forms.RadioButton()
        Me.chkClipboardDisabled = New System.Windows.Forms.CheckBox()
        Me._chkODBCDataBlank_3 = New System.Windows.Forms.CheckBox()
        Me._chkODBCDataBlankLeftMost_3 = New System.Windows.Forms.CheckBox()
        Me._chkODBCDataBlankMatchCase_3 = New System.Windows.Forms.CheckBox()
        Me._chkODBCDataBlank_2 = New System.Windows.Forms.CheckBox()
        Me._chkODBCDataBlankLeftMost_2 = New System.Windows.Forms.CheckBox()
        Me._chkODBCDataBlankMatchCase_2 = New System.Windows.Forms.CheckBox()
        Me._chkODBCDataBlank_1 = New System.Windows.Forms.CheckBox()
        Me._chkODBCDataBlankLeftMost_1 = New System.Windows.Forms.CheckBox()
        Me._chkODBCDataBlankMatchCase_1 = New System.Windows.Forms.CheckBox()
        Me._chkODBCDataBlank_0 = New System.Windows.Forms.CheckBox()
        Me._chkODBCDataBlankLeftMost_0 = New System.Windows.Forms.CheckBox()
        Me._chkODBCDataBlankMatchCase_0 = New System.Windows.Forms.CheckBox()
        Me._lbl_9 = New System.Windows.Forms.Label()
        Me._Frame2_1 = New System.Windows.Forms.GroupBox()
        Me._txtReplaceWithBlank_0 = New System.Windows.Forms.TextBox()
        Me._txtReplaceWithBlank_1 = New System.Windows.Forms.TextBox()
        Me._txtReplaceWithBlank_2 = New System.Windows.Forms.TextBox()
        Me._txtReplaceWithBlank_3 = New System.Windows.Forms.TextBox()
        Me._Frame1_1 = New System.Windows.Forms.GroupBox()
        Me.optOBDCSensitiveFldsAnywhereIn = New System.Windows.Forms.RadioButton()
        Me.optOBDCSensitiveFldsEntire = New System.Windows.Forms.RadioButton()
        Me.optODBCSensitiveFldsNone = New System.Windows.Forms.RadioButton()
        Me._txtODBCFldsToMask_5 = New System.Windows.Forms.TextBox()
        Me._txtODBCFldsToMask_4 = New System.Windows.Forms.TextBox()
        Me._txtODBCFldsToMask_3 = New System.Windows.Forms.TextBox()
        Me._txtODBCFldsToMask_2 = New System.Windows.Forms.TextBox()
        Me._txtODBCFldsToMask_1 = New System.Windows.Forms.TextBox()
        Me._txtODBCFldsToMask_0 = New System.Windows.Forms.TextBox()
        Me.Frame18 = New System.Windows.Forms.GroupBox()
        Me._txtItemIgnore_0 = New System.Windows.Forms.TextBox()
        Me._txtItemIgnore_1 = New System.Windows.Forms.TextBox()
        Me._txtItemIgnore_2 = New System.Windows.Forms.TextBox()
        Me.optDispRenameFileDont = New System.Windows.Forms.RadioButton()
        Me.optDispRenameFile = New System.Windows.Forms.RadioButton()
        Me.txtPaymentMethodDontIf = New System.Windows.Forms.TextBox()
        Me.optViewLogWithin = New System.Windows.Forms.RadioButton()
        Me.optViewLogDefault = New System.Windows.Forms.RadioButton()
        Me.optViewLogExcel = New System.Windows.Forms.RadioButton()
        Me.Frame22 = New System.Windows.Forms.GroupBox()
        Me.optPickNever = New System.Windows.Forms.RadioButton()
        Me.optPickDoAfterEachStoreImport = New System.Windows.Forms.RadioButton()
        Me.optPickDoAfterAllStoreImports = New System.Windows.Forms.RadioButton()
        Me.optPickDoOnDemand = New System.Windows.Forms.RadioButton()
        Me.optPickDoOnCloseDown = New System.Windows.Forms.RadioButton()
        Me._optPickFtype_2 = New System.Windows.Forms.RadioButton()
        Me._optPickFtype_0 = New System.Windows.Forms.RadioButton()
        Me._optPickFtype_1 = New System.Windows.Forms.RadioButton()
        Me.optPickSortQty = New System.Windows.Forms.RadioButton()
        Me.optPickSortItemDesc = New System.Windows.Forms.RadioButton()
        Me.optPickSortItemFullName = New System.Windows.Forms.RadioButton()
        Me.optPickSortItemName = New System.Windows.Forms.RadioButton()
        Me.txtPickQtyFormat = New System.Windows.Forms.TextBox()
        Me._txtPickFldEndPos_3 = New System.Windows.Forms.TextBox()
        Me._txtPickFldEndPos_2 = New System.Windows.Forms.TextBox()
        Me._txtPickFldEndPos_1 = New System.Windows.Forms.TextBox()
        Me._txtPickFldEndPos_0 = New System.Windows.Forms.TextBox()
        Me._txtPickFldOrder_3 = New System.Windows.Forms.TextBox()
        Me._txtPickFldOrder_0 = New System.Windows.Forms.TextBox()
        Me._txtPickFldOrder_1 = New System.Windows.Forms.TextBox()
        Me._txtPickFldOrder_2 = New System.Windows.Forms.TextBox()
        Me.chkPickExcpOnlySameVendor = New System.Windows.Forms.CheckBox()
        Me._fraPayPlan_1 = New System.Windows.Forms.GroupBox()
        Me._txtPayPlanTrnsNoPrefix_1 = New System.Windows.Forms.TextBox()
        Me._cboPayPlanCustomerType_1 = New System.Windows.Forms.ComboBox()
        Me._cboPayPlanCustomerTerms_1 = New System.Windows.Forms.ComboBox()
        Me._cboSpecClass_1 = New System.Windows.Forms.ComboBox()
        Me._cboSpecAccntAR_1 = New System.Windows.Forms.ComboBox()
        Me._txtSpecNextInstall2_1 = New System.Windows.Forms.TextBox()
        Me._txtSpecNextInstall1_1 = New System.Windows.Forms.TextBox()
        Me._cboSpecTrnsType_1 = New System.Windows.Forms.ComboBox()
        Me._cboSpecRep_1 = New System.Windows.Forms.ComboBox()
        Me._cboSpecTemplate_1 = New System.Windows.Forms.ComboBox()
        Me._fraPayDate_1 = New System.Windows.Forms.GroupBox()
        Me._optSpecialProcessingIncrDateDay_1 = New System.Windows.Forms.RadioButton()
        Me._optSpecialProcessingIncrDateWk_0 = New System.Windows.Forms.RadioButton()
        Me._txtSpecialProcessingIncr_1 = New System.Windows.Forms.TextBox()
        Me._optSpecialProcessingIncrDateMo_1 = New System.Windows.Forms.RadioButton()
        Me._optSpecialProcessingIncrNone_1 = New System.Windows.Forms.RadioButton()
        Me._fraPayDiv_1 = New System.Windows.Forms.GroupBox()
        Me._optSpecialProcDividePriceAmt_1 = New System.Windows.Forms.RadioButton()
        Me._optSpecialProcDivideQty_1 = New System.Windows.Forms.RadioButton()
        Me._optSpecialProcessNoOfTransBasedOn1st_1 = New System.Windows.Forms.RadioButton()
        Me._chkSpecialProcNoOfTrans_1 = New System.Windows.Forms.CheckBox()
        Me._txtSpecialValue_1 = New System.Windows.Forms.TextBox()
        Me._lbl_48 = New System.Windows.Forms.Label()
        Me._lbl_47 = New System.Windows.Forms.Label()
        Me._lbl_46 = New System.Windows.Forms.Label()
        Me._lbl_28 = New System.Windows.Forms.Label()
        Me._lbl_27 = New System.Windows.Forms.Label()
        Me._lbl_26 = New System.Windows.Forms.Label()
        Me._lbl_24 = New System.Windows.Forms.Label()
        Me._lbl_23 = New System.Windows.Forms.Label()
        Me._lbl_22 = New System.Windows.Forms.Label()
        Me._fraPayPlan_0 = New System.Windows.Forms.GroupBox()
        Me._txtPayPlanTrnsNoPrefix_0 = New System.Windows.Forms.TextBox()
        Me._cboPayPlanCustomerTerms_0 = New System.Windows.Forms.ComboBox()
        Me._cboPayPlanCustomerType_0 = New System.Windows.Forms.ComboBox()
        Me._txtSpecialValue_0 = New System.Windows.Forms.TextBox()
        Me._chkSpecialProcNoOfTrans_0 = New System.Windows.Forms.CheckBox()
        Me._optSpecialProcessNoOfTransBasedOn1st_0 = New System.Windows.Forms.RadioButton()
        Me._fraPayDiv_0 = New System.Windows.Forms.GroupBox()
        Me._optSpecialProcDivideQty_0 = New System.Windows.Forms.RadioButton()
        Me._optSpecialProcDividePriceAmt_0 = New System.Windows.Forms.RadioButton()
        Me._fraPayDate_0 = New System.Windows.Forms.GroupBox()
        Me._optSpecialProcessingIncrNone_0 = New System.Windows.Forms.RadioButton()
        Me._optSpecialProcessingIncrDateMo_0 = New System.Windows.Forms.RadioButton()
        Me._txtSpecialProcessingIncr_0 = New System.Windows.Forms.TextBox()
        Me._optSpecialProcessingIncrDateWk_1 = New System.Windows.Forms.RadioButton()
        Me._optSpecialProcessingIncrDateDay_0 = New System.Windows.Forms.RadioButton()
        Me._cboSpecTemplate_0 = New System.Windows.Forms.ComboBox()
        Me._cboSpecRep_0 = New System.Windows.Forms.ComboBox()
        Me._cboSpecTrnsType_0 = New System.Windows.Forms.ComboBox()
        Me._txtSpecNextInstall1_0 = New System.Windows.Forms.TextBox()
        Me._txtSpecNextInstall2_0 = New System.Windows.Forms.TextBox()
        Me._cboSpecAccntAR_0 = New System.Windows.Forms.ComboBox()
        Me._cboSpecClass_0 = New System.Windows.Forms.ComboBox()
        Me._lbl_52 = New System.Windows.Forms.Label()
        Me._lbl_45 = New System.Windows.Forms.Label()
        Me._lbl_44 = New System.Windows.Forms.Label()
        Me._lbl_10 = New System.Windows.Forms.Label()
        Me._lbl_12 = New System.Windows.Forms.Label()
        Me._lbl_13 = New System.Windows.Forms.Label()
        Me._lbl_14 = New System.Windows.Forms.Label()
        Me._lbl_16 = New System.Windows.Forms.Label()
        Me._lbl_21 = New System.Windows.Forms.Label()
        Me._fraPayPlan_3 = New System.Windows.Forms.GroupBox()
        Me._txtPayPlanTrnsNoPrefix_2 = New System.Windows.Forms.TextBox()
        Me._cboPayPlanCustomerType_2 = New System.Windows.Forms.ComboBox()
        Me._cboPayPlanCustomerTerms_2 = New System.Windows.Forms.ComboBox()
        Me._cboSpecClass_3 = New System.Windows.Forms.ComboBox()
        Me._cboSpecAccntAR_3 = New System.Windows.Forms.ComboBox()
        Me._txtSpecNextInstall2_3 = New System.Windows.Forms.TextBox()
        Me._txtSpecNextInstall1_3 = New System.Windows.Forms.TextBox()
        Me._cboSpecTrnsType_3 = New System.Windows.Forms.ComboBox()
        Me._cboSpecRep_3 = New System.Windows.Forms.ComboBox()
        Me._cboSpecTemplate_3 = New System.Windows.Forms.ComboBox()
        Me._fraPayDate_3 = New System.Windows.Forms.GroupBox()
        Me._optSpecialProcessingIncrDateDay_3 = New System.Windows.Forms.RadioButton()
        Me._optSpecialProcessingIncrDateWk_3 = New System.Windows.Forms.RadioButton()
        Me._txtSpecialProcessingIncr_3 = New System.Windows.Forms.TextBox()
        Me._optSpecialProcessingIncrDateMo_3 = New System.Windows.Forms.RadioButton()
        Me._optSpecialProcessingIncrNone_3 = New System.Windows.Forms.RadioButton()
        Me._fraPayDiv_3 = New System.Windows.Forms.GroupBox()
        Me._optSpecialProcDividePriceAmt_3 = New System.Windows.Forms.RadioButton()
        Me._optSpecialProcDivideQty_3 = New System.Windows.Forms.RadioButton()
        Me._optSpecialProcessNoOfTransBasedOn1st_3 = New System.Windows.Forms.RadioButton()
        Me._chkSpecialProcNoOfTrans_3 = New System.Windows.Forms.CheckBox()
        Me._txtSpecialValue_3 = New System.Windows.Forms.TextBox()
        Me._lbl_51 = New System.Windows.Forms.Label()
        Me._lbl_50 = New System.Windows.Forms.Label()
        Me._lbl_49 = New System.Windows.Forms.Label()
        Me._lbl_43 = New System.Windows.Forms.Label()
        Me._lbl_42 = New System.Windows.Forms.Label()
        Me._lbl_41 = New System.Windows.Forms.Label()
        Me._lbl_40 = New System.Windows.Forms.Label()
        Me._lbl_38 = New System.Windows.Forms.Label()
        Me._lbl_37 = New System.Windows.Forms.Label()
        Me._fraPayPlan_2 = New System.Windows.Forms.GroupBox()
        Me._txtPayPlanTrnsNoPrefix_3 = New System.Windows.Forms.TextBox()
        Me._cboPayPlanCustomerType_3 = New System.Windows.Forms.ComboBox()
        Me._cboPayPlanCustomerTerms_3 = New System.Windows.Forms.ComboBox()
        Me._txtSpecialValue_2 = New System.Windows.Forms.TextBox()
        Me._chkSpecialProcNoOfTrans_2 = New System.Windows.Forms.CheckBox()
        Me._optSpecialProcessNoOfTransBasedOn1st_2 = New System.Windows.Forms.RadioButton()
        Me._fraPayDiv_2 = New System.Windows.Forms.GroupBox()
        Me._optSpecialProcDivideQty_2 = New System.Windows.Forms.RadioButton()
        Me._optSpecialProcDividePriceAmt_2 = New System.Windows.Forms.RadioButton()
        Me._fraPayDate_2 = New System.Windows.Forms.GroupBox()
        Me._optSpecialProcessingIncrNone_2 = New System.Windows.Forms.RadioButton()
        Me._optSpecialProcessingIncrDateMo_2 = New System.Windows.Forms.RadioButton()
        Me._txtSpecialProcessingIncr_2 = New System.Windows.Forms.TextBox()
        Me._optSpecialProcessingIncrDateWk_2 = New System.Windows.Forms.RadioButton()
        Me._optSpecialProcessingIncrDateDay_2 = New System.Windows.Forms.RadioButton()
        Me._cboSpecTemplate_2 = New System.Windows.Forms.ComboBox()
        Me._cboSpecRep_2 = New System.Windows.Forms.ComboBox()
        Me._cboSpecTrnsType_2 = New System.Windows.Forms.ComboBox()
        Me._txtSpecNextInstall1_2 = New System.Windows.Forms.TextBox()
        Me._txtSpecNextInstall2_2 = New System.Windows.Forms.TextBox()
        Me._cboSpecAccntAR_2 = New System.Windows.Forms.ComboBox()
        Me._cboSpecClass_2 = New System.Windows.Forms.ComboBox()
        Me._lbl_55 = New System.Windows.Forms.Label()
        Me._lbl_54 = New System.Windows.Forms.Label()
        Me._lbl_53 = New System.Windows.Forms.Label()
        Me._lbl_36 = New System.Windows.Forms.Label()
        Me._lbl_35 = New System.Windows.Forms.Label()
        Me._lbl_34 = New System.Windows.Forms.Label()
        Me._lbl_31 = New System.Windows.Forms.Label()
        Me._lbl_30 = New System.Windows.Forms.Label()
        Me._lbl_29 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtLineStatusIgnore = New System.Windows.Forms.TextBox()
        Me.txtItemPaymentOnAccount = New System.Windows.Forms.TextBox()
        Me.txtItemWriteOff = New System.Windows.Forms.TextBox()
        Me.optCurrencyGoogleURL = New System.Windows.Forms.RadioButton()
        Me.optCurrencyWebServiceX = New System.Windows.Forms.RadioButton()
        Me.txtCurrencyExchangeRateURL = New System.Windows.Forms.TextBox()
        Me.optCurrencyUseYours = New System.Windows.Forms.RadioButton()
        Me.txtCurrencyStringB4 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtCurrencyStringAfter = New System.Windows.Forms.TextBox()
        Me.optCurrencyNone = New System.Windows.Forms.RadioButton()
        Me.optCurrencyManual = New System.Windows.Forms.RadioButton()
        Me.chkDontCheckUpdates = New System.Windows.Forms.CheckBox()
        Me.chkGroupExpand = New System.Windows.Forms.CheckBox()
        Me.chkItemRepNoQuery = New System.Windows.Forms.CheckBox()
        Me.cmdWriteItemXML = New System.Windows.Forms.Button()
        Me.chkAssemblyExpand1 = New System.Windows.Forms.CheckBox()
        Me._fraBase_10 = New System.Windows.Forms.GroupBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.grpAggreageItems = New System.Windows.Forms.GroupBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.cboItemAgrAction = New System.Windows.Forms.ComboBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.cboItemAgrComponentID = New System.Windows.Forms.ComboBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.chkItemCustomizationOpt4 = New System.Windows.Forms.CheckBox()
        Me.lblItemCustomizationOpt4 = New System.Windows.Forms.Label()
        Me.txtItemCustomizationOpt4 = New System.Windows.Forms.TextBox()
        Me.chkItemCustomizationOpt3 = New System.Windows.Forms.CheckBox()
        Me.lblItemCustomizationOpt3 = New System.Windows.Forms.Label()
        Me.txtItemCustomizationOpt3 = New System.Windows.Forms.TextBox()
        Me.chkItemCustomizationOpt1 = New System.Windows.Forms.CheckBox()
        Me.chkItemCustomizationOpt2 = New System.Windows.Forms.CheckBox()
        Me.lblItemCustomizationOpt2 = New System.Windows.Forms.Label()
        Me.txtItemCustomizationOpt2 = New System.Windows.Forms.TextBox()
        Me.lblItemCustomizationOpt1 = New System.Windows.Forms.Label()
        Me.txtItemCustomizationOpt1 = New System.Windows.Forms.TextBox()
        Me.cboItemNameCustomizationCF = New System.Windows.Forms.ComboBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.txtItemNameCustomizationFFn = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.cboItemNameCustomization = New System.Windows.Forms.ComboBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.cboCAQtyUpdateType = New System.Windows.Forms.ComboBox()
        Me.cboAPIVersionCA = New System.Windows.Forms.ComboBox()
        Me.cboPPSendInterval = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.cboBusCatVariantCode = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.cboBusCatProductCode = New System.Windows.Forms.ComboBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TabAmaSetOnly = New System.Windows.Forms.TabPage()
        Me.fraAmazonSetOnly = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboCartAmazonTransTypeSetOnly = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lstOptCartDefaultsAmazonSetOnly = New System.Windows.Forms.CheckedListBox()
        Me.chkCartAmaSetOnly = New System.Windows.Forms.CheckBox()
        Me.TabAmaSetMixed = New System.Windows.Forms.TabPage()
        Me.fraAmazonMixed = New System.Windows.Forms.GroupBox()
        Me._cboCartAmazonFilterTypes_0 = New System.Windows.Forms.ComboBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me._cboCartAmazonFilterFulFil_0 = New System.Windows.Forms.ComboBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.optCartAmazonTransTypeJournal = New System.Windows.Forms.RadioButton()
        Me.optCartAmazonTransTypeCheck = New System.Windows.Forms.RadioButton()
        Me.optCartAmazonTransTypeDeposit = New System.Windows.Forms.RadioButton()
        Me.lstOptCartDefaultsAmzSetMixed = New System.Windows.Forms.CheckedListBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.chkCartAmaSetMixed = New System.Windows.Forms.CheckBox()
        Me.cboCartAmazonTransType = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.lstOptCartDefaultsAmazon = New System.Windows.Forms.CheckedListBox()
        Me.cboCartAmazonFeesAccntIncome = New System.Windows.Forms.ComboBox()
        Me.cboCartAmazonFeesAccntAdjust = New System.Windows.Forms.ComboBox()
        Me.cboCartAmazonFeesPayee = New System.Windows.Forms.ComboBox()
        Me.cboCartAmazonFeesAccntBank = New System.Windows.Forms.ComboBox()
        Me.cboCartAmazonFeesAccntFees = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.cboCartAmazonFeesAccntFunds = New System.Windows.Forms.ComboBox()
        Me.cboCartAmazonFeesAccntPromo = New System.Windows.Forms.ComboBox()
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.chkCAMultiSendItemDontCheck = New System.Windows.Forms.CheckBox()
        Me.chkCAInterfaceUseCreateDate = New System.Windows.Forms.CheckBox()
        Me.chkChannelAdvisorDoNotGetProductInfo = New System.Windows.Forms.CheckBox()
        Me.fraChannelAdvisor = New System.Windows.Forms.GroupBox()
        Me._optSKUCheck_2 = New System.Windows.Forms.RadioButton()
        Me._optSKUCheck_1 = New System.Windows.Forms.RadioButton()
        Me._optSKUCheck_0 = New System.Windows.Forms.RadioButton()
        Me.txtCAItemsPerBlock = New System.Windows.Forms.TextBox()
        Me.chkCAMultiSendItemsPerRequest = New System.Windows.Forms.CheckBox()
        Me.chkCAMultiSendItemUpdates = New System.Windows.Forms.CheckBox()
        Me.grpCAItemMultipleSends = New System.Windows.Forms.GroupBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.nupCADOItemsExist = New System.Windows.Forms.NumericUpDown()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.lblCAMaxItemsPerBlock = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.txtCAItemsRequests = New System.Windows.Forms.TextBox()
        Me.lblCAMaxItemsRequests = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtCAPerSyncBlock = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkCAMultiSendSyncs = New System.Windows.Forms.CheckBox()
        Me.chkCAMultiSendSyncsPerRequest = New System.Windows.Forms.CheckBox()
        Me.Frame17 = New System.Windows.Forms.GroupBox()
        Me.dtpDupNumStart = New System.Windows.Forms.DateTimePicker()
        Me._lbl_11 = New System.Windows.Forms.Label()
        Me.grpChannelAdvisorAttr = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblCAMaxItemsAttrRequests = New System.Windows.Forms.Label()
        Me.txtCAItemAttrRequests = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.chkCAMarketPlaceIgnoreTaxFor = New System.Windows.Forms.CheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cboMapLiteralFraming = New System.Windows.Forms.ComboBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.chkAllMultiSendItemsPerRequest = New System.Windows.Forms.CheckBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtAllItemsPerBlock = New System.Windows.Forms.TextBox()
        Me.lblAllMaxItemsPerBlock = New System.Windows.Forms.Label()
        Me.chkAllMultiSendItemDontCheck = New System.Windows.Forms.CheckBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtAllItemsRequests = New System.Windows.Forms.TextBox()
        Me.lblAllMaxItemsRequests = New System.Windows.Forms.Label()
        Me.chkAllMultiSendItemUpdates = New System.Windows.Forms.CheckBox()
        Me.cboMagentoQtyIs = New System.Windows.Forms.ComboBox()
        Me._optTaxesNewCust_5 = New System.Windows.Forms.RadioButton()
        Me._optTaxesNewCust_7 = New System.Windows.Forms.RadioButton()
        Me.chkFixSureDoneItemsArray = New System.Windows.Forms.CheckBox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.chkMagentoMultiSendItemsPerRequest = New System.Windows.Forms.CheckBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.chkMagentoMultiSendItemDontCheck = New System.Windows.Forms.CheckBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.txtMagentoItemsRequests = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.chkMagentoMultiSendItemUpdates = New System.Windows.Forms.CheckBox()
        Me.txtTaxWarningThreshhold = New System.Windows.Forms.TextBox()
        Me._lbl_71 = New System.Windows.Forms.Label()
        Me.cboSort = New System.Windows.Forms.ComboBox()
        Me.cmdReturn = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdSaveSettings = New System.Windows.Forms.Button()
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me._fraBase_0 = New System.Windows.Forms.GroupBox()
        Me.fraTaxesCustomer = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me._optTaxesNewCust_3 = New System.Windows.Forms.RadioButton()
        Me._optTaxesNewCust_4 = New System.Windows.Forms.RadioButton()
        Me._optTaxesNewCust_6 = New System.Windows.Forms.RadioButton()
        Me.chkDontSetCustomerTaxCodeIfTaxAmt = New System.Windows.Forms.CheckBox()
        Me._optTaxesNewCust_2 = New System.Windows.Forms.RadioButton()
        Me._optTaxesNewCust_1 = New System.Windows.Forms.RadioButton()
        Me._optTaxesNewCust_0 = New System.Windows.Forms.RadioButton()
        Me.fraTaxes = New System.Windows.Forms.GroupBox()
        Me.opttTaxSetCustTaxCodeToZeroTax = New System.Windows.Forms.RadioButton()
        Me.chkTaxDoLineSetNonTax = New System.Windows.Forms.CheckBox()
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me._fraBase_1 = New System.Windows.Forms.GroupBox()
        Me._fraQBOE_0 = New System.Windows.Forms.GroupBox()
        Me._chkQBOEUseTaxItems_0 = New System.Windows.Forms.CheckBox()
        Me._chkQBOEUseShippingItems_0 = New System.Windows.Forms.CheckBox()
        Me.Frame7 = New System.Windows.Forms.GroupBox()
        Me.txtDefaultLineDiscountCode = New System.Windows.Forms.TextBox()
        Me._lbl_8 = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.Frame14 = New System.Windows.Forms.GroupBox()
        Me.txtTimeOutPrint = New System.Windows.Forms.TextBox()
        Me._lbl_39 = New System.Windows.Forms.Label()
        Me.chkPrintFormsStopAndAsk = New System.Windows.Forms.CheckBox()
        Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
        Me._fraBase_2 = New System.Windows.Forms.GroupBox()
        Me.grpErrorDate = New System.Windows.Forms.GroupBox()
        Me.cboErrorDateBack = New System.Windows.Forms.ComboBox()
        Me.dtpErrorIfPrior = New System.Windows.Forms.DateTimePicker()
        Me.fraInputFileDisposition = New System.Windows.Forms.GroupBox()
        Me.optDispRenameFileWithPrefix = New System.Windows.Forms.RadioButton()
        Me.txtDispRenameFileWithPrefix = New System.Windows.Forms.TextBox()
        Me.optDispRenameFileWithPrefixDT = New System.Windows.Forms.RadioButton()
        Me.optDispDeleteFile = New System.Windows.Forms.RadioButton()
        Me.optDispMoveFile = New System.Windows.Forms.RadioButton()
        Me.txtDispMoveToFolder = New System.Windows.Forms.TextBox()
        Me.lblThisWorkStationsIPNoPrev = New System.Windows.Forms.Label()
        Me.labThisWorkStationsIPNoPrev = New System.Windows.Forms.Label()
        Me.chkPutDateTimeInLog = New System.Windows.Forms.CheckBox()
        Me.lblThisWorkStationsIPNo = New System.Windows.Forms.Label()
        Me.labThisWorkStationsIPNo = New System.Windows.Forms.Label()
        Me._Frame9_0 = New System.Windows.Forms.GroupBox()
        Me._txtODBCDataBlankString_3 = New System.Windows.Forms.TextBox()
        Me._txtODBCDataBlankString_2 = New System.Windows.Forms.TextBox()
        Me._txtODBCDataBlankString_1 = New System.Windows.Forms.TextBox()
        Me._txtODBCDataBlankString_0 = New System.Windows.Forms.TextBox()
        Me.chkLastIpChangeNotifyDont = New System.Windows.Forms.CheckBox()
        Me.fraWebControl = New System.Windows.Forms.GroupBox()
        Me.txtTimeOutUpdate = New System.Windows.Forms.TextBox()
        Me.txtTimeOutUP = New System.Windows.Forms.TextBox()
        Me.txtTimeOut = New System.Windows.Forms.TextBox()
        Me.txtRetriesUP = New System.Windows.Forms.TextBox()
        Me.txtRetries = New System.Windows.Forms.TextBox()
        Me.txtWebDelayUp = New System.Windows.Forms.TextBox()
        Me.txtWebDelay = New System.Windows.Forms.TextBox()
        Me._lbl_7 = New System.Windows.Forms.Label()
        Me._lbl_17 = New System.Windows.Forms.Label()
        Me._lbl_18 = New System.Windows.Forms.Label()
        Me._lbl_25 = New System.Windows.Forms.Label()
        Me._lbl_20 = New System.Windows.Forms.Label()
        Me._lbl_19 = New System.Windows.Forms.Label()
        Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage()
        Me._fraBase_3 = New System.Windows.Forms.GroupBox()
        Me.Frame8 = New System.Windows.Forms.GroupBox()
        Me._txtWords_0 = New System.Windows.Forms.TextBox()
        Me._Label1_0 = New System.Windows.Forms.Label()
        Me._SSTab1_TabPage4 = New System.Windows.Forms.TabPage()
        Me._fraBase_4 = New System.Windows.Forms.GroupBox()
        Me.Frame16 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtPaymentOnAccntListID = New System.Windows.Forms.TextBox()
        Me.txtPaymentOnAccntNumber = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chkPaymentMethodDontIf = New System.Windows.Forms.CheckBox()
        Me.Frame15 = New System.Windows.Forms.GroupBox()
        Me.optViewLogNotePad = New System.Windows.Forms.RadioButton()
        Me.chkNameReverseBypass = New System.Windows.Forms.CheckBox()
        Me.chkDontUseExcelForYahoo = New System.Windows.Forms.CheckBox()
        Me.chkDontUseExcelForCSV = New System.Windows.Forms.CheckBox()
        Me._SSTab1_TabPage5 = New System.Windows.Forms.TabPage()
        Me._fraBase_5 = New System.Windows.Forms.GroupBox()
        Me.Frame23 = New System.Windows.Forms.GroupBox()
        Me.tagPickAddDateTOFn = New System.Windows.Forms.CheckBox()
        Me.txtPickFolder = New System.Windows.Forms.TextBox()
        Me.Frame19 = New System.Windows.Forms.GroupBox()
        Me.Frame20 = New System.Windows.Forms.GroupBox()
        Me.fraPickSort = New System.Windows.Forms.GroupBox()
        Me._lblPickFldOrder_3 = New System.Windows.Forms.Label()
        Me._lbl_15 = New System.Windows.Forms.Label()
        Me._lblPickFldOrder_0 = New System.Windows.Forms.Label()
        Me._lblPickFldOrder_1 = New System.Windows.Forms.Label()
        Me._lblPickFldOrder_2 = New System.Windows.Forms.Label()
        Me.txtPickFn = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.fraExceptions = New System.Windows.Forms.GroupBox()
        Me._SSTab1_TabPage6 = New System.Windows.Forms.TabPage()
        Me._fraBase_6 = New System.Windows.Forms.GroupBox()
        Me._SSTab1_TabPage7 = New System.Windows.Forms.TabPage()
        Me._fraBase_7 = New System.Windows.Forms.GroupBox()
        Me._SSTab1_CartDefaults = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.tabControlSystems = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.SSTabCartDefaultsAmz = New System.Windows.Forms.TabControl()
        Me.TabAmaCommon = New System.Windows.Forms.TabPage()
        Me.pnlAmaCommon = New System.Windows.Forms.Panel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txtAmazonWordFeeAmount = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txtAmazonWordOtherTrans = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtAmazonWordItemPrice = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.txtAmazonWordItemFees = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txtAmazonWordOrder = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtAmazonWordAdjRefund = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.txtAmazonWordPromotion = New System.Windows.Forms.TextBox()
        Me.txtAmazonPrincipal = New System.Windows.Forms.TextBox()
        Me._lbl_61 = New System.Windows.Forms.Label()
        Me._lbl_60 = New System.Windows.Forms.Label()
        Me.txtAmazonNonAmazon = New System.Windows.Forms.TextBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.cmdCATestConnection = New System.Windows.Forms.Button()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txtCASyncRequests = New System.Windows.Forms.TextBox()
        Me.lblCAMaxItemsPerSyncBlock = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.cboCADetailLevel = New System.Windows.Forms.ComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.grpCAAtributes = New System.Windows.Forms.GroupBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.txtCAAttributes = New System.Windows.Forms.TextBox()
        Me.grpCAMarketPlace = New System.Windows.Forms.GroupBox()
        Me.txtCAMarketPlaceIgnoreTax = New System.Windows.Forms.TextBox()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.grpMagentoItemQtyUploads = New System.Windows.Forms.GroupBox()
        Me.grpMagentoQtyOptions = New System.Windows.Forms.GroupBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtMagentoAttribForQty = New System.Windows.Forms.TextBox()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.chkNSCommerceGetManuf = New System.Windows.Forms.CheckBox()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Control = New System.Windows.Forms.TabPage()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TabPage17 = New System.Windows.Forms.TabPage()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me._SSTab1_TabPage9 = New System.Windows.Forms.TabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.txtExternTransSubFunction = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.chkExternCreateTransSuffix = New System.Windows.Forms.CheckBox()
        Me.txtExternTransCreateRefNoAppend = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cboExternalLinkTrans = New System.Windows.Forms.ComboBox()
        Me.cboExternalLinkItem = New System.Windows.Forms.ComboBox()
        Me.cboExternalLinkCustomer = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me._SSTab1_TabPageExternal = New System.Windows.Forms.TabPage()
        Me.grpNonChannelExternalInterfaces = New System.Windows.Forms.GroupBox()
        Me.grpMultiCurrency = New System.Windows.Forms.GroupBox()
        Me.SSTab1_ItemCustomizations = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Frame13 = New System.Windows.Forms.GroupBox()
        Me.grpMessages = New System.Windows.Forms.GroupBox()
        Me.lstOptSettingsMsgs = New System.Windows.Forms.CheckedListBox()
        Me.lblCopyRight = New System.Windows.Forms.Label()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.Frame1 = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.Frame2 = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.Frame5 = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.Frame9 = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.cboGiftReplaceWith = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cboItemTax = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cboPayPlanCustomerTerms = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cboPayPlanCustomerType = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cboReplaceWith = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cboSpecAccntAR = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cboSpecClass = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cboSpecRep = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cboSpecTemplate = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cboSpecTrnsType = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cboTaxCode = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.chkGiftReplaceDesc = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chkGiftReplaceLeftMost = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chkGiftReplaceMatchCase = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chkODBCDataBlank = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chkODBCDataBlankLeftMost = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chkODBCDataBlankMatchCase = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chkQBOEUseShippingItems = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chkQBOEUseTaxItems = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chkReplaceDesc = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chkReplaceLeftMost = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chkReplaceMatchCase = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chkSpecialProcNoOfTrans = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.fraBase = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.fraPayDate = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.fraPayDiv = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.fraPayPlan = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.fraQBOE = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.lblPickFldOrder = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.optPickFtype = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.optSpecialProcDividePriceAmt = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.optSpecialProcDivideQty = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.optSpecialProcessNoOfTransBasedOn1st = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.optSpecialProcessingIncrDateDay = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.optSpecialProcessingIncrDateMo = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.optSpecialProcessingIncrDateWk = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.optSpecialProcessingIncrNone = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.txtGiftReplaceFnd = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtItemIgnore = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtODBCDataBlankString = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtODBCFldsToMask = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtPayPlanTrnsNoPrefix = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtPickFldEndPos = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtPickFldOrder = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtReplaceFnd = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtReplaceWithBlank = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtSalesTaxState = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtSpecNextInstall1 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtSpecNextInstall2 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtSpecialProcessingIncr = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtSpecialValue = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtWords = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.chkIniRead = New System.Windows.Forms.CheckBox()
        Me.RadioButtonArray1 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.cboTaxCodeTaxed = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cboTaxCodeNon = New System.Windows.Forms.ComboBox()
        Me._Frame5_1.SuspendLayout()
        Me.fraTaxMapping.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me._Frame5_0.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me._Frame2_1.SuspendLayout()
        Me._Frame1_1.SuspendLayout()
        Me.Frame18.SuspendLayout()
        Me.Frame22.SuspendLayout()
        Me._fraPayPlan_1.SuspendLayout()
        Me._fraPayDate_1.SuspendLayout()
        Me._fraPayDiv_1.SuspendLayout()
        Me._fraPayPlan_0.SuspendLayout()
        Me._fraPayDiv_0.SuspendLayout()
        Me._fraPayDate_0.SuspendLayout()
        Me._fraPayPlan_3.SuspendLayout()
        Me._fraPayDate_3.SuspendLayout()
        Me._fraPayDiv_3.SuspendLayout()
        Me._fraPayPlan_2.SuspendLayout()
        Me._fraPayDiv_2.SuspendLayout()
        Me._fraPayDate_2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me._fraBase_10.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.grpAggreageItems.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.TabAmaSetOnly.SuspendLayout()
        Me.fraAmazonSetOnly.SuspendLayout()
        Me.TabAmaSetMixed.SuspendLayout()
        Me.fraAmazonMixed.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.fraChannelAdvisor.SuspendLayout()
        Me.grpCAItemMultipleSends.SuspendLayout()
        CType(Me.nupCADOItemsExist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame17.SuspendLayout()
        Me.grpChannelAdvisorAttr.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        Me._fraBase_0.SuspendLayout()
        Me.fraTaxesCustomer.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.fraTaxes.SuspendLayout()
        Me._SSTab1_TabPage1.SuspendLayout()
        Me._fraBase_1.SuspendLayout()
        Me._fraQBOE_0.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame14.SuspendLayout()
        Me._SSTab1_TabPage2.SuspendLayout()
        Me._fraBase_2.SuspendLayout()
        Me.grpErrorDate.SuspendLayout()
        Me.fraInputFileDisposition.SuspendLayout()
        Me._Frame9_0.SuspendLayout()
        Me.fraWebControl.SuspendLayout()
        Me._SSTab1_TabPage3.SuspendLayout()
        Me._fraBase_3.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me._SSTab1_TabPage4.SuspendLayout()
        Me._fraBase_4.SuspendLayout()
        Me.Frame16.SuspendLayout()
        Me.Frame15.SuspendLayout()
        Me._SSTab1_TabPage5.SuspendLayout()
        Me._fraBase_5.SuspendLayout()
        Me.Frame23.SuspendLayout()
        Me.Frame19.SuspendLayout()
        Me.Frame20.SuspendLayout()
        Me.fraPickSort.SuspendLayout()
        Me.fraExceptions.SuspendLayout()
        Me._SSTab1_TabPage6.SuspendLayout()
        Me._fraBase_6.SuspendLayout()
        Me._SSTab1_TabPage7.SuspendLayout()
        Me._fraBase_7.SuspendLayout()
        Me._SSTab1_CartDefaults.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.tabControlSystems.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SSTabCartDefaultsAmz.SuspendLayout()
        Me.TabAmaCommon.SuspendLayout()
        Me.pnlAmaCommon.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.grpCAAtributes.SuspendLayout()
        Me.grpCAMarketPlace.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.grpMagentoItemQtyUploads.SuspendLayout()
        Me.grpMagentoQtyOptions.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.Control.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.TabPage15.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.TabPage16.SuspendLayout()
        Me.TabPage17.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me._SSTab1_TabPage9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me._SSTab1_TabPageExternal.SuspendLayout()
        Me.grpNonChannelExternalInterfaces.SuspendLayout()
        Me.grpMultiCurrency.SuspendLayout()
        Me.SSTab1_ItemCustomizations.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.Frame13.SuspendLayout()
        Me.grpMessages.SuspendLayout()
        CType(Me.Frame1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboGiftReplaceWith, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboItemTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPayPlanCustomerTerms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPayPlanCustomerType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboReplaceWith, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSpecAccntAR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSpecClass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSpecRep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSpecTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSpecTrnsType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTaxCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkGiftReplaceDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkGiftReplaceLeftMost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkGiftReplaceMatchCase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkODBCDataBlank, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkODBCDataBlankLeftMost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkODBCDataBlankMatchCase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkQBOEUseShippingItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkQBOEUseTaxItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkReplaceDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
        InitializeComponentPart9()
        InitializeComponentPart10()
        InitializeComponentPart11()
        InitializeComponentPart12()
    End Sub
    ' The part of InitializeComponent between Part8 and Part10: the rest of the sends and options
    ' groups begun in Part8, the form's buttons, the tab control and its first three tabs.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart9()
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(165, 14)
        Me.Label7.TabIndex = 432
        Me.Label7.Text = "Syncs per Request Block"
        '
        'chkCAMultiSendSyncs
        '
        Me.chkCAMultiSendSyncs.AutoSize = True
        Me.chkCAMultiSendSyncs.BackColor = System.Drawing.SystemColors.Control
        Me.chkCAMultiSendSyncs.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCAMultiSendSyncs.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCAMultiSendSyncs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCAMultiSendSyncs.Location = New System.Drawing.Point(9, 104)
        Me.chkCAMultiSendSyncs.Name = "chkCAMultiSendSyncs"
        Me.chkCAMultiSendSyncs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCAMultiSendSyncs.Size = New System.Drawing.Size(224, 18)
        Me.chkCAMultiSendSyncs.TabIndex = 434
        Me.chkCAMultiSendSyncs.Tag = "chkCAMultiSendSyncs"
        Me.chkCAMultiSendSyncs.Text = "Send Multiple Syncs before waiting"
        Me.chkCAMultiSendSyncs.UseVisualStyleBackColor = False
        '
        'chkCAMultiSendSyncsPerRequest
        '
        Me.chkCAMultiSendSyncsPerRequest.AutoSize = True
        Me.chkCAMultiSendSyncsPerRequest.BackColor = System.Drawing.SystemColors.Control
        Me.chkCAMultiSendSyncsPerRequest.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCAMultiSendSyncsPerRequest.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCAMultiSendSyncsPerRequest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCAMultiSendSyncsPerRequest.Location = New System.Drawing.Point(9, 220)
        Me.chkCAMultiSendSyncsPerRequest.Name = "chkCAMultiSendSyncsPerRequest"
        Me.chkCAMultiSendSyncsPerRequest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCAMultiSendSyncsPerRequest.Size = New System.Drawing.Size(209, 18)
        Me.chkCAMultiSendSyncsPerRequest.TabIndex = 435
        Me.chkCAMultiSendSyncsPerRequest.Tag = "chkCAMultiSendSyncsPerRequest"
        Me.chkCAMultiSendSyncsPerRequest.Text = "Multi Syncs per request Block (Platinum)"
        Me.chkCAMultiSendSyncsPerRequest.UseVisualStyleBackColor = False
        '
        'Frame17
        '
        Me.Frame17.BackColor = System.Drawing.SystemColors.Control
        Me.Frame17.Controls.Add(Me.dtpDupNumStart)
        Me.Frame17.Controls.Add(Me._lbl_11)
        Me.Frame17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame17.Location = New System.Drawing.Point(16, 61)
        Me.Frame17.Name = "Frame17"
        Me.Frame17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame17.Size = New System.Drawing.Size(329, 60)
        Me.Frame17.TabIndex = 436
        Me.Frame17.TabStop = False
        Me.Frame17.Text = "Duplicate Number Check"
        '
        'dtpDupNumStart
        '
        Me.dtpDupNumStart.Location = New System.Drawing.Point(180, 24)
        Me.dtpDupNumStart.Name = "dtpDupNumStart"
        Me.dtpDupNumStart.Size = New System.Drawing.Size(128, 20)
        Me.dtpDupNumStart.TabIndex = 438
        Me.dtpDupNumStart.Tag = "dtpDupNumStart"
        '
        '_lbl_11
        '
        Me._lbl_11.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_11.Location = New System.Drawing.Point(8, 27)
        Me._lbl_11.Name = "_lbl_11"
        Me._lbl_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_11.Size = New System.Drawing.Size(165, 17)
        Me._lbl_11.TabIndex = 437
        Me._lbl_11.Text = "Start checking from"
        Me.lbl.SetIndex(Me._lbl_11, CType(11, Short))
        '
        'grpChannelAdvisorAttr
        '
        Me.grpChannelAdvisorAttr.BackColor = System.Drawing.SystemColors.Control
        Me.grpChannelAdvisorAttr.Controls.Add(Me.Label23)
        Me.grpChannelAdvisorAttr.Controls.Add(Me.lblCAMaxItemsAttrRequests)
        Me.grpChannelAdvisorAttr.Controls.Add(Me.txtCAItemAttrRequests)
        Me.grpChannelAdvisorAttr.Controls.Add(Me.Label22)
        Me.grpChannelAdvisorAttr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpChannelAdvisorAttr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpChannelAdvisorAttr.Location = New System.Drawing.Point(3, 278)
        Me.grpChannelAdvisorAttr.Name = "grpChannelAdvisorAttr"
        Me.grpChannelAdvisorAttr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.grpChannelAdvisorAttr.Size = New System.Drawing.Size(257, 72)
        Me.grpChannelAdvisorAttr.TabIndex = 439
        Me.grpChannelAdvisorAttr.TabStop = False
        Me.grpChannelAdvisorAttr.Text = "Item Attributes"
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(6, 20)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(163, 28)
        Me.Label23.TabIndex = 440
        Me.Label23.Text = "Max number of attribute requests before waiting for response"
        '
        'lblCAMaxItemsAttrRequests
        '
        Me.lblCAMaxItemsAttrRequests.AutoSize = True
        Me.lblCAMaxItemsAttrRequests.BackColor = System.Drawing.SystemColors.Control
        Me.lblCAMaxItemsAttrRequests.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCAMaxItemsAttrRequests.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCAMaxItemsAttrRequests.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCAMaxItemsAttrRequests.Location = New System.Drawing.Point(219, 36)
        Me.lblCAMaxItemsAttrRequests.Name = "lblCAMaxItemsAttrRequests"
        Me.lblCAMaxItemsAttrRequests.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCAMaxItemsAttrRequests.Size = New System.Drawing.Size(37, 14)
        Me.lblCAMaxItemsAttrRequests.TabIndex = 441
        Me.lblCAMaxItemsAttrRequests.Tag = "lblCAMaxItemsAttrRequests"
        Me.lblCAMaxItemsAttrRequests.Text = "10000"
        '
        'txtCAItemAttrRequests
        '
        Me.txtCAItemAttrRequests.AcceptsReturn = True
        Me.txtCAItemAttrRequests.BackColor = System.Drawing.SystemColors.Window
        Me.txtCAItemAttrRequests.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCAItemAttrRequests.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCAItemAttrRequests.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCAItemAttrRequests.Location = New System.Drawing.Point(172, 26)
        Me.txtCAItemAttrRequests.MaxLength = 0
        Me.txtCAItemAttrRequests.Name = "txtCAItemAttrRequests"
        Me.txtCAItemAttrRequests.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCAItemAttrRequests.Size = New System.Drawing.Size(41, 20)
        Me.txtCAItemAttrRequests.TabIndex = 442
        Me.txtCAItemAttrRequests.Tag = "txtCAItemAttrRequests"
        Me.txtCAItemAttrRequests.Text = "1"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(219, 20)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(33, 14)
        Me.Label22.TabIndex = 443
        Me.Label22.Text = "max="
        '
        'chkCAMarketPlaceIgnoreTaxFor
        '
        Me.chkCAMarketPlaceIgnoreTaxFor.AutoSize = True
        Me.chkCAMarketPlaceIgnoreTaxFor.BackColor = System.Drawing.SystemColors.Control
        Me.chkCAMarketPlaceIgnoreTaxFor.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCAMarketPlaceIgnoreTaxFor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCAMarketPlaceIgnoreTaxFor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCAMarketPlaceIgnoreTaxFor.Location = New System.Drawing.Point(17, 24)
        Me.chkCAMarketPlaceIgnoreTaxFor.Name = "chkCAMarketPlaceIgnoreTaxFor"
        Me.chkCAMarketPlaceIgnoreTaxFor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCAMarketPlaceIgnoreTaxFor.Size = New System.Drawing.Size(262, 18)
        Me.chkCAMarketPlaceIgnoreTaxFor.TabIndex = 444
        Me.chkCAMarketPlaceIgnoreTaxFor.Tag = "chkCAMarketPlaceIgnoreTaxFor"
        Me.chkCAMarketPlaceIgnoreTaxFor.Text = "Ignore Tax for these MarketPlaces (Like patterns)"
        Me.chkCAMarketPlaceIgnoreTaxFor.UseVisualStyleBackColor = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(16, 40)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(178, 14)
        Me.Label24.TabIndex = 445
        Me.Label24.Text = "Map literal framing character"
        '
        'cboMapLiteralFraming
        '
        Me.cboMapLiteralFraming.BackColor = System.Drawing.SystemColors.Window
        Me.cboMapLiteralFraming.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMapLiteralFraming.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMapLiteralFraming.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboMapLiteralFraming.Items.AddRange(New Object() {""" (double quote)", "' (single quote)", "~ (tilde)", "` (back quote)", "| (bar)"})
        Me.cboMapLiteralFraming.Location = New System.Drawing.Point(16, 58)
        Me.cboMapLiteralFraming.Name = "cboMapLiteralFraming"
        Me.cboMapLiteralFraming.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMapLiteralFraming.Size = New System.Drawing.Size(150, 22)
        Me.cboMapLiteralFraming.TabIndex = 446
        Me.cboMapLiteralFraming.Tag = "cboMapLiteralFraming"
        '
        'GroupBox12
        '
        Me.GroupBox12.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox12.Controls.Add(Me.chkAllMultiSendItemsPerRequest)
        Me.GroupBox12.Controls.Add(Me.Label25)
        Me.GroupBox12.Controls.Add(Me.Label26)
        Me.GroupBox12.Controls.Add(Me.txtAllItemsPerBlock)
        Me.GroupBox12.Controls.Add(Me.lblAllMaxItemsPerBlock)
        Me.GroupBox12.Controls.Add(Me.chkAllMultiSendItemDontCheck)
        Me.GroupBox12.Controls.Add(Me.Label28)
        Me.GroupBox12.Controls.Add(Me.txtAllItemsRequests)
        Me.GroupBox12.Controls.Add(Me.lblAllMaxItemsRequests)
        Me.GroupBox12.Controls.Add(Me.chkAllMultiSendItemUpdates)
        Me.GroupBox12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox12.Location = New System.Drawing.Point(6, 20)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox12.Size = New System.Drawing.Size(509, 200)
        Me.GroupBox12.TabIndex = 450
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Multiple Sends for Perfomance  "
        '
        'chkAllMultiSendItemsPerRequest
        '
        Me.chkAllMultiSendItemsPerRequest.AutoSize = True
        Me.chkAllMultiSendItemsPerRequest.BackColor = System.Drawing.SystemColors.Control
        Me.chkAllMultiSendItemsPerRequest.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAllMultiSendItemsPerRequest.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAllMultiSendItemsPerRequest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAllMultiSendItemsPerRequest.Location = New System.Drawing.Point(10, 71)
        Me.chkAllMultiSendItemsPerRequest.Name = "chkAllMultiSendItemsPerRequest"
        Me.chkAllMultiSendItemsPerRequest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAllMultiSendItemsPerRequest.Size = New System.Drawing.Size(360, 18)
        Me.chkAllMultiSendItemsPerRequest.TabIndex = 451
        Me.chkAllMultiSendItemsPerRequest.Tag = "chkAllMultiSendItemsPerRequest"
        Me.chkAllMultiSendItemsPerRequest.Text = "Multi Items per request Block (Platinum Edition or Better) Max number="
        Me.chkAllMultiSendItemsPerRequest.UseVisualStyleBackColor = False
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(6, 100)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(420, 28)
        Me.Label25.TabIndex = 452
        Me.Label25.Text = "Several requests are sent before the responses are read."
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(451, 56)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(27, 14)
        Me.Label26.TabIndex = 453
        Me.Label26.Text = "max"
        '
        'txtAllItemsPerBlock
        '
        Me.txtAllItemsPerBlock.AcceptsReturn = True
        Me.txtAllItemsPerBlock.BackColor = System.Drawing.SystemColors.Window
        Me.txtAllItemsPerBlock.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAllItemsPerBlock.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAllItemsPerBlock.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAllItemsPerBlock.Location = New System.Drawing.Point(395, 68)
        Me.txtAllItemsPerBlock.MaxLength = 0
        Me.txtAllItemsPerBlock.Name = "txtAllItemsPerBlock"
        Me.txtAllItemsPerBlock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAllItemsPerBlock.Size = New System.Drawing.Size(41, 20)
        Me.txtAllItemsPerBlock.TabIndex = 454
        Me.txtAllItemsPerBlock.Tag = "txtAllItemsPerBlock"
        Me.txtAllItemsPerBlock.Text = "250"
        '
        'lblAllMaxItemsPerBlock
        '
        Me.lblAllMaxItemsPerBlock.AutoSize = True
        Me.lblAllMaxItemsPerBlock.BackColor = System.Drawing.SystemColors.Control
        Me.lblAllMaxItemsPerBlock.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAllMaxItemsPerBlock.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAllMaxItemsPerBlock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAllMaxItemsPerBlock.Location = New System.Drawing.Point(451, 70)
        Me.lblAllMaxItemsPerBlock.Name = "lblAllMaxItemsPerBlock"
        Me.lblAllMaxItemsPerBlock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAllMaxItemsPerBlock.Size = New System.Drawing.Size(37, 14)
        Me.lblAllMaxItemsPerBlock.TabIndex = 455
        Me.lblAllMaxItemsPerBlock.Tag = "lblAllMaxItemsPerBlock"
        Me.lblAllMaxItemsPerBlock.Text = "10000"
        '
        'chkAllMultiSendItemDontCheck
        '
        Me.chkAllMultiSendItemDontCheck.AutoSize = True
        Me.chkAllMultiSendItemDontCheck.BackColor = System.Drawing.SystemColors.Control
        Me.chkAllMultiSendItemDontCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAllMultiSendItemDontCheck.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAllMultiSendItemDontCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAllMultiSendItemDontCheck.Location = New System.Drawing.Point(94, 44)
        Me.chkAllMultiSendItemDontCheck.Name = "chkAllMultiSendItemDontCheck"
        Me.chkAllMultiSendItemDontCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAllMultiSendItemDontCheck.Size = New System.Drawing.Size(281, 18)
        Me.chkAllMultiSendItemDontCheck.TabIndex = 456
        Me.chkAllMultiSendItemDontCheck.Tag = "chkAllMultiSendItemDontCheck"
        Me.chkAllMultiSendItemDontCheck.Text = "Send Request but DON'T check response (very fast)"
        Me.chkAllMultiSendItemDontCheck.UseVisualStyleBackColor = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(451, 16)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(27, 14)
        Me.Label28.TabIndex = 457
        Me.Label28.Text = "max"
        '
        'txtAllItemsRequests
        '
        Me.txtAllItemsRequests.AcceptsReturn = True
        Me.txtAllItemsRequests.BackColor = System.Drawing.SystemColors.Window
        Me.txtAllItemsRequests.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAllItemsRequests.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAllItemsRequests.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAllItemsRequests.Location = New System.Drawing.Point(395, 21)
        Me.txtAllItemsRequests.MaxLength = 0
        Me.txtAllItemsRequests.Name = "txtAllItemsRequests"
        Me.txtAllItemsRequests.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAllItemsRequests.Size = New System.Drawing.Size(41, 20)
        Me.txtAllItemsRequests.TabIndex = 458
        Me.txtAllItemsRequests.Tag = "txtAllItemsRequests"
        Me.txtAllItemsRequests.Text = "500"
        '
        'lblAllMaxItemsRequests
        '
        Me.lblAllMaxItemsRequests.AutoSize = True
        Me.lblAllMaxItemsRequests.BackColor = System.Drawing.SystemColors.Control
        Me.lblAllMaxItemsRequests.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAllMaxItemsRequests.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAllMaxItemsRequests.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAllMaxItemsRequests.Location = New System.Drawing.Point(451, 30)
        Me.lblAllMaxItemsRequests.Name = "lblAllMaxItemsRequests"
        Me.lblAllMaxItemsRequests.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAllMaxItemsRequests.Size = New System.Drawing.Size(37, 14)
        Me.lblAllMaxItemsRequests.TabIndex = 459
        Me.lblAllMaxItemsRequests.Tag = "lblAllMaxItemsRequests"
        Me.lblAllMaxItemsRequests.Text = "10000"
        '
        'chkAllMultiSendItemUpdates
        '
        Me.chkAllMultiSendItemUpdates.AutoSize = True
        Me.chkAllMultiSendItemUpdates.BackColor = System.Drawing.SystemColors.Control
        Me.chkAllMultiSendItemUpdates.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAllMultiSendItemUpdates.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAllMultiSendItemUpdates.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAllMultiSendItemUpdates.Location = New System.Drawing.Point(10, 24)
        Me.chkAllMultiSendItemUpdates.Name = "chkAllMultiSendItemUpdates"
        Me.chkAllMultiSendItemUpdates.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAllMultiSendItemUpdates.Size = New System.Drawing.Size(382, 18)
        Me.chkAllMultiSendItemUpdates.TabIndex = 460
        Me.chkAllMultiSendItemUpdates.Tag = "chkAllMultiSendItemUpdates"
        Me.chkAllMultiSendItemUpdates.Text = "Send Multiple Item Updates. 1 item per block.  Max number before waiting="
        Me.chkAllMultiSendItemUpdates.UseVisualStyleBackColor = False
        '
        'cboMagentoQtyIs
        '
        Me.cboMagentoQtyIs.BackColor = System.Drawing.SystemColors.Window
        Me.cboMagentoQtyIs.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMagentoQtyIs.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMagentoQtyIs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboMagentoQtyIs.Items.AddRange(New Object() {"Available Qty", "Special Field Qty (custom field)", "On Hand Qty"})
        Me.cboMagentoQtyIs.Location = New System.Drawing.Point(6, 64)
        Me.cboMagentoQtyIs.Name = "cboMagentoQtyIs"
        Me.cboMagentoQtyIs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMagentoQtyIs.Size = New System.Drawing.Size(127, 22)
        Me.cboMagentoQtyIs.TabIndex = 462
        Me.cboMagentoQtyIs.Tag = "cboMagentoQtyIs"
        '
        '_optTaxesNewCust_5
        '
        Me._optTaxesNewCust_5.BackColor = System.Drawing.SystemColors.Control
        Me._optTaxesNewCust_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._optTaxesNewCust_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optTaxesNewCust_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optTaxesNewCust_5.Location = New System.Drawing.Point(8, 60)
        Me._optTaxesNewCust_5.Name = "_optTaxesNewCust_5"
        Me._optTaxesNewCust_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optTaxesNewCust_5.Size = New System.Drawing.Size(250, 17)
        Me._optTaxesNewCust_5.TabIndex = 463
        Me._optTaxesNewCust_5.TabStop = True
        Me._optTaxesNewCust_5.Tag = "optTaxesNewCust"
        Me._optTaxesNewCust_5.Text = "Hybrid - Bill To and Ship To"
        Me._optTaxesNewCust_5.UseVisualStyleBackColor = False
        '
        '_optTaxesNewCust_7
        '
        Me._optTaxesNewCust_7.BackColor = System.Drawing.SystemColors.Control
        Me._optTaxesNewCust_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._optTaxesNewCust_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optTaxesNewCust_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optTaxesNewCust_7.Location = New System.Drawing.Point(8, 80)
        Me._optTaxesNewCust_7.Name = "_optTaxesNewCust_7"
        Me._optTaxesNewCust_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optTaxesNewCust_7.Size = New System.Drawing.Size(250, 17)
        Me._optTaxesNewCust_7.TabIndex = 464
        Me._optTaxesNewCust_7.TabStop = True
        Me._optTaxesNewCust_7.Tag = "optTaxesNewCust"
        Me._optTaxesNewCust_7.Text = "By the Address below"
        Me._optTaxesNewCust_7.UseVisualStyleBackColor = False
        '
        'chkFixSureDoneItemsArray
        '
        Me.chkFixSureDoneItemsArray.AutoSize = True
        Me.chkFixSureDoneItemsArray.BackColor = System.Drawing.SystemColors.Control
        Me.chkFixSureDoneItemsArray.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFixSureDoneItemsArray.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFixSureDoneItemsArray.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFixSureDoneItemsArray.Location = New System.Drawing.Point(16, 16)
        Me.chkFixSureDoneItemsArray.Name = "chkFixSureDoneItemsArray"
        Me.chkFixSureDoneItemsArray.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFixSureDoneItemsArray.Size = New System.Drawing.Size(233, 18)
        Me.chkFixSureDoneItemsArray.TabIndex = 465
        Me.chkFixSureDoneItemsArray.Tag = "chkFixSureDoneItemsArray"
        Me.chkFixSureDoneItemsArray.Text = "Fix the Items array of SureDone orders"
        Me.chkFixSureDoneItemsArray.UseVisualStyleBackColor = False
        '
        'GroupBox19
        '
        Me.GroupBox19.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox19.Controls.Add(Me.chkMagentoMultiSendItemsPerRequest)
        Me.GroupBox19.Controls.Add(Me.Label69)
        Me.GroupBox19.Controls.Add(Me.Label70)
        Me.GroupBox19.Controls.Add(Me.TextBox1)
        Me.GroupBox19.Controls.Add(Me.Label71)
        Me.GroupBox19.Controls.Add(Me.chkMagentoMultiSendItemDontCheck)
        Me.GroupBox19.Controls.Add(Me.Label72)
        Me.GroupBox19.Controls.Add(Me.txtMagentoItemsRequests)
        Me.GroupBox19.Controls.Add(Me.Label73)
        Me.GroupBox19.Controls.Add(Me.chkMagentoMultiSendItemUpdates)
        Me.GroupBox19.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox19.Location = New System.Drawing.Point(6, 20)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox19.Size = New System.Drawing.Size(509, 200)
        Me.GroupBox19.TabIndex = 470
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Multiple Sends for Perfomance  "
        '
        'chkMagentoMultiSendItemsPerRequest
        '
        Me.chkMagentoMultiSendItemsPerRequest.AutoSize = True
        Me.chkMagentoMultiSendItemsPerRequest.BackColor = System.Drawing.SystemColors.Control
        Me.chkMagentoMultiSendItemsPerRequest.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMagentoMultiSendItemsPerRequest.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMagentoMultiSendItemsPerRequest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMagentoMultiSendItemsPerRequest.Location = New System.Drawing.Point(10, 71)
        Me.chkMagentoMultiSendItemsPerRequest.Name = "chkMagentoMultiSendItemsPerRequest"
        Me.chkMagentoMultiSendItemsPerRequest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMagentoMultiSendItemsPerRequest.Size = New System.Drawing.Size(360, 18)
        Me.chkMagentoMultiSendItemsPerRequest.TabIndex = 471
        Me.chkMagentoMultiSendItemsPerRequest.Tag = "chkMagentoMultiSendItemsPerRequest"
        Me.chkMagentoMultiSendItemsPerRequest.Text = "Multi Items per request Block (Platinum Edition or Better) Max number="
        Me.chkMagentoMultiSendItemsPerRequest.UseVisualStyleBackColor = False
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.SystemColors.Control
        Me.Label69.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label69.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label69.Location = New System.Drawing.Point(6, 100)
        Me.Label69.Name = "Label69"
        Me.Label69.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label69.Size = New System.Drawing.Size(420, 28)
        Me.Label69.TabIndex = 472
        Me.Label69.Text = "Several requests are sent before the responses are read."
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.SystemColors.Control
        Me.Label70.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label70.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label70.Location = New System.Drawing.Point(451, 56)
        Me.Label70.Name = "Label70"
        Me.Label70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label70.Size = New System.Drawing.Size(27, 14)
        Me.Label70.TabIndex = 473
        Me.Label70.Text = "max"
        '
        'TextBox1
        '
        Me.TextBox1.AcceptsReturn = True
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox1.Location = New System.Drawing.Point(395, 68)
        Me.TextBox1.MaxLength = 0
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox1.Size = New System.Drawing.Size(41, 20)
        Me.TextBox1.TabIndex = 474
        Me.TextBox1.Tag = "TextBox1"
        Me.TextBox1.Text = "250"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.BackColor = System.Drawing.SystemColors.Control
        Me.Label71.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label71.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label71.Location = New System.Drawing.Point(451, 70)
        Me.Label71.Name = "Label71"
        Me.Label71.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label71.Size = New System.Drawing.Size(37, 14)
        Me.Label71.TabIndex = 475
        Me.Label71.Text = "10000"
        '
        'chkMagentoMultiSendItemDontCheck
        '
        Me.chkMagentoMultiSendItemDontCheck.AutoSize = True
        Me.chkMagentoMultiSendItemDontCheck.BackColor = System.Drawing.SystemColors.Control
        Me.chkMagentoMultiSendItemDontCheck.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMagentoMultiSendItemDontCheck.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMagentoMultiSendItemDontCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMagentoMultiSendItemDontCheck.Location = New System.Drawing.Point(94, 44)
        Me.chkMagentoMultiSendItemDontCheck.Name = "chkMagentoMultiSendItemDontCheck"
        Me.chkMagentoMultiSendItemDontCheck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMagentoMultiSendItemDontCheck.Size = New System.Drawing.Size(281, 18)
        Me.chkMagentoMultiSendItemDontCheck.TabIndex = 476
        Me.chkMagentoMultiSendItemDontCheck.Tag = "chkMagentoMultiSendItemDontCheck"
        Me.chkMagentoMultiSendItemDontCheck.Text = "Send Request but DON'T check response (very fast)"
        Me.chkMagentoMultiSendItemDontCheck.UseVisualStyleBackColor = False
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.BackColor = System.Drawing.SystemColors.Control
        Me.Label72.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label72.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label72.Location = New System.Drawing.Point(451, 16)
        Me.Label72.Name = "Label72"
        Me.Label72.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label72.Size = New System.Drawing.Size(27, 14)
        Me.Label72.TabIndex = 477
        Me.Label72.Text = "max"
        '
        'txtMagentoItemsRequests
        '
        Me.txtMagentoItemsRequests.AcceptsReturn = True
        Me.txtMagentoItemsRequests.BackColor = System.Drawing.SystemColors.Window
        Me.txtMagentoItemsRequests.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMagentoItemsRequests.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMagentoItemsRequests.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMagentoItemsRequests.Location = New System.Drawing.Point(395, 21)
        Me.txtMagentoItemsRequests.MaxLength = 0
        Me.txtMagentoItemsRequests.Name = "txtMagentoItemsRequests"
        Me.txtMagentoItemsRequests.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMagentoItemsRequests.Size = New System.Drawing.Size(41, 20)
        Me.txtMagentoItemsRequests.TabIndex = 478
        Me.txtMagentoItemsRequests.Tag = "txtMagentoItemsRequests"
        Me.txtMagentoItemsRequests.Text = "500"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.BackColor = System.Drawing.SystemColors.Control
        Me.Label73.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label73.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label73.Location = New System.Drawing.Point(451, 30)
        Me.Label73.Name = "Label73"
        Me.Label73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label73.Size = New System.Drawing.Size(37, 14)
        Me.Label73.TabIndex = 479
        Me.Label73.Text = "10000"
        '
        'chkMagentoMultiSendItemUpdates
        '
        Me.chkMagentoMultiSendItemUpdates.AutoSize = True
        Me.chkMagentoMultiSendItemUpdates.BackColor = System.Drawing.SystemColors.Control
        Me.chkMagentoMultiSendItemUpdates.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMagentoMultiSendItemUpdates.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMagentoMultiSendItemUpdates.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMagentoMultiSendItemUpdates.Location = New System.Drawing.Point(10, 24)
        Me.chkMagentoMultiSendItemUpdates.Name = "chkMagentoMultiSendItemUpdates"
        Me.chkMagentoMultiSendItemUpdates.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMagentoMultiSendItemUpdates.Size = New System.Drawing.Size(382, 18)
        Me.chkMagentoMultiSendItemUpdates.TabIndex = 480
        Me.chkMagentoMultiSendItemUpdates.Tag = "chkMagentoMultiSendItemUpdates"
        Me.chkMagentoMultiSendItemUpdates.Text = "Send Multiple Item Updates. 1 item per block.  Max number before waiting="
        Me.chkMagentoMultiSendItemUpdates.UseVisualStyleBackColor = False
        '
        '_lbl_71
        '
        Me._lbl_71.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_71.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_71.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_71.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_71.Location = New System.Drawing.Point(8, 184)
        Me._lbl_71.Name = "_lbl_71"
        Me._lbl_71.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_71.Size = New System.Drawing.Size(226, 17)
        Me._lbl_71.TabIndex = 482
        Me._lbl_71.Text = "Tax difference warning threshold (amount or %)"
        Me.lbl.SetIndex(Me._lbl_71, CType(71, Short))
        '
        'txtTaxWarningThreshhold
        '
        Me.txtTaxWarningThreshhold.AcceptsReturn = True
        Me.txtTaxWarningThreshhold.BackColor = System.Drawing.SystemColors.Window
        Me.txtTaxWarningThreshhold.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTaxWarningThreshhold.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxWarningThreshhold.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTaxWarningThreshhold.Location = New System.Drawing.Point(240, 182)
        Me.txtTaxWarningThreshhold.MaxLength = 0
        Me.txtTaxWarningThreshhold.Name = "txtTaxWarningThreshhold"
        Me.txtTaxWarningThreshhold.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTaxWarningThreshhold.Size = New System.Drawing.Size(41, 20)
        Me.txtTaxWarningThreshhold.TabIndex = 483
        Me.txtTaxWarningThreshhold.Tag = "txtTaxWarningThreshhold"
        '
        'cboSort
        '
        Me.cboSort.BackColor = System.Drawing.SystemColors.Window
        Me.cboSort.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSort.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSort.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSort.Location = New System.Drawing.Point(957, 300)
        Me.cboSort.Name = "cboSort"
        Me.cboSort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSort.Size = New System.Drawing.Size(82, 22)
        Me.cboSort.Sorted = True
        Me.cboSort.TabIndex = 484
        Me.cboSort.Visible = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(957, 8)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(82, 55)
        Me.cmdClose.TabIndex = 2
        Me.cmdClose.Text = "Close (Save Settings)"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'cmdReturn
        '
        Me.cmdReturn.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReturn.CausesValidation = False
        Me.cmdReturn.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReturn.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReturn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReturn.Location = New System.Drawing.Point(957, 86)
        Me.cmdReturn.Name = "cmdReturn"
        Me.cmdReturn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReturn.Size = New System.Drawing.Size(82, 62)
        Me.cmdReturn.TabIndex = 3
        Me.cmdReturn.Text = "Return (Don't save Settings)"
        Me.cmdReturn.UseVisualStyleBackColor = False
        '
        'cmdSaveSettings
        '
        Me.cmdSaveSettings.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSaveSettings.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSaveSettings.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSaveSettings.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSaveSettings.Location = New System.Drawing.Point(957, 200)
        Me.cmdSaveSettings.Name = "cmdSaveSettings"
        Me.cmdSaveSettings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSaveSettings.Size = New System.Drawing.Size(82, 61)
        Me.cmdSaveSettings.TabIndex = 4
        Me.cmdSaveSettings.Text = "Save Settings"
        Me.cmdSaveSettings.UseVisualStyleBackColor = False
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage4)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage5)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage6)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage7)
        Me.SSTab1.Controls.Add(Me._SSTab1_CartDefaults)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage9)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPageExternal)
        Me.SSTab1.Controls.Add(Me.SSTab1_ItemCustomizations)
        Me.SSTab1.Controls.Add(Me.TabPage3)
        Me.SSTab1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(8, 8)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(941, 604)
        Me.SSTab1.TabIndex = 5
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me._SSTab1_TabPage0.Controls.Add(Me._fraBase_0)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(933, 578)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "Taxes"
        '
        '_fraBase_0
        '
        Me._fraBase_0.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_0.Controls.Add(Me.fraTaxesCustomer)
        Me._fraBase_0.Controls.Add(Me.fraTaxes)
        Me._fraBase_0.Controls.Add(Me._Frame5_1)
        Me._fraBase_0.Controls.Add(Me.fraTaxMapping)
        Me._fraBase_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraBase_0.Location = New System.Drawing.Point(0, 3)
        Me._fraBase_0.Name = "_fraBase_0"
        Me._fraBase_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_0.Size = New System.Drawing.Size(822, 505)
        Me._fraBase_0.TabIndex = 0
        Me._fraBase_0.TabStop = False
        Me.fraBase.SetIndex(Me._fraBase_0, CType(0, Short))
        '
        'fraTaxesCustomer
        '
        Me.fraTaxesCustomer.BackColor = System.Drawing.SystemColors.Control
        Me.fraTaxesCustomer.Controls.Add(Me._optTaxesNewCust_0)
        Me.fraTaxesCustomer.Controls.Add(Me._optTaxesNewCust_1)
        Me.fraTaxesCustomer.Controls.Add(Me._optTaxesNewCust_2)
        Me.fraTaxesCustomer.Controls.Add(Me._optTaxesNewCust_7)
        Me.fraTaxesCustomer.Controls.Add(Me.GroupBox6)
        Me.fraTaxesCustomer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraTaxesCustomer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraTaxesCustomer.Location = New System.Drawing.Point(8, 16)
        Me.fraTaxesCustomer.Name = "fraTaxesCustomer"
        Me.fraTaxesCustomer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraTaxesCustomer.Size = New System.Drawing.Size(290, 232)
        Me.fraTaxesCustomer.TabIndex = 1
        Me.fraTaxesCustomer.TabStop = False
        Me.fraTaxesCustomer.Text = "New Customer's Tax Code"
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox6.Controls.Add(Me._optTaxesNewCust_3)
        Me.GroupBox6.Controls.Add(Me._optTaxesNewCust_4)
        Me.GroupBox6.Controls.Add(Me._optTaxesNewCust_5)
        Me.GroupBox6.Controls.Add(Me._optTaxesNewCust_6)
        Me.GroupBox6.Controls.Add(Me.chkDontSetCustomerTaxCodeIfTaxAmt)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox6.Location = New System.Drawing.Point(8, 104)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox6.Size = New System.Drawing.Size(274, 122)
        Me.GroupBox6.TabIndex = 6
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Address"
        '
        '_optTaxesNewCust_3
        '
        Me._optTaxesNewCust_3.BackColor = System.Drawing.SystemColors.Control
        Me._optTaxesNewCust_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optTaxesNewCust_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optTaxesNewCust_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optTaxesNewCust_3.Location = New System.Drawing.Point(8, 20)
        Me._optTaxesNewCust_3.Name = "_optTaxesNewCust_3"
        Me._optTaxesNewCust_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optTaxesNewCust_3.Size = New System.Drawing.Size(250, 17)
        Me._optTaxesNewCust_3.TabIndex = 7
        Me._optTaxesNewCust_3.TabStop = True
        Me._optTaxesNewCust_3.Tag = "optTaxesNewCust"
        Me._optTaxesNewCust_3.Text = "Bill To Address"
        Me._optTaxesNewCust_3.UseVisualStyleBackColor = False
        '
        '_optTaxesNewCust_4
        '
        Me._optTaxesNewCust_4.BackColor = System.Drawing.SystemColors.Control
        Me._optTaxesNewCust_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._optTaxesNewCust_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optTaxesNewCust_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optTaxesNewCust_4.Location = New System.Drawing.Point(8, 40)
        Me._optTaxesNewCust_4.Name = "_optTaxesNewCust_4"
        Me._optTaxesNewCust_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optTaxesNewCust_4.Size = New System.Drawing.Size(250, 17)
        Me._optTaxesNewCust_4.TabIndex = 8
        Me._optTaxesNewCust_4.TabStop = True
        Me._optTaxesNewCust_4.Tag = "optTaxesNewCust"
        Me._optTaxesNewCust_4.Text = "Ship To Address"
        Me._optTaxesNewCust_4.UseVisualStyleBackColor = False
        '
        '_optTaxesNewCust_6
        '
        Me._optTaxesNewCust_6.BackColor = System.Drawing.SystemColors.Control
        Me._optTaxesNewCust_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._optTaxesNewCust_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optTaxesNewCust_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optTaxesNewCust_6.Location = New System.Drawing.Point(8, 80)
        Me._optTaxesNewCust_6.Name = "_optTaxesNewCust_6"
        Me._optTaxesNewCust_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optTaxesNewCust_6.Size = New System.Drawing.Size(250, 17)
        Me._optTaxesNewCust_6.TabIndex = 9
        Me._optTaxesNewCust_6.TabStop = True
        Me._optTaxesNewCust_6.Tag = "optTaxesNewCust"
        Me._optTaxesNewCust_6.Text = "Zero tax amount uses the Non Tax Item"
        Me._optTaxesNewCust_6.UseVisualStyleBackColor = False
        '
        'chkDontSetCustomerTaxCodeIfTaxAmt
        '
        Me.chkDontSetCustomerTaxCodeIfTaxAmt.BackColor = System.Drawing.SystemColors.Control
        Me.chkDontSetCustomerTaxCodeIfTaxAmt.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDontSetCustomerTaxCodeIfTaxAmt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDontSetCustomerTaxCodeIfTaxAmt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDontSetCustomerTaxCodeIfTaxAmt.Location = New System.Drawing.Point(8, 100)
        Me.chkDontSetCustomerTaxCodeIfTaxAmt.Name = "chkDontSetCustomerTaxCodeIfTaxAmt"
        Me.chkDontSetCustomerTaxCodeIfTaxAmt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDontSetCustomerTaxCodeIfTaxAmt.Size = New System.Drawing.Size(260, 17)
        Me.chkDontSetCustomerTaxCodeIfTaxAmt.TabIndex = 10
        Me.chkDontSetCustomerTaxCodeIfTaxAmt.Tag = "chkDontSetCustomerTaxCodeIfTaxAmt"
        Me.chkDontSetCustomerTaxCodeIfTaxAmt.Text = "Don't set the customer's Tax Code if taxed"
        Me.chkDontSetCustomerTaxCodeIfTaxAmt.UseVisualStyleBackColor = False
        '
        '_optTaxesNewCust_2
        '
        Me._optTaxesNewCust_2.BackColor = System.Drawing.SystemColors.Control
        Me._optTaxesNewCust_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optTaxesNewCust_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optTaxesNewCust_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optTaxesNewCust_2.Location = New System.Drawing.Point(8, 60)
        Me._optTaxesNewCust_2.Name = "_optTaxesNewCust_2"
        Me._optTaxesNewCust_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optTaxesNewCust_2.Size = New System.Drawing.Size(250, 17)
        Me._optTaxesNewCust_2.TabIndex = 4
        Me._optTaxesNewCust_2.TabStop = True
        Me._optTaxesNewCust_2.Tag = "optTaxesNewCust"
        Me._optTaxesNewCust_2.Text = "No Sales Tax Code"
        Me._optTaxesNewCust_2.UseVisualStyleBackColor = False
        '
        '_optTaxesNewCust_1
        '
        Me._optTaxesNewCust_1.BackColor = System.Drawing.SystemColors.Control
        Me._optTaxesNewCust_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optTaxesNewCust_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optTaxesNewCust_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optTaxesNewCust_1.Location = New System.Drawing.Point(8, 40)
        Me._optTaxesNewCust_1.Name = "_optTaxesNewCust_1"
        Me._optTaxesNewCust_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optTaxesNewCust_1.Size = New System.Drawing.Size(250, 17)
        Me._optTaxesNewCust_1.TabIndex = 3
        Me._optTaxesNewCust_1.TabStop = True
        Me._optTaxesNewCust_1.Tag = "optTaxesNewCust"
        Me._optTaxesNewCust_1.Text = "No Tax"
        Me._optTaxesNewCust_1.UseVisualStyleBackColor = False
        '
        '_optTaxesNewCust_0
        '
        Me._optTaxesNewCust_0.BackColor = System.Drawing.SystemColors.Control
        Me._optTaxesNewCust_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optTaxesNewCust_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optTaxesNewCust_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optTaxesNewCust_0.Location = New System.Drawing.Point(8, 20)
        Me._optTaxesNewCust_0.Name = "_optTaxesNewCust_0"
        Me._optTaxesNewCust_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optTaxesNewCust_0.Size = New System.Drawing.Size(250, 17)
        Me._optTaxesNewCust_0.TabIndex = 2
        Me._optTaxesNewCust_0.TabStop = True
        Me._optTaxesNewCust_0.Tag = "optTaxesNewCust"
        Me._optTaxesNewCust_0.Text = "None - the taxes are done already"
        Me._optTaxesNewCust_0.UseVisualStyleBackColor = False
        '
        'fraTaxes
        '
        Me.fraTaxes.BackColor = System.Drawing.SystemColors.Control
        Me.fraTaxes.Controls.Add(Me.chkTaxDoLineSetNonTax)
        Me.fraTaxes.Controls.Add(Me.opttTaxSetCustTaxCodeToZeroTax)
        Me.fraTaxes.Controls.Add(Me.optTaxLetQBCalculate)
        Me.fraTaxes.Controls.Add(Me.optTaxAmtAndCodeDecide)
        Me.fraTaxes.Controls.Add(Me.optTaxLetQBCalculateCheckWarning)
        Me.fraTaxes.Controls.Add(Me.optTaxLetQBCalculateCheckChange)
        Me.fraTaxes.Controls.Add(Me._lbl_71)
        Me.fraTaxes.Controls.Add(Me.txtTaxWarningThreshhold)
        Me.fraTaxes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraTaxes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraTaxes.Location = New System.Drawing.Point(8, 252)
        Me.fraTaxes.Name = "fraTaxes"
        Me.fraTaxes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraTaxes.Size = New System.Drawing.Size(296, 212)
        Me.fraTaxes.TabIndex = 11
        Me.fraTaxes.TabStop = False
        Me.fraTaxes.Text = "Order Taxes"
        '
        'opttTaxSetCustTaxCodeToZeroTax
        '
        Me.opttTaxSetCustTaxCodeToZeroTax.BackColor = System.Drawing.SystemColors.Control
        Me.opttTaxSetCustTaxCodeToZeroTax.Cursor = System.Windows.Forms.Cursors.Default
        Me.opttTaxSetCustTaxCodeToZeroTax.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opttTaxSetCustTaxCodeToZeroTax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opttTaxSetCustTaxCodeToZeroTax.Location = New System.Drawing.Point(8, 34)
        Me.opttTaxSetCustTaxCodeToZeroTax.Name = "opttTaxSetCustTaxCodeToZeroTax"
        Me.opttTaxSetCustTaxCodeToZeroTax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.opttTaxSetCustTaxCodeToZeroTax.Size = New System.Drawing.Size(265, 20)
        Me.opttTaxSetCustTaxCodeToZeroTax.TabIndex = 12
        Me.opttTaxSetCustTaxCodeToZeroTax.TabStop = True
        Me.opttTaxSetCustTaxCodeToZeroTax.Tag = "opttTaxSetCustTaxCodeToZeroTax"
        Me.opttTaxSetCustTaxCodeToZeroTax.Text = "Set the Customer's Tax Code to the zero tax code"
        Me.opttTaxSetCustTaxCodeToZeroTax.UseVisualStyleBackColor = False
        '
        'chkTaxDoLineSetNonTax
        '
        Me.chkTaxDoLineSetNonTax.BackColor = System.Drawing.SystemColors.Control
        Me.chkTaxDoLineSetNonTax.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTaxDoLineSetNonTax.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTaxDoLineSetNonTax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTaxDoLineSetNonTax.Location = New System.Drawing.Point(8, 16)
        Me.chkTaxDoLineSetNonTax.Name = "chkTaxDoLineSetNonTax"
        Me.chkTaxDoLineSetNonTax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkTaxDoLineSetNonTax.Size = New System.Drawing.Size(265, 17)
        Me.chkTaxDoLineSetNonTax.TabIndex = 13
        Me.chkTaxDoLineSetNonTax.Tag = "chkTaxDoLineSetNonTax"
        Me.chkTaxDoLineSetNonTax.Text = "Set each taxed line's Tax Code to Non Taxable"
        Me.chkTaxDoLineSetNonTax.UseVisualStyleBackColor = False
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me._SSTab1_TabPage1.Controls.Add(Me._fraBase_1)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(933, 578)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Items"
        '
        '_fraBase_1
        '
        Me._fraBase_1.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_1.Controls.Add(Me.Frame4)
        Me._fraBase_1.Controls.Add(Me.Frame6)
        Me._fraBase_1.Controls.Add(Me._Frame5_0)
        Me._fraBase_1.Controls.Add(Me._fraQBOE_0)
        Me._fraBase_1.Controls.Add(Me.Frame7)
        Me._fraBase_1.Controls.Add(Me.Frame3)
        Me._fraBase_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraBase_1.Location = New System.Drawing.Point(0, 3)
        Me._fraBase_1.Name = "_fraBase_1"
        Me._fraBase_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_1.Size = New System.Drawing.Size(822, 505)
        Me._fraBase_1.TabIndex = 1
        Me._fraBase_1.TabStop = False
        Me.fraBase.SetIndex(Me._fraBase_1, CType(1, Short))
        '
        '_fraQBOE_0
        '
        Me._fraQBOE_0.BackColor = System.Drawing.SystemColors.Control
        Me._fraQBOE_0.Controls.Add(Me._chkQBOEUseTaxItems_0)
        Me._fraQBOE_0.Controls.Add(Me._chkQBOEUseShippingItems_0)
        Me._fraQBOE_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraQBOE_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraQBOE_0.Location = New System.Drawing.Point(8, 215)
        Me._fraQBOE_0.Name = "_fraQBOE_0"
        Me._fraQBOE_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraQBOE_0.Size = New System.Drawing.Size(190, 64)
        Me._fraQBOE_0.TabIndex = 14
        Me._fraQBOE_0.TabStop = False
        Me._fraQBOE_0.Text = "QuickBooks Online Edition"
        Me.fraQBOE.SetIndex(Me._fraQBOE_0, CType(0, Short))
        '
        '_chkQBOEUseTaxItems_0
        '
        Me._chkQBOEUseTaxItems_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkQBOEUseTaxItems_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkQBOEUseTaxItems_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkQBOEUseTaxItems_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkQBOEUseTaxItems_0.Location = New System.Drawing.Point(8, 18)
        Me._chkQBOEUseTaxItems_0.Name = "_chkQBOEUseTaxItems_0"
        Me._chkQBOEUseTaxItems_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkQBOEUseTaxItems_0.Size = New System.Drawing.Size(170, 17)
        Me._chkQBOEUseTaxItems_0.TabIndex = 15
        Me._chkQBOEUseTaxItems_0.Tag = "chkQBOEUseTaxItems"
        Me._chkQBOEUseTaxItems_0.Text = "Use Tax Items"
        Me._chkQBOEUseTaxItems_0.UseVisualStyleBackColor = False
        Me.chkQBOEUseTaxItems.SetIndex(Me._chkQBOEUseTaxItems_0, CType(0, Short))
        '
        '_chkQBOEUseShippingItems_0
        '
        Me._chkQBOEUseShippingItems_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkQBOEUseShippingItems_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkQBOEUseShippingItems_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkQBOEUseShippingItems_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkQBOEUseShippingItems_0.Location = New System.Drawing.Point(8, 40)
        Me._chkQBOEUseShippingItems_0.Name = "_chkQBOEUseShippingItems_0"
        Me._chkQBOEUseShippingItems_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkQBOEUseShippingItems_0.Size = New System.Drawing.Size(170, 17)
        Me._chkQBOEUseShippingItems_0.TabIndex = 16
        Me._chkQBOEUseShippingItems_0.Tag = "chkQBOEUseShippingItems"
        Me._chkQBOEUseShippingItems_0.Text = "Use Shipping Items"
        Me._chkQBOEUseShippingItems_0.UseVisualStyleBackColor = False
        Me.chkQBOEUseShippingItems.SetIndex(Me._chkQBOEUseShippingItems_0, CType(0, Short))
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me._lbl_8)
        Me.Frame7.Controls.Add(Me.txtDefaultLineDiscountCode)
        Me.Frame7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(208, 215)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame7.Size = New System.Drawing.Size(202, 64)
        Me.Frame7.TabIndex = 17
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Line Discounts"
        '
        'txtDefaultLineDiscountCode
        '
        Me.txtDefaultLineDiscountCode.AcceptsReturn = True
        Me.txtDefaultLineDiscountCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtDefaultLineDiscountCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDefaultLineDiscountCode.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefaultLineDiscountCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDefaultLineDiscountCode.Location = New System.Drawing.Point(8, 36)
        Me.txtDefaultLineDiscountCode.MaxLength = 0
        Me.txtDefaultLineDiscountCode.Name = "txtDefaultLineDiscountCode"
        Me.txtDefaultLineDiscountCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDefaultLineDiscountCode.Size = New System.Drawing.Size(150, 20)
        Me.txtDefaultLineDiscountCode.TabIndex = 19
        Me.txtDefaultLineDiscountCode.Tag = "txtDefaultLineDiscountCode"
        '
        '_lbl_8
        '
        Me._lbl_8.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_8.Location = New System.Drawing.Point(8, 18)
        Me._lbl_8.Name = "_lbl_8"
        Me._lbl_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_8.Size = New System.Drawing.Size(180, 17)
        Me._lbl_8.TabIndex = 18
        Me._lbl_8.Text = "Default Line Discount Code"
        Me.lbl.SetIndex(Me._lbl_8, CType(8, Short))
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.chkPrintFormsAfterImport)
        Me.Frame3.Controls.Add(Me.chkPrintFormsUseDefaults)
        Me.Frame3.Controls.Add(Me.Frame14)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 288)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(402, 110)
        Me.Frame3.TabIndex = 20
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Print Forms"
        '
        'Frame14
        '
        Me.Frame14.BackColor = System.Drawing.SystemColors.Control
        Me.Frame14.Controls.Add(Me.chkPrintFormsStopAndAsk)
        Me.Frame14.Controls.Add(Me._lbl_39)
        Me.Frame14.Controls.Add(Me.txtTimeOutPrint)
        Me.Frame14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame14.Location = New System.Drawing.Point(176, 12)
        Me.Frame14.Name = "Frame14"
        Me.Frame14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame14.Size = New System.Drawing.Size(216, 90)
        Me.Frame14.TabIndex = 21
        Me.Frame14.TabStop = False
        Me.Frame14.Text = "Print Window"
        '
        'txtTimeOutPrint
        '
        Me.txtTimeOutPrint.AcceptsReturn = True
        Me.txtTimeOutPrint.BackColor = System.Drawing.SystemColors.Window
        Me.txtTimeOutPrint.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTimeOutPrint.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimeOutPrint.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTimeOutPrint.Location = New System.Drawing.Point(136, 42)
        Me.txtTimeOutPrint.MaxLength = 0
        Me.txtTimeOutPrint.Name = "txtTimeOutPrint"
        Me.txtTimeOutPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTimeOutPrint.Size = New System.Drawing.Size(41, 20)
        Me.txtTimeOutPrint.TabIndex = 24
        Me.txtTimeOutPrint.Tag = "txtTimeOutPrint"
        Me.txtTimeOutPrint.Text = "30"
        '
        '_lbl_39
        '
        Me._lbl_39.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_39.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_39.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_39.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_39.Location = New System.Drawing.Point(8, 44)
        Me._lbl_39.Name = "_lbl_39"
        Me._lbl_39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_39.Size = New System.Drawing.Size(125, 17)
        Me._lbl_39.TabIndex = 23
        Me._lbl_39.Text = "Wait for window (secs)"
        Me.lbl.SetIndex(Me._lbl_39, CType(39, Short))
        '
        'chkPrintFormsStopAndAsk
        '
        Me.chkPrintFormsStopAndAsk.BackColor = System.Drawing.SystemColors.Control
        Me.chkPrintFormsStopAndAsk.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPrintFormsStopAndAsk.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintFormsStopAndAsk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPrintFormsStopAndAsk.Location = New System.Drawing.Point(8, 18)
        Me.chkPrintFormsStopAndAsk.Name = "chkPrintFormsStopAndAsk"
        Me.chkPrintFormsStopAndAsk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPrintFormsStopAndAsk.Size = New System.Drawing.Size(200, 17)
        Me.chkPrintFormsStopAndAsk.TabIndex = 22
        Me.chkPrintFormsStopAndAsk.Tag = "chkPrintFormsStopAndAsk"
        Me.chkPrintFormsStopAndAsk.Text = "Stop and Ask before printing"
        Me.chkPrintFormsStopAndAsk.UseVisualStyleBackColor = False
        '
        '_SSTab1_TabPage2
        '
        Me._SSTab1_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me._SSTab1_TabPage2.Controls.Add(Me._fraBase_2)
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(933, 578)
        Me._SSTab1_TabPage2.TabIndex = 2
        Me._SSTab1_TabPage2.Text = "Misc"
        Me._fraBase_2.Controls.Add(Me.grpErrorDate)
        Me._fraBase_2.Controls.Add(Me.fraInputFileDisposition)
        Me._fraBase_2.Controls.Add(Me.lblThisWorkStationsIPNoPrev)
        Me._fraBase_2.Controls.Add(Me.chkPutDateTimeInFileName)
        Me._fraBase_2.Controls.Add(Me.chkRenameInputFile)
        Me._fraBase_2.Controls.Add(Me.chkItemRepNoQuery)
        Me._fraBase_2.Controls.Add(Me.cmdWriteItemXML)
        Me._fraBase_2.Controls.Add(Me.chkGroupExpand)
    End Sub
#End Region
End Class
