Partial Class frmStoresAdvanced
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me._fraOT_0 = New System.Windows.Forms.GroupBox
		Me._fraOTClasses2_1 = New System.Windows.Forms.GroupBox
		Me._optStoreOTClassExtraOtherDisc2_0 = New System.Windows.Forms.RadioButton
		Me._optStoreOTClassExtraOtherChg2_0 = New System.Windows.Forms.RadioButton
		Me._txtStoreOTClassExtra2_0 = New System.Windows.Forms.TextBox
		Me._fraOTClasses1_0 = New System.Windows.Forms.GroupBox
		Me._txtStoreOTClassExtra1_0 = New System.Windows.Forms.TextBox
		Me._optStoreOTClassExtraOtherChg1_0 = New System.Windows.Forms.RadioButton
		Me._optStoreOTClassExtraOtherDisc1_0 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCLetQBCalcSubtotal_0 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCButCalcAmt_0 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCLetQBCalc_0 = New System.Windows.Forms.RadioButton
		Me._optDiscAreAmts_0 = New System.Windows.Forms.RadioButton
		Me._txtCartTaxItem_0 = New System.Windows.Forms.TextBox
		Me._txtCartShippingItem_0 = New System.Windows.Forms.TextBox
		Me._fraOT_1 = New System.Windows.Forms.GroupBox
		Me._fraOTClasses1_1 = New System.Windows.Forms.GroupBox
		Me._optStoreOTClassExtraOtherDisc1_1 = New System.Windows.Forms.RadioButton
		Me._optStoreOTClassExtraOtherChg1_1 = New System.Windows.Forms.RadioButton
		Me._txtStoreOTClassExtra1_1 = New System.Windows.Forms.TextBox
		Me._fraOTClasses2_0 = New System.Windows.Forms.GroupBox
		Me._txtStoreOTClassExtra2_1 = New System.Windows.Forms.TextBox
		Me._optStoreOTClassExtraOtherChg2_1 = New System.Windows.Forms.RadioButton
		Me._optStoreOTClassExtraOtherDisc2_1 = New System.Windows.Forms.RadioButton
		Me._txtCartShippingItem_1 = New System.Windows.Forms.TextBox
		Me._txtCartTaxItem_1 = New System.Windows.Forms.TextBox
		Me._optDiscAreAmts_1 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCLetQBCalc_1 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCButCalcAmt_1 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCLetQBCalcSubtotal_1 = New System.Windows.Forms.RadioButton
		Me._fraOT_2 = New System.Windows.Forms.GroupBox
		Me._fraOTClasses1_2 = New System.Windows.Forms.GroupBox
		Me._optStoreOTClassExtraOtherDisc1_2 = New System.Windows.Forms.RadioButton
		Me._optStoreOTClassExtraOtherChg1_2 = New System.Windows.Forms.RadioButton
		Me._txtStoreOTClassExtra1_2 = New System.Windows.Forms.TextBox
		Me._fraOTClasses2_2 = New System.Windows.Forms.GroupBox
		Me._txtStoreOTClassExtra2_2 = New System.Windows.Forms.TextBox
		Me._optStoreOTClassExtraOtherChg2_2 = New System.Windows.Forms.RadioButton
		Me._optStoreOTClassExtraOtherDisc2_2 = New System.Windows.Forms.RadioButton
		Me._txtCartShippingItem_2 = New System.Windows.Forms.TextBox
		Me._txtCartTaxItem_2 = New System.Windows.Forms.TextBox
		Me._optDiscAreAmts_2 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCLetQBCalc_2 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCButCalcAmt_2 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCLetQBCalcSubtotal_2 = New System.Windows.Forms.RadioButton
		Me._fraOT_3 = New System.Windows.Forms.GroupBox
		Me._fraOTClasses1_3 = New System.Windows.Forms.GroupBox
		Me._optStoreOTClassExtraOtherDisc1_3 = New System.Windows.Forms.RadioButton
		Me._optStoreOTClassExtraOtherChg1_3 = New System.Windows.Forms.RadioButton
		Me._txtStoreOTClassExtra1_3 = New System.Windows.Forms.TextBox
		Me._fraOTClasses2_3 = New System.Windows.Forms.GroupBox
		Me._txtStoreOTClassExtra2_3 = New System.Windows.Forms.TextBox
		Me._optStoreOTClassExtraOtherChg2_3 = New System.Windows.Forms.RadioButton
		Me._optStoreOTClassExtraOtherDisc2_3 = New System.Windows.Forms.RadioButton
		Me._txtCartShippingItem_3 = New System.Windows.Forms.TextBox
		Me._txtCartTaxItem_3 = New System.Windows.Forms.TextBox
		Me._optDiscAreAmts_3 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCLetQBCalc_3 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCButCalcAmt_3 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCLetQBCalcSubtotal_3 = New System.Windows.Forms.RadioButton
		Me._fraOT_4 = New System.Windows.Forms.GroupBox
		Me._fraOTClasses1_4 = New System.Windows.Forms.GroupBox
		Me._optStoreOTClassExtraOtherDisc1_4 = New System.Windows.Forms.RadioButton
		Me._optStoreOTClassExtraOtherChg1_4 = New System.Windows.Forms.RadioButton
		Me._txtStoreOTClassExtra1_4 = New System.Windows.Forms.TextBox
		Me._fraOTClasses2_4 = New System.Windows.Forms.GroupBox
		Me._txtStoreOTClassExtra2_4 = New System.Windows.Forms.TextBox
		Me._optStoreOTClassExtraOtherChg2_4 = New System.Windows.Forms.RadioButton
		Me._optStoreOTClassExtraOtherDisc2_4 = New System.Windows.Forms.RadioButton
		Me._txtCartShippingItem_4 = New System.Windows.Forms.TextBox
		Me._txtCartTaxItem_4 = New System.Windows.Forms.TextBox
		Me._optDiscAreAmts_4 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCLetQBCalc_4 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCButCalcAmt_4 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCLetQBCalcSubtotal_4 = New System.Windows.Forms.RadioButton
		Me._fraOT_5 = New System.Windows.Forms.GroupBox
		Me._fraOTClasses1_5 = New System.Windows.Forms.GroupBox
		Me._optStoreOTClassExtraOtherDisc1_5 = New System.Windows.Forms.RadioButton
		Me._optStoreOTClassExtraOtherChg1_5 = New System.Windows.Forms.RadioButton
		Me._txtStoreOTClassExtra1_5 = New System.Windows.Forms.TextBox
		Me._fraOTClasses2_5 = New System.Windows.Forms.GroupBox
		Me._txtStoreOTClassExtra2_5 = New System.Windows.Forms.TextBox
		Me._optStoreOTClassExtraOtherChg2_5 = New System.Windows.Forms.RadioButton
		Me._optStoreOTClassExtraOtherDisc2_5 = New System.Windows.Forms.RadioButton
		Me._txtCartShippingItem_5 = New System.Windows.Forms.TextBox
		Me._txtCartTaxItem_5 = New System.Windows.Forms.TextBox
		Me._optDiscAreAmts_5 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCLetQBCalc_5 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCButCalcAmt_5 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCLetQBCalcSubtotal_5 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCLetQBCalcSubtotal_6 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCButCalcAmt_6 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCLetQBCalc_6 = New System.Windows.Forms.RadioButton
		Me._txtCartTaxItem_6 = New System.Windows.Forms.TextBox
		Me._txtCartShippingItem_6 = New System.Windows.Forms.TextBox
		Me._optDiscArePCLetQBCalcSubtotal_7 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCButCalcAmt_7 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCLetQBCalc_7 = New System.Windows.Forms.RadioButton
		Me._txtCartTaxItem_7 = New System.Windows.Forms.TextBox
		Me._txtCartShippingItem_7 = New System.Windows.Forms.TextBox
		Me._optDiscArePCLetQBCalcSubtotal_8 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCButCalcAmt_8 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCLetQBCalc_8 = New System.Windows.Forms.RadioButton
		Me._txtCartTaxItem_8 = New System.Windows.Forms.TextBox
		Me._txtCartShippingItem_8 = New System.Windows.Forms.TextBox
		Me._optDiscArePCLetQBCalcSubtotal_9 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCButCalcAmt_9 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCLetQBCalc_9 = New System.Windows.Forms.RadioButton
		Me._txtCartTaxItem_9 = New System.Windows.Forms.TextBox
		Me._txtCartShippingItem_9 = New System.Windows.Forms.TextBox
		Me._optDiscArePCLetQBCalcSubtotal_10 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCButCalcAmt_10 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCLetQBCalc_10 = New System.Windows.Forms.RadioButton
		Me._txtCartTaxItem_10 = New System.Windows.Forms.TextBox
		Me._txtCartShippingItem_10 = New System.Windows.Forms.TextBox
		Me._optDiscArePCLetQBCalcSubtotal_11 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCButCalcAmt_11 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCLetQBCalc_11 = New System.Windows.Forms.RadioButton
		Me._txtCartTaxItem_11 = New System.Windows.Forms.TextBox
		Me._txtCartShippingItem_11 = New System.Windows.Forms.TextBox
		Me._txtCartShippingItem_12 = New System.Windows.Forms.TextBox
		Me._txtCartTaxItem_12 = New System.Windows.Forms.TextBox
		Me._optDiscArePCLetQBCalc_12 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCButCalcAmt_12 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCLetQBCalcSubtotal_12 = New System.Windows.Forms.RadioButton
		Me._txtCartShippingItem_13 = New System.Windows.Forms.TextBox
		Me._txtCartTaxItem_13 = New System.Windows.Forms.TextBox
		Me._optDiscArePCLetQBCalc_13 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCButCalcAmt_13 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCLetQBCalcSubtotal_13 = New System.Windows.Forms.RadioButton
		Me._txtCartShippingItem_14 = New System.Windows.Forms.TextBox
		Me._txtCartTaxItem_14 = New System.Windows.Forms.TextBox
		Me._optDiscArePCLetQBCalc_14 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCButCalcAmt_14 = New System.Windows.Forms.RadioButton
		Me._optDiscArePCLetQBCalcSubtotal_14 = New System.Windows.Forms.RadioButton
		Me._txtStoreTimeDiff_0 = New System.Windows.Forms.TextBox
		Me.Label22 = New System.Windows.Forms.Label
		Me._txtStoreTimeDiff_1 = New System.Windows.Forms.TextBox
		Me.Label23 = New System.Windows.Forms.Label
		Me._txtStoreTimeDiff_2 = New System.Windows.Forms.TextBox
		Me.Label24 = New System.Windows.Forms.Label
		Me._txtStoreTimeDiff_4 = New System.Windows.Forms.TextBox
		Me.Label50 = New System.Windows.Forms.Label
		Me._txtStoreTimeDiff_3 = New System.Windows.Forms.TextBox
		Me.Label41 = New System.Windows.Forms.Label
		Me._cboOptionNameSeparator_5 = New System.Windows.Forms.ComboBox
		Me._cboOptionsSeparator_5 = New System.Windows.Forms.ComboBox
		Me._txtStoreTimeDiff_5 = New System.Windows.Forms.TextBox
		Me.Label59 = New System.Windows.Forms.Label
		Me._txtStoreTimeDiff_6 = New System.Windows.Forms.TextBox
		Me.Label62 = New System.Windows.Forms.Label
		Me._cboOptionNameSeparator_6 = New System.Windows.Forms.ComboBox
		Me._cboOptionsSeparator_6 = New System.Windows.Forms.ComboBox
		Me.GroupBox9 = New System.Windows.Forms.GroupBox
		Me.GroupBox10 = New System.Windows.Forms.GroupBox
		Me._optStoreOTClassExtraDisc1_6 = New System.Windows.Forms.RadioButton
		Me._optStoreOTClassExtraChg1_6 = New System.Windows.Forms.RadioButton
		Me._txtStoreOTClassExtra1_6 = New System.Windows.Forms.TextBox
		Me.GroupBox11 = New System.Windows.Forms.GroupBox
		Me._txtStoreOTClassExtra2_6 = New System.Windows.Forms.TextBox
		Me._optStoreOTClassExtraChg2_6 = New System.Windows.Forms.RadioButton
		Me._optStoreOTClassExtraDisc2_6 = New System.Windows.Forms.RadioButton
		Me._cboOptionNameSeparator_0 = New System.Windows.Forms.ComboBox
		Me._cboOptionsSeparator_0 = New System.Windows.Forms.ComboBox
		Me._txtStoreTimeDiff_7 = New System.Windows.Forms.TextBox
		Me.Label71 = New System.Windows.Forms.Label
		Me._cboOptionNameSeparator_7 = New System.Windows.Forms.ComboBox
		Me._cboOptionsSeparator_7 = New System.Windows.Forms.ComboBox
		Me.GroupBox14 = New System.Windows.Forms.GroupBox
		Me.GroupBox15 = New System.Windows.Forms.GroupBox
		Me._optStoreOTClassExtraDisc2_7 = New System.Windows.Forms.RadioButton
		Me._optStoreOTClassExtraChg2_7 = New System.Windows.Forms.RadioButton
		Me._txtStoreOTClassExtra2_7 = New System.Windows.Forms.TextBox
		Me.GroupBox16 = New System.Windows.Forms.GroupBox
		Me._txtStoreOTClassExtra1_7 = New System.Windows.Forms.TextBox
		Me._optStoreOTClassExtraChg1_7 = New System.Windows.Forms.RadioButton
		Me._optStoreOTClassExtraDisc1_7 = New System.Windows.Forms.RadioButton
		Me._txtStoreTimeDiff_8 = New System.Windows.Forms.TextBox
		Me.Label83 = New System.Windows.Forms.Label
		Me._cboOptionNameSeparator_8 = New System.Windows.Forms.ComboBox
		Me._cboOptionsSeparator_8 = New System.Windows.Forms.ComboBox
		Me.GroupBox19 = New System.Windows.Forms.GroupBox
		Me.GroupBox20 = New System.Windows.Forms.GroupBox
		Me._optStoreOTClassExtraDisc2_8 = New System.Windows.Forms.RadioButton
		Me._optStoreOTClassExtraChg2_8 = New System.Windows.Forms.RadioButton
		Me._txtStoreOTClassExtra2_8 = New System.Windows.Forms.TextBox
		Me.GroupBox21 = New System.Windows.Forms.GroupBox
		Me._txtStoreOTClassExtra1_8 = New System.Windows.Forms.TextBox
		Me._optStoreOTClassExtraChg1_8 = New System.Windows.Forms.RadioButton
		Me._optStoreOTClassExtraDisc1_8 = New System.Windows.Forms.RadioButton
		Me._txtCartPaymentItem_0 = New System.Windows.Forms.TextBox
		Me.Label103 = New System.Windows.Forms.Label
		Me._txtCartDiscountItem_0 = New System.Windows.Forms.TextBox
		Me._lbl_6 = New System.Windows.Forms.Label
		Me._txtCartPaymentItem_1 = New System.Windows.Forms.TextBox
		Me._txtCartDiscountItem_1 = New System.Windows.Forms.TextBox
		Me.Label104 = New System.Windows.Forms.Label
		Me.Label105 = New System.Windows.Forms.Label
		Me.Label106 = New System.Windows.Forms.Label
		Me.Label107 = New System.Windows.Forms.Label
		Me._txtCartPaymentItem_2 = New System.Windows.Forms.TextBox
		Me._txtCartDiscountItem_2 = New System.Windows.Forms.TextBox
		Me.Label108 = New System.Windows.Forms.Label
		Me.Label109 = New System.Windows.Forms.Label
		Me._txtCartPaymentItem_3 = New System.Windows.Forms.TextBox
		Me._txtCartDiscountItem_3 = New System.Windows.Forms.TextBox
		Me.Label110 = New System.Windows.Forms.Label
		Me.Label111 = New System.Windows.Forms.Label
		Me._txtCartPaymentItem_4 = New System.Windows.Forms.TextBox
		Me._txtCartDiscountItem_4 = New System.Windows.Forms.TextBox
		Me.Label112 = New System.Windows.Forms.Label
		Me.Label113 = New System.Windows.Forms.Label
		Me._txtCartPaymentItem_5 = New System.Windows.Forms.TextBox
		Me._txtCartDiscountItem_5 = New System.Windows.Forms.TextBox
		Me.Label114 = New System.Windows.Forms.Label
		Me.Label115 = New System.Windows.Forms.Label
		Me._txtCartPaymentItem_6 = New System.Windows.Forms.TextBox
		Me._txtCartDiscountItem_6 = New System.Windows.Forms.TextBox
		Me.Label116 = New System.Windows.Forms.Label
		Me.Label117 = New System.Windows.Forms.Label
		Me._txtCartPaymentItem_7 = New System.Windows.Forms.TextBox
		Me._txtCartDiscountItem_7 = New System.Windows.Forms.TextBox
		Me.cmdCompanySettings = New System.Windows.Forms.Button
		Me.cmdAddlSettings = New System.Windows.Forms.Button
		Me.cmdQuit = New System.Windows.Forms.Button
		Me.cmdReturn = New System.Windows.Forms.Button
		Me.cmdClose = New System.Windows.Forms.Button
		Me.cmdSaveSettings = New System.Windows.Forms.Button
		Me.SSTab1 = New System.Windows.Forms.TabControl
		Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
		Me._fraBase_0 = New System.Windows.Forms.GroupBox
		Me._pnlUploadMultiStore_0 = New System.Windows.Forms.Panel
		Me._grpUploadMultiStore_0 = New System.Windows.Forms.GroupBox
		Me._grpUploadMultiStore620_0 = New System.Windows.Forms.GroupBox
		Me._chkUploadMultiStoreExclude7_0 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude14_0 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude19_0 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude9_0 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude13_0 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude8_0 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude18_0 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude12_0 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude6_0 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude17_0 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude11_0 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude5_0 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude16_0 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude10_0 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude15_0 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclQOH_0 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude4_0 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude3_0 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude2_0 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude1_0 = New System.Windows.Forms.CheckBox
		Me.Label118 = New System.Windows.Forms.Label
		Me._chkUploadMultiStoreExclude0_0 = New System.Windows.Forms.CheckBox
		Me._fraStoreTime_0 = New System.Windows.Forms.GroupBox
		Me._chkStoreTimeIsGMT_0 = New System.Windows.Forms.CheckBox
		Me.Label17 = New System.Windows.Forms.Label
		Me._txtStatusNotDone_0 = New System.Windows.Forms.TextBox
		Me._txtStatusDone_0 = New System.Windows.Forms.TextBox
		Me._lstOptsStore_0 = New System.Windows.Forms.CheckedListBox
		Me.grpOptions = New System.Windows.Forms.GroupBox
		Me.Label94 = New System.Windows.Forms.Label
		Me._txtAttrNames_0 = New System.Windows.Forms.TextBox
		Me.Label15 = New System.Windows.Forms.Label
		Me._txtSizeNames_0 = New System.Windows.Forms.TextBox
		Me._txtSizeFieldNo_0 = New System.Windows.Forms.TextBox
		Me.Label12 = New System.Windows.Forms.Label
		Me._txtAttributeFieldNo_0 = New System.Windows.Forms.TextBox
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me._txtNameValSep_0 = New System.Windows.Forms.TextBox
		Me._chkPutInAttributeName_0 = New System.Windows.Forms.CheckBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me._txtOptionRemoveChars_0 = New System.Windows.Forms.TextBox
		Me._txtRowDLM_0 = New System.Windows.Forms.TextBox
		Me._Frame2_0 = New System.Windows.Forms.GroupBox
		Me._Frame1_0 = New System.Windows.Forms.GroupBox
		Me._lbl_7 = New System.Windows.Forms.Label
		Me._lbl_42 = New System.Windows.Forms.Label
		Me._txtS_0 = New System.Windows.Forms.TextBox
		Me._lbl_90 = New System.Windows.Forms.Label
		Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
		Me._fraBase_1 = New System.Windows.Forms.GroupBox
		Me._pnlUploadMultiStore_1 = New System.Windows.Forms.Panel
		Me._grpUploadMultiStore_1 = New System.Windows.Forms.GroupBox
		Me._grpUploadMultiStore620_1 = New System.Windows.Forms.GroupBox
		Me._chkUploadMultiStoreExclude7_1 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude14_1 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude19_1 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude9_1 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude13_1 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude8_1 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude18_1 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude12_1 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude6_1 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude17_1 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude11_1 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude5_1 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude16_1 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude10_1 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude15_1 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclQOH_1 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude4_1 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude3_1 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude2_1 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude1_1 = New System.Windows.Forms.CheckBox
		Me.Label119 = New System.Windows.Forms.Label
		Me._chkUploadMultiStoreExclude0_1 = New System.Windows.Forms.CheckBox
		Me._fraStoreTime_1 = New System.Windows.Forms.GroupBox
		Me._chkStoreTimeIsGMT_1 = New System.Windows.Forms.CheckBox
		Me.Label18 = New System.Windows.Forms.Label
		Me._txtStatusNotDone_1 = New System.Windows.Forms.TextBox
		Me._txtStatusDone_1 = New System.Windows.Forms.TextBox
		Me._lstOptsStore_1 = New System.Windows.Forms.CheckedListBox
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.Label95 = New System.Windows.Forms.Label
		Me._txtAttrNames_1 = New System.Windows.Forms.TextBox
		Me.Label16 = New System.Windows.Forms.Label
		Me._txtSizeNames_1 = New System.Windows.Forms.TextBox
		Me._txtSizeFieldNo_1 = New System.Windows.Forms.TextBox
		Me.Label13 = New System.Windows.Forms.Label
		Me._txtAttributeFieldNo_1 = New System.Windows.Forms.TextBox
		Me.Label14 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me._txtNameValSep_1 = New System.Windows.Forms.TextBox
		Me._chkPutInAttributeName_1 = New System.Windows.Forms.CheckBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me._cboOptionNameSeparator_1 = New System.Windows.Forms.ComboBox
		Me.Label8 = New System.Windows.Forms.Label
		Me._cboOptionsSeparator_1 = New System.Windows.Forms.ComboBox
		Me._txtOptionRemoveChars_1 = New System.Windows.Forms.TextBox
		Me._txtS_1 = New System.Windows.Forms.TextBox
		Me._Frame1_1 = New System.Windows.Forms.GroupBox
		Me._lbl_11 = New System.Windows.Forms.Label
		Me._lbl_10 = New System.Windows.Forms.Label
		Me._Frame2_1 = New System.Windows.Forms.GroupBox
		Me._txtRowDLM_1 = New System.Windows.Forms.TextBox
		Me._lbl_12 = New System.Windows.Forms.Label
		Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage
		Me._fraBase_2 = New System.Windows.Forms.GroupBox
		Me._pnlUploadMultiStore_2 = New System.Windows.Forms.Panel
		Me._grpUploadMultiStore_2 = New System.Windows.Forms.GroupBox
		Me._grpUploadMultiStore620_2 = New System.Windows.Forms.GroupBox
		Me._chkUploadMultiStoreExclude7_2 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude14_2 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude19_2 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude9_2 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude13_2 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude8_2 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude18_2 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude12_2 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude6_2 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude17_2 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude11_2 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude5_2 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude16_2 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude10_2 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude15_2 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclQOH_2 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude4_2 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude3_2 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude2_2 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude1_2 = New System.Windows.Forms.CheckBox
		Me.Label120 = New System.Windows.Forms.Label
		Me._chkUploadMultiStoreExclude0_2 = New System.Windows.Forms.CheckBox
		Me.GroupBox2 = New System.Windows.Forms.GroupBox
		Me.Label96 = New System.Windows.Forms.Label
		Me._txtAttrNames_2 = New System.Windows.Forms.TextBox
		Me.Label25 = New System.Windows.Forms.Label
		Me._txtSizeNames_2 = New System.Windows.Forms.TextBox
		Me._txtSizeFieldNo_2 = New System.Windows.Forms.TextBox
		Me.Label26 = New System.Windows.Forms.Label
		Me._txtAttributeFieldNo_2 = New System.Windows.Forms.TextBox
		Me.Label27 = New System.Windows.Forms.Label
		Me.Label28 = New System.Windows.Forms.Label
		Me._txtNameValSep_2 = New System.Windows.Forms.TextBox
		Me._chkPutInAttributeName_2 = New System.Windows.Forms.CheckBox
		Me.Label29 = New System.Windows.Forms.Label
		Me.Label30 = New System.Windows.Forms.Label
		Me.Label31 = New System.Windows.Forms.Label
		Me._cboOptionNameSeparator_2 = New System.Windows.Forms.ComboBox
		Me.Label32 = New System.Windows.Forms.Label
		Me._cboOptionsSeparator_2 = New System.Windows.Forms.ComboBox
		Me._txtOptionRemoveChars_2 = New System.Windows.Forms.TextBox
		Me._fraStoreTime_2 = New System.Windows.Forms.GroupBox
		Me._chkStoreTimeIsGMT_2 = New System.Windows.Forms.CheckBox
		Me.Label19 = New System.Windows.Forms.Label
		Me._txtStatusNotDone_2 = New System.Windows.Forms.TextBox
		Me._txtStatusDone_2 = New System.Windows.Forms.TextBox
		Me._lstOptsStore_2 = New System.Windows.Forms.CheckedListBox
		Me._txtS_2 = New System.Windows.Forms.TextBox
		Me._Frame1_2 = New System.Windows.Forms.GroupBox
		Me._lbl_21 = New System.Windows.Forms.Label
		Me._lbl_20 = New System.Windows.Forms.Label
		Me._Frame2_2 = New System.Windows.Forms.GroupBox
		Me._txtRowDLM_2 = New System.Windows.Forms.TextBox
		Me._lbl_22 = New System.Windows.Forms.Label
		Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage
		Me._fraBase_3 = New System.Windows.Forms.GroupBox
		Me._pnlUploadMultiStore_3 = New System.Windows.Forms.Panel
		Me._grpUploadMultiStore_3 = New System.Windows.Forms.GroupBox
		Me._grpUploadMultiStore620_3 = New System.Windows.Forms.GroupBox
		Me._chkUploadMultiStoreExclude7_3 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude14_3 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude19_3 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude9_3 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude13_3 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude8_3 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude18_3 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude12_3 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude6_3 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude17_3 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude11_3 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude5_3 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude16_3 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude10_3 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude15_3 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclQOH_3 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude4_3 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude3_3 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude2_3 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude1_3 = New System.Windows.Forms.CheckBox
		Me.Label121 = New System.Windows.Forms.Label
		Me._chkUploadMultiStoreExclude0_3 = New System.Windows.Forms.CheckBox
		Me._lstOptsStore_3 = New System.Windows.Forms.CheckedListBox
		Me._fraStoreTime_3 = New System.Windows.Forms.GroupBox
		Me._chkStoreTimeIsGMT_3 = New System.Windows.Forms.CheckBox
		Me.GroupBox3 = New System.Windows.Forms.GroupBox
		Me.Label97 = New System.Windows.Forms.Label
		Me._txtAttrNames_3 = New System.Windows.Forms.TextBox
		Me.Label33 = New System.Windows.Forms.Label
		Me._txtSizeNames_3 = New System.Windows.Forms.TextBox
		Me._txtSizeFieldNo_3 = New System.Windows.Forms.TextBox
		Me.Label34 = New System.Windows.Forms.Label
		Me._txtAttributeFieldNo_3 = New System.Windows.Forms.TextBox
		Me.Label35 = New System.Windows.Forms.Label
		Me.Label36 = New System.Windows.Forms.Label
		Me._txtNameValSep_3 = New System.Windows.Forms.TextBox
		Me.CheckBox2 = New System.Windows.Forms.CheckBox
		Me.Label37 = New System.Windows.Forms.Label
		Me.Label38 = New System.Windows.Forms.Label
		Me.Label39 = New System.Windows.Forms.Label
		Me._cboOptionNameSeparator_3 = New System.Windows.Forms.ComboBox
		Me.Label40 = New System.Windows.Forms.Label
		Me._cboOptionsSeparator_3 = New System.Windows.Forms.ComboBox
		Me._txtOptionRemoveChars_3 = New System.Windows.Forms.TextBox
		Me.Label20 = New System.Windows.Forms.Label
		Me._txtStatusNotDone_3 = New System.Windows.Forms.TextBox
		Me._txtStatusDone_3 = New System.Windows.Forms.TextBox
		Me._txtS_3 = New System.Windows.Forms.TextBox
		Me._Frame1_3 = New System.Windows.Forms.GroupBox
		Me._lbl_73 = New System.Windows.Forms.Label
		Me._lbl_72 = New System.Windows.Forms.Label
		Me._Frame2_3 = New System.Windows.Forms.GroupBox
		Me._txtRowDLM_3 = New System.Windows.Forms.TextBox
		Me._lbl_74 = New System.Windows.Forms.Label
		Me._SSTab1_TabPage4 = New System.Windows.Forms.TabPage
		Me._fraBase_4 = New System.Windows.Forms.GroupBox
		Me._pnlUploadMultiStore_4 = New System.Windows.Forms.Panel
		Me._grpUploadMultiStore_4 = New System.Windows.Forms.GroupBox
		Me._grpUploadMultiStore620_4 = New System.Windows.Forms.GroupBox
		Me._chkUploadMultiStoreExclude7_4 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude14_4 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude19_4 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude9_4 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude13_4 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude8_4 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude18_4 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude12_4 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude6_4 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude17_4 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude11_4 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude5_4 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude16_4 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude10_4 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude15_4 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclQOH_4 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude4_4 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude3_4 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude2_4 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude1_4 = New System.Windows.Forms.CheckBox
		Me.Label122 = New System.Windows.Forms.Label
		Me._chkUploadMultiStoreExclude0_4 = New System.Windows.Forms.CheckBox
		Me._lstOptsStore_4 = New System.Windows.Forms.CheckedListBox
		Me._fraStoreTime_4 = New System.Windows.Forms.GroupBox
		Me._chkStoreTimeIsGMT_4 = New System.Windows.Forms.CheckBox
		Me.GroupBox5 = New System.Windows.Forms.GroupBox
		Me.Label98 = New System.Windows.Forms.Label
		Me._txtAttrNames_4 = New System.Windows.Forms.TextBox
		Me.Label42 = New System.Windows.Forms.Label
		Me._txtSizeNames_4 = New System.Windows.Forms.TextBox
		Me._txtSizeFieldNo_4 = New System.Windows.Forms.TextBox
		Me.Label43 = New System.Windows.Forms.Label
		Me._txtAttributeFieldNo_4 = New System.Windows.Forms.TextBox
		Me.Label44 = New System.Windows.Forms.Label
		Me.Label45 = New System.Windows.Forms.Label
		Me._txtNameValSep_4 = New System.Windows.Forms.TextBox
		Me.CheckBox4 = New System.Windows.Forms.CheckBox
		Me.Label46 = New System.Windows.Forms.Label
		Me.Label47 = New System.Windows.Forms.Label
		Me.Label48 = New System.Windows.Forms.Label
		Me._cboOptionNameSeparator_4 = New System.Windows.Forms.ComboBox
		Me.Label49 = New System.Windows.Forms.Label
		Me._cboOptionsSeparator_4 = New System.Windows.Forms.ComboBox
		Me._txtOptionRemoveChars_4 = New System.Windows.Forms.TextBox
		Me.Label21 = New System.Windows.Forms.Label
		Me._txtStatusNotDone_4 = New System.Windows.Forms.TextBox
		Me._txtStatusDone_4 = New System.Windows.Forms.TextBox
		Me._txtS_4 = New System.Windows.Forms.TextBox
		Me._Frame1_4 = New System.Windows.Forms.GroupBox
		Me._lbl_83 = New System.Windows.Forms.Label
		Me._lbl_82 = New System.Windows.Forms.Label
		Me._Frame2_4 = New System.Windows.Forms.GroupBox
		Me._txtRowDLM_4 = New System.Windows.Forms.TextBox
		Me._lbl_84 = New System.Windows.Forms.Label
		Me._SSTab1_TabPage5 = New System.Windows.Forms.TabPage
		Me._fraBase_5 = New System.Windows.Forms.GroupBox
		Me._pnlUploadMultiStore_5 = New System.Windows.Forms.Panel
		Me._grpUploadMultiStore_5 = New System.Windows.Forms.GroupBox
		Me._grpUploadMultiStore620_5 = New System.Windows.Forms.GroupBox
		Me._chkUploadMultiStoreExclude7_5 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude14_5 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude19_5 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude9_5 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude13_5 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude8_5 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude18_5 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude12_5 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude6_5 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude17_5 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude11_5 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude5_5 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude16_5 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude10_5 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude15_5 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclQOH_5 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude4_5 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude3_5 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude2_5 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude1_5 = New System.Windows.Forms.CheckBox
		Me.Label123 = New System.Windows.Forms.Label
		Me._chkUploadMultiStoreExclude0_5 = New System.Windows.Forms.CheckBox
		Me.Label60 = New System.Windows.Forms.Label
		Me._txtStatusNotDone_5 = New System.Windows.Forms.TextBox
		Me._txtStatusDone_5 = New System.Windows.Forms.TextBox
		Me.GroupBox6 = New System.Windows.Forms.GroupBox
		Me.CheckBox3 = New System.Windows.Forms.CheckBox
		Me.GroupBox4 = New System.Windows.Forms.GroupBox
		Me.Label99 = New System.Windows.Forms.Label
		Me._txtAttrNames_5 = New System.Windows.Forms.TextBox
		Me.Label51 = New System.Windows.Forms.Label
		Me._txtSizeNames_5 = New System.Windows.Forms.TextBox
		Me._txtSizeFieldNo_5 = New System.Windows.Forms.TextBox
		Me.Label52 = New System.Windows.Forms.Label
		Me._txtAttributeFieldNo_5 = New System.Windows.Forms.TextBox
		Me.Label53 = New System.Windows.Forms.Label
		Me.Label54 = New System.Windows.Forms.Label
		Me._txtNameValSep_5 = New System.Windows.Forms.TextBox
		Me._chkPutInAttributeName_5 = New System.Windows.Forms.CheckBox
		Me.Label55 = New System.Windows.Forms.Label
		Me.Label56 = New System.Windows.Forms.Label
		Me.Label57 = New System.Windows.Forms.Label
		Me.Label58 = New System.Windows.Forms.Label
		Me._txtOptionRemoveChars_5 = New System.Windows.Forms.TextBox
		Me._lstOptsStore_5 = New System.Windows.Forms.CheckedListBox
		Me._txtS_5 = New System.Windows.Forms.TextBox
		Me._Frame1_5 = New System.Windows.Forms.GroupBox
		Me._lbl_94 = New System.Windows.Forms.Label
		Me._lbl_93 = New System.Windows.Forms.Label
		Me._Frame2_5 = New System.Windows.Forms.GroupBox
		Me._txtRowDLM_5 = New System.Windows.Forms.TextBox
		Me._lbl_95 = New System.Windows.Forms.Label
		Me._SSTab1_TabPage6 = New System.Windows.Forms.TabPage
		Me._fraBase_6 = New System.Windows.Forms.GroupBox
		Me._pnlUploadMultiStore_6 = New System.Windows.Forms.Panel
		Me._grpUploadMultiStore_6 = New System.Windows.Forms.GroupBox
		Me._grpUploadMultiStore620_6 = New System.Windows.Forms.GroupBox
		Me._chkUploadMultiStoreExclude7_6 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude14_6 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude19_6 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude9_6 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude13_6 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude8_6 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude18_6 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude12_6 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude6_6 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude17_6 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude11_6 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude5_6 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude16_6 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude10_6 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude15_6 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclQOH_6 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude4_6 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude3_6 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude2_6 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude1_6 = New System.Windows.Forms.CheckBox
		Me.Label124 = New System.Windows.Forms.Label
		Me._chkUploadMultiStoreExclude0_6 = New System.Windows.Forms.CheckBox
		Me.Label61 = New System.Windows.Forms.Label
		Me._txtStatusNotDone_6 = New System.Windows.Forms.TextBox
		Me._txtStatusDone_6 = New System.Windows.Forms.TextBox
		Me.GroupBox7 = New System.Windows.Forms.GroupBox
		Me._chkStoreTimeIsGMT_6 = New System.Windows.Forms.CheckBox
		Me.GroupBox8 = New System.Windows.Forms.GroupBox
		Me.Label100 = New System.Windows.Forms.Label
		Me._txtAttrNames_6 = New System.Windows.Forms.TextBox
		Me.Label63 = New System.Windows.Forms.Label
		Me._txtSizeNames_6 = New System.Windows.Forms.TextBox
		Me._txtSizeFieldNo_6 = New System.Windows.Forms.TextBox
		Me.Label64 = New System.Windows.Forms.Label
		Me._txtAttributeFieldNo_6 = New System.Windows.Forms.TextBox
		Me.Label65 = New System.Windows.Forms.Label
		Me.Label66 = New System.Windows.Forms.Label
		Me._txtNameValSep_6 = New System.Windows.Forms.TextBox
		Me._chkPutInAttributeName_6 = New System.Windows.Forms.CheckBox
		Me.Label67 = New System.Windows.Forms.Label
		Me.Label68 = New System.Windows.Forms.Label
		Me.Label69 = New System.Windows.Forms.Label
		Me.Label70 = New System.Windows.Forms.Label
		Me._txtOptionRemoveChars_6 = New System.Windows.Forms.TextBox
		Me._txtRowDLM_6 = New System.Windows.Forms.TextBox
		Me.Label73 = New System.Windows.Forms.Label
		Me._lstOptsStore_6 = New System.Windows.Forms.CheckedListBox
		Me._Frame2_6 = New System.Windows.Forms.GroupBox
		Me._optDiscAreAmts_6 = New System.Windows.Forms.RadioButton
		Me._Frame1_6 = New System.Windows.Forms.GroupBox
		Me._lbl_26 = New System.Windows.Forms.Label
		Me._lbl_25 = New System.Windows.Forms.Label
		Me._txtS_6 = New System.Windows.Forms.TextBox
		Me._SSTab1_TabPage7 = New System.Windows.Forms.TabPage
		Me._fraBase_7 = New System.Windows.Forms.GroupBox
		Me._pnlUploadMultiStore_7 = New System.Windows.Forms.Panel
		Me._grpUploadMultiStore_7 = New System.Windows.Forms.GroupBox
		Me._grpUploadMultiStore620_7 = New System.Windows.Forms.GroupBox
		Me._chkUploadMultiStoreExclude7_7 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude14_7 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude19_7 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude9_7 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude13_7 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude8_7 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude18_7 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude12_7 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude6_7 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude17_7 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude11_7 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude5_7 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude16_7 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude10_7 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude15_7 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclQOH_7 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude4_7 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude3_7 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude2_7 = New System.Windows.Forms.CheckBox
		Me._chkUploadMultiStoreExclude1_7 = New System.Windows.Forms.CheckBox
		Me.Label125 = New System.Windows.Forms.Label
		Me._chkUploadMultiStoreExclude0_7 = New System.Windows.Forms.CheckBox
		Me._lstOptsStore_7 = New System.Windows.Forms.CheckedListBox
		Me.GroupBox12 = New System.Windows.Forms.GroupBox
		Me._chkStoreTimeIsGMT_7 = New System.Windows.Forms.CheckBox
		Me.Label72 = New System.Windows.Forms.Label
		Me._txtStatusNotDone_7 = New System.Windows.Forms.TextBox
		Me._txtStatusDone_7 = New System.Windows.Forms.TextBox
		Me.GroupBox13 = New System.Windows.Forms.GroupBox
		Me.Label101 = New System.Windows.Forms.Label
		Me._txtAttrNames_7 = New System.Windows.Forms.TextBox
		Me.Label74 = New System.Windows.Forms.Label
		Me._txtSizeNames_7 = New System.Windows.Forms.TextBox
		Me._txtSizeFieldNo_7 = New System.Windows.Forms.TextBox
		Me.Label75 = New System.Windows.Forms.Label
		Me._txtAttributeFieldNo_7 = New System.Windows.Forms.TextBox
		Me.Label76 = New System.Windows.Forms.Label
		Me.Label77 = New System.Windows.Forms.Label
		Me._txtNameValSep_7 = New System.Windows.Forms.TextBox
		Me._chkPutInAttributeName_7 = New System.Windows.Forms.CheckBox
		Me.Label78 = New System.Windows.Forms.Label
		Me.Label79 = New System.Windows.Forms.Label
		Me.Label80 = New System.Windows.Forms.Label
		Me.Label81 = New System.Windows.Forms.Label
		Me._txtOptionRemoveChars_7 = New System.Windows.Forms.TextBox
		Me._txtRowDLM_7 = New System.Windows.Forms.TextBox
		Me.Label82 = New System.Windows.Forms.Label
		Me._Frame2_7 = New System.Windows.Forms.GroupBox
		Me._optDiscAreAmts_7 = New System.Windows.Forms.RadioButton
		Me._Frame1_7 = New System.Windows.Forms.GroupBox
		Me._lbl_30 = New System.Windows.Forms.Label
		Me._lbl_29 = New System.Windows.Forms.Label
		Me._txtS_7 = New System.Windows.Forms.TextBox
		Me._SSTab1_TabPage8 = New System.Windows.Forms.TabPage
		Me._fraBase_8 = New System.Windows.Forms.GroupBox
		Me._lstOptsStore_8 = New System.Windows.Forms.CheckedListBox
		Me.GroupBox17 = New System.Windows.Forms.GroupBox
		Me._chkStoreTimeIsGMT_8 = New System.Windows.Forms.CheckBox
		Me.Label84 = New System.Windows.Forms.Label
		Me._txtStatusNotDone_8 = New System.Windows.Forms.TextBox
		Me._txtStatusDone_8 = New System.Windows.Forms.TextBox
		Me.GroupBox18 = New System.Windows.Forms.GroupBox
		Me.Label102 = New System.Windows.Forms.Label
		Me._txtAttrNames_8 = New System.Windows.Forms.TextBox
		Me.Label85 = New System.Windows.Forms.Label
		Me._txtSizeNames_8 = New System.Windows.Forms.TextBox
		Me._txtSizeFieldNo_8 = New System.Windows.Forms.TextBox
		Me.Label86 = New System.Windows.Forms.Label
		Me._txtAttributeFieldNo_8 = New System.Windows.Forms.TextBox
		Me.Label87 = New System.Windows.Forms.Label
		Me.Label88 = New System.Windows.Forms.Label
		Me._txtNameValSep_8 = New System.Windows.Forms.TextBox
		Me._chkPutInAttributeName_8 = New System.Windows.Forms.CheckBox
		Me.Label89 = New System.Windows.Forms.Label
		Me.Label90 = New System.Windows.Forms.Label
		Me.Label91 = New System.Windows.Forms.Label
		Me.Label92 = New System.Windows.Forms.Label
		Me._txtOptionRemoveChars_8 = New System.Windows.Forms.TextBox
		Me._txtRowDLM_8 = New System.Windows.Forms.TextBox
		Me.Label93 = New System.Windows.Forms.Label
		Me._Frame2_8 = New System.Windows.Forms.GroupBox
		Me._optDiscAreAmts_8 = New System.Windows.Forms.RadioButton
		Me._Frame1_8 = New System.Windows.Forms.GroupBox
		Me._lbl_34 = New System.Windows.Forms.Label
		Me._lbl_33 = New System.Windows.Forms.Label
		Me._txtS_8 = New System.Windows.Forms.TextBox
		Me._SSTab1_TabPage9 = New System.Windows.Forms.TabPage
		Me._fraBase_9 = New System.Windows.Forms.GroupBox
		Me._lstOptsStore_9 = New System.Windows.Forms.CheckedListBox
		Me._Frame2_9 = New System.Windows.Forms.GroupBox
		Me._optDiscAreAmts_9 = New System.Windows.Forms.RadioButton
		Me._Frame1_9 = New System.Windows.Forms.GroupBox
		Me._lbl_38 = New System.Windows.Forms.Label
		Me._lbl_37 = New System.Windows.Forms.Label
		Me._txtS_9 = New System.Windows.Forms.TextBox
		Me._SSTab1_TabPage10 = New System.Windows.Forms.TabPage
		Me._fraBase_10 = New System.Windows.Forms.GroupBox
		Me._Frame2_10 = New System.Windows.Forms.GroupBox
		Me._optDiscAreAmts_10 = New System.Windows.Forms.RadioButton
		Me._Frame1_10 = New System.Windows.Forms.GroupBox
		Me._lbl_43 = New System.Windows.Forms.Label
		Me._lbl_41 = New System.Windows.Forms.Label
		Me._txtS_10 = New System.Windows.Forms.TextBox
		Me._SSTab1_TabPage11 = New System.Windows.Forms.TabPage
		Me._fraBase_11 = New System.Windows.Forms.GroupBox
		Me._Frame2_11 = New System.Windows.Forms.GroupBox
		Me._optDiscAreAmts_11 = New System.Windows.Forms.RadioButton
		Me._Frame1_11 = New System.Windows.Forms.GroupBox
		Me._lbl_47 = New System.Windows.Forms.Label
		Me._lbl_46 = New System.Windows.Forms.Label
		Me._txtS_11 = New System.Windows.Forms.TextBox
		Me._SSTab1_TabPage12 = New System.Windows.Forms.TabPage
		Me._fraBase_12 = New System.Windows.Forms.GroupBox
		Me._txtS_12 = New System.Windows.Forms.TextBox
		Me._Frame1_12 = New System.Windows.Forms.GroupBox
		Me._lbl_51 = New System.Windows.Forms.Label
		Me._lbl_50 = New System.Windows.Forms.Label
		Me._Frame2_12 = New System.Windows.Forms.GroupBox
		Me._optDiscAreAmts_12 = New System.Windows.Forms.RadioButton
		Me._SSTab1_TabPage13 = New System.Windows.Forms.TabPage
		Me._fraBase_13 = New System.Windows.Forms.GroupBox
		Me._txtS_13 = New System.Windows.Forms.TextBox
		Me._Frame1_13 = New System.Windows.Forms.GroupBox
		Me._lbl_55 = New System.Windows.Forms.Label
		Me._lbl_54 = New System.Windows.Forms.Label
		Me._Frame2_13 = New System.Windows.Forms.GroupBox
		Me._optDiscAreAmts_13 = New System.Windows.Forms.RadioButton
		Me._SSTab1_TabPage14 = New System.Windows.Forms.TabPage
		Me._fraBase_14 = New System.Windows.Forms.GroupBox
		Me._txtS_14 = New System.Windows.Forms.TextBox
		Me._Frame1_14 = New System.Windows.Forms.GroupBox
		Me._lbl_59 = New System.Windows.Forms.Label
		Me._lbl_58 = New System.Windows.Forms.Label
		Me._Frame2_14 = New System.Windows.Forms.GroupBox
		Me._optDiscAreAmts_14 = New System.Windows.Forms.RadioButton
		Me.lblMsg = New System.Windows.Forms.Label
		Me.lblCopyRight = New System.Windows.Forms.Label
		Me._fraOT_0.SuspendLayout()
		Me._fraOTClasses2_1.SuspendLayout()
		Me._fraOTClasses1_0.SuspendLayout()
		Me._fraOT_1.SuspendLayout()
		Me._fraOTClasses1_1.SuspendLayout()
		Me._fraOTClasses2_0.SuspendLayout()
		Me._fraOT_2.SuspendLayout()
		Me._fraOTClasses1_2.SuspendLayout()
		Me._fraOTClasses2_2.SuspendLayout()
		Me._fraOT_3.SuspendLayout()
		Me._fraOTClasses1_3.SuspendLayout()
		Me._fraOTClasses2_3.SuspendLayout()
		Me._fraOT_4.SuspendLayout()
		Me._fraOTClasses1_4.SuspendLayout()
		Me._fraOTClasses2_4.SuspendLayout()
		Me._fraOT_5.SuspendLayout()
		Me._fraOTClasses1_5.SuspendLayout()
		Me._fraOTClasses2_5.SuspendLayout()
		Me.GroupBox9.SuspendLayout()
		Me.GroupBox10.SuspendLayout()
		Me.GroupBox11.SuspendLayout()
		Me.GroupBox14.SuspendLayout()
		Me.GroupBox15.SuspendLayout()
		Me.GroupBox16.SuspendLayout()
		Me.GroupBox19.SuspendLayout()
		Me.GroupBox20.SuspendLayout()
		Me.GroupBox21.SuspendLayout()
		Me.SSTab1.SuspendLayout()
		Me._SSTab1_TabPage0.SuspendLayout()
		Me._fraBase_0.SuspendLayout()
		Me._pnlUploadMultiStore_0.SuspendLayout()
		Me._grpUploadMultiStore_0.SuspendLayout()
		Me._grpUploadMultiStore620_0.SuspendLayout()
		Me._fraStoreTime_0.SuspendLayout()
		Me.grpOptions.SuspendLayout()
		Me._Frame2_0.SuspendLayout()
		Me._Frame1_0.SuspendLayout()
		Me._SSTab1_TabPage1.SuspendLayout()
		Me._fraBase_1.SuspendLayout()
		Me._pnlUploadMultiStore_1.SuspendLayout()
		Me._grpUploadMultiStore_1.SuspendLayout()
		Me._grpUploadMultiStore620_1.SuspendLayout()
		Me._fraStoreTime_1.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me._Frame1_1.SuspendLayout()
		Me._Frame2_1.SuspendLayout()
		Me._SSTab1_TabPage2.SuspendLayout()
		Me._fraBase_2.SuspendLayout()
		Me._pnlUploadMultiStore_2.SuspendLayout()
		Me._grpUploadMultiStore_2.SuspendLayout()
		Me._grpUploadMultiStore620_2.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me._fraStoreTime_2.SuspendLayout()
		Me._Frame1_2.SuspendLayout()
		Me._Frame2_2.SuspendLayout()
		Me._SSTab1_TabPage3.SuspendLayout()
		Me._fraBase_3.SuspendLayout()
		Me._pnlUploadMultiStore_3.SuspendLayout()
		Me._grpUploadMultiStore_3.SuspendLayout()
		Me._grpUploadMultiStore620_3.SuspendLayout()
		Me._fraStoreTime_3.SuspendLayout()
		Me.GroupBox3.SuspendLayout()
		Me._Frame1_3.SuspendLayout()
		Me._Frame2_3.SuspendLayout()
		Me._SSTab1_TabPage4.SuspendLayout()
		Me._fraBase_4.SuspendLayout()
		Me._pnlUploadMultiStore_4.SuspendLayout()
		Me._grpUploadMultiStore_4.SuspendLayout()
		Me._grpUploadMultiStore620_4.SuspendLayout()
		Me._fraStoreTime_4.SuspendLayout()
		Me.GroupBox5.SuspendLayout()
		Me._Frame1_4.SuspendLayout()
		Me._Frame2_4.SuspendLayout()
		Me._SSTab1_TabPage5.SuspendLayout()
		Me._fraBase_5.SuspendLayout()
		Me._pnlUploadMultiStore_5.SuspendLayout()
		Me._grpUploadMultiStore_5.SuspendLayout()
		Me._grpUploadMultiStore620_5.SuspendLayout()
		Me.GroupBox6.SuspendLayout()
		Me.GroupBox4.SuspendLayout()
		Me._Frame1_5.SuspendLayout()
		Me._Frame2_5.SuspendLayout()
		Me._SSTab1_TabPage6.SuspendLayout()
		Me._fraBase_6.SuspendLayout()
		Me._pnlUploadMultiStore_6.SuspendLayout()
		Me._grpUploadMultiStore_6.SuspendLayout()
		Me._grpUploadMultiStore620_6.SuspendLayout()
		Me.GroupBox7.SuspendLayout()
		Me.GroupBox8.SuspendLayout()
		Me._Frame2_6.SuspendLayout()
		Me.InitializeComponentPart2()
		Me.InitializeComponentPart3()
		Me.InitializeComponentPart4()
		Me.InitializeComponentPart5()
		Me.InitializeComponentPart6()
		Me.InitializeComponentPart7()
		Me.InitializeComponentPart8()
		Me.InitializeComponentPart9()
		Me.InitializeComponentPart10()
		Me.InitializeComponentPart11()
		Me.InitializeComponentPart12()
		Me.InitializeComponentPart13()
	End Sub
#End Region 

End Class
