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
	' The part of InitializeComponent between Part5 and Part7: the cart payment and discount items of
	' the interfaces 5 to 8, the form's buttons, the tab control and the first interface's tab.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
		'
		'_txtCartPaymentItem_4
		'
		Me._txtCartPaymentItem_4.Size = New System.Drawing.Size(131, 20)
		Me._txtCartPaymentItem_4.TabIndex = 339
		Me._txtCartPaymentItem_4.Tag = "txtCartPaymentItem"
		'
		'_txtCartDiscountItem_4
		'
		Me._txtCartDiscountItem_4.AcceptsReturn = True
		Me._txtCartDiscountItem_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtCartDiscountItem_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCartDiscountItem_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCartDiscountItem_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCartDiscountItem_4.Location = New System.Drawing.Point(8, 135)
		Me._txtCartDiscountItem_4.MaxLength = 0
		Me._txtCartDiscountItem_4.Name = "_txtCartDiscountItem_4"
		Me._txtCartDiscountItem_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCartDiscountItem_4.Size = New System.Drawing.Size(132, 20)
		Me._txtCartDiscountItem_4.TabIndex = 338
		Me._txtCartDiscountItem_4.Tag = "txtCartDiscountItem"
		'
		'Label112
		'
		Me.Label112.AutoSize = True
		Me.Label112.BackColor = System.Drawing.SystemColors.Control
		Me.Label112.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label112.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label112.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label112.Location = New System.Drawing.Point(5, 175)
		Me.Label112.Name = "Label112"
		Me.Label112.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label112.Size = New System.Drawing.Size(48, 14)
		Me.Label112.TabIndex = 371
		Me.Label112.Text = "Payment"
		'
		'Label113
		'
		Me.Label113.AutoSize = True
		Me.Label113.BackColor = System.Drawing.SystemColors.Control
		Me.Label113.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label113.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label113.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label113.Location = New System.Drawing.Point(8, 119)
		Me.Label113.Name = "Label113"
		Me.Label113.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label113.Size = New System.Drawing.Size(49, 14)
		Me.Label113.TabIndex = 370
		Me.Label113.Text = "Discount"
		'
		'_txtCartPaymentItem_5
		'
		Me._txtCartPaymentItem_5.AcceptsReturn = True
		Me._txtCartPaymentItem_5.BackColor = System.Drawing.SystemColors.Window
		Me._txtCartPaymentItem_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCartPaymentItem_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCartPaymentItem_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCartPaymentItem_5.Location = New System.Drawing.Point(6, 191)
		Me._txtCartPaymentItem_5.MaxLength = 0
		Me._txtCartPaymentItem_5.Name = "_txtCartPaymentItem_5"
		Me._txtCartPaymentItem_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCartPaymentItem_5.Size = New System.Drawing.Size(131, 20)
		Me._txtCartPaymentItem_5.TabIndex = 369
		Me._txtCartPaymentItem_5.Tag = "txtCartPaymentItem"
		'
		'_txtCartDiscountItem_5
		'
		Me._txtCartDiscountItem_5.AcceptsReturn = True
		Me._txtCartDiscountItem_5.BackColor = System.Drawing.SystemColors.Window
		Me._txtCartDiscountItem_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCartDiscountItem_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCartDiscountItem_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCartDiscountItem_5.Location = New System.Drawing.Point(8, 135)
		Me._txtCartDiscountItem_5.MaxLength = 0
		Me._txtCartDiscountItem_5.Name = "_txtCartDiscountItem_5"
		Me._txtCartDiscountItem_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCartDiscountItem_5.Size = New System.Drawing.Size(132, 20)
		Me._txtCartDiscountItem_5.TabIndex = 368
		Me._txtCartDiscountItem_5.Tag = "txtCartDiscountItem"
		'
		'Label114
		'
		Me.Label114.AutoSize = True
		Me.Label114.BackColor = System.Drawing.SystemColors.Control
		Me.Label114.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label114.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label114.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label114.Location = New System.Drawing.Point(5, 175)
		Me.Label114.Name = "Label114"
		Me.Label114.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label114.Size = New System.Drawing.Size(48, 14)
		Me.Label114.TabIndex = 43
		Me.Label114.Text = "Payment"
		'
		'Label115
		'
		Me.Label115.AutoSize = True
		Me.Label115.BackColor = System.Drawing.SystemColors.Control
		Me.Label115.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label115.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label115.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label115.Location = New System.Drawing.Point(8, 119)
		Me.Label115.Name = "Label115"
		Me.Label115.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label115.Size = New System.Drawing.Size(49, 14)
		Me.Label115.TabIndex = 42
		Me.Label115.Text = "Discount"
		'
		'_txtCartPaymentItem_6
		'
		Me._txtCartPaymentItem_6.AcceptsReturn = True
		Me._txtCartPaymentItem_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtCartPaymentItem_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCartPaymentItem_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCartPaymentItem_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCartPaymentItem_6.Location = New System.Drawing.Point(6, 191)
		Me._txtCartPaymentItem_6.MaxLength = 0
		Me._txtCartPaymentItem_6.Name = "_txtCartPaymentItem_6"
		Me._txtCartPaymentItem_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCartPaymentItem_6.Size = New System.Drawing.Size(131, 20)
		Me._txtCartPaymentItem_6.TabIndex = 41
		Me._txtCartPaymentItem_6.Tag = "txtCartPaymentItem"
		'
		'_txtCartDiscountItem_6
		'
		Me._txtCartDiscountItem_6.AcceptsReturn = True
		Me._txtCartDiscountItem_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtCartDiscountItem_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCartDiscountItem_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCartDiscountItem_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCartDiscountItem_6.Location = New System.Drawing.Point(8, 135)
		Me._txtCartDiscountItem_6.MaxLength = 0
		Me._txtCartDiscountItem_6.Name = "_txtCartDiscountItem_6"
		Me._txtCartDiscountItem_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCartDiscountItem_6.Size = New System.Drawing.Size(132, 20)
		Me._txtCartDiscountItem_6.TabIndex = 40
		Me._txtCartDiscountItem_6.Tag = "txtCartDiscountItem"
		'
		'Label116
		'
		Me.Label116.AutoSize = True
		Me.Label116.BackColor = System.Drawing.SystemColors.Control
		Me.Label116.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label116.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label116.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label116.Location = New System.Drawing.Point(5, 175)
		Me.Label116.Name = "Label116"
		Me.Label116.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label116.Size = New System.Drawing.Size(48, 14)
		Me.Label116.TabIndex = 62
		Me.Label116.Text = "Payment"
		'
		'Label117
		'
		Me.Label117.AutoSize = True
		Me.Label117.BackColor = System.Drawing.SystemColors.Control
		Me.Label117.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label117.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label117.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label117.Location = New System.Drawing.Point(8, 119)
		Me.Label117.Name = "Label117"
		Me.Label117.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label117.Size = New System.Drawing.Size(49, 14)
		Me.Label117.TabIndex = 61
		Me.Label117.Text = "Discount"
		'
		'_txtCartPaymentItem_7
		'
		Me._txtCartPaymentItem_7.AcceptsReturn = True
		Me._txtCartPaymentItem_7.BackColor = System.Drawing.SystemColors.Window
		Me._txtCartPaymentItem_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCartPaymentItem_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCartPaymentItem_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCartPaymentItem_7.Location = New System.Drawing.Point(6, 191)
		Me._txtCartPaymentItem_7.MaxLength = 0
		Me._txtCartPaymentItem_7.Name = "_txtCartPaymentItem_7"
		Me._txtCartPaymentItem_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCartPaymentItem_7.Size = New System.Drawing.Size(131, 20)
		Me._txtCartPaymentItem_7.TabIndex = 60
		Me._txtCartPaymentItem_7.Tag = "txtCartPaymentItem"
		'
		'_txtCartDiscountItem_7
		'
		Me._txtCartDiscountItem_7.AcceptsReturn = True
		Me._txtCartDiscountItem_7.BackColor = System.Drawing.SystemColors.Window
		Me._txtCartDiscountItem_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCartDiscountItem_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCartDiscountItem_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCartDiscountItem_7.Location = New System.Drawing.Point(8, 135)
		Me._txtCartDiscountItem_7.MaxLength = 0
		Me._txtCartDiscountItem_7.Name = "_txtCartDiscountItem_7"
		Me._txtCartDiscountItem_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCartDiscountItem_7.Size = New System.Drawing.Size(132, 20)
		Me._txtCartDiscountItem_7.TabIndex = 59
		Me._txtCartDiscountItem_7.Tag = "txtCartDiscountItem"
		'
		'cmdClose
		'
		Me.cmdClose.BackColor = System.Drawing.SystemColors.ControlLight
		Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdClose.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdClose.Location = New System.Drawing.Point(855, 12)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdClose.Size = New System.Drawing.Size(80, 50)
		Me.cmdClose.TabIndex = 20
		Me.cmdClose.Text = "Close (Save Settings)"
		Me.cmdClose.UseVisualStyleBackColor = False
		'
		'cmdReturn
		'
		Me.cmdReturn.BackColor = System.Drawing.SystemColors.ControlLight
		Me.cmdReturn.CausesValidation = False
		Me.cmdReturn.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdReturn.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdReturn.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdReturn.Location = New System.Drawing.Point(855, 68)
		Me.cmdReturn.Name = "cmdReturn"
		Me.cmdReturn.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdReturn.Size = New System.Drawing.Size(80, 50)
		Me.cmdReturn.TabIndex = 21
		Me.cmdReturn.Text = "Return (do not save the settings)"
		Me.cmdReturn.UseVisualStyleBackColor = False
		'
		'cmdSaveSettings
		'
		Me.cmdSaveSettings.BackColor = System.Drawing.SystemColors.ControlLight
		Me.cmdSaveSettings.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSaveSettings.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSaveSettings.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSaveSettings.Location = New System.Drawing.Point(855, 124)
		Me.cmdSaveSettings.Name = "cmdSaveSettings"
		Me.cmdSaveSettings.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSaveSettings.Size = New System.Drawing.Size(80, 50)
		Me.cmdSaveSettings.TabIndex = 22
		Me.cmdSaveSettings.Text = "Save Settings"
		Me.cmdSaveSettings.UseVisualStyleBackColor = False
		'
		'cmdAddlSettings
		'
		Me.cmdAddlSettings.BackColor = System.Drawing.SystemColors.ControlLight
		Me.cmdAddlSettings.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAddlSettings.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAddlSettings.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAddlSettings.Location = New System.Drawing.Point(855, 180)
		Me.cmdAddlSettings.Name = "cmdAddlSettings"
		Me.cmdAddlSettings.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAddlSettings.Size = New System.Drawing.Size(80, 50)
		Me.cmdAddlSettings.TabIndex = 23
		Me.cmdAddlSettings.Text = "Interface  Settings"
		Me.cmdAddlSettings.UseVisualStyleBackColor = False
		'
		'cmdCompanySettings
		'
		Me.cmdCompanySettings.BackColor = System.Drawing.SystemColors.ControlLight
		Me.cmdCompanySettings.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCompanySettings.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCompanySettings.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCompanySettings.Location = New System.Drawing.Point(855, 236)
		Me.cmdCompanySettings.Name = "cmdCompanySettings"
		Me.cmdCompanySettings.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCompanySettings.Size = New System.Drawing.Size(80, 50)
		Me.cmdCompanySettings.TabIndex = 24
		Me.cmdCompanySettings.Text = "Company Settings"
		Me.cmdCompanySettings.UseVisualStyleBackColor = False
		'
		'cmdQuit
		'
		Me.cmdQuit.BackColor = System.Drawing.SystemColors.ControlLight
		Me.cmdQuit.CausesValidation = False
		Me.cmdQuit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdQuit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdQuit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdQuit.Location = New System.Drawing.Point(855, 292)
		Me.cmdQuit.Name = "cmdQuit"
		Me.cmdQuit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdQuit.Size = New System.Drawing.Size(80, 50)
		Me.cmdQuit.TabIndex = 25
		Me.cmdQuit.Text = "Quit Program (no Save)"
		Me.cmdQuit.UseVisualStyleBackColor = False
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
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage8)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage9)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage10)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage11)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage12)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage13)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage14)
		Me.SSTab1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
		Me.SSTab1.Location = New System.Drawing.Point(8, 8)
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.SelectedIndex = 0
		Me.SSTab1.Size = New System.Drawing.Size(841, 590)
		Me.SSTab1.TabIndex = 2
		'
		'_SSTab1_TabPage0
		'
		Me._SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
		Me._SSTab1_TabPage0.Controls.Add(Me._fraBase_0)
		Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
		Me._SSTab1_TabPage0.Size = New System.Drawing.Size(833, 564)
		Me._SSTab1_TabPage0.TabIndex = 0
		Me._SSTab1_TabPage0.Text = "Interface  1"
		'
		'_fraBase_0
		'
		Me._fraBase_0.BackColor = System.Drawing.SystemColors.Control
		Me._fraBase_0.Controls.Add(Me._pnlUploadMultiStore_0)
		Me._fraBase_0.Controls.Add(Me._fraStoreTime_0)
		Me._fraBase_0.Controls.Add(Me.Label17)
		Me._fraBase_0.Controls.Add(Me._txtStatusNotDone_0)
		Me._fraBase_0.Controls.Add(Me._txtStatusDone_0)
		Me._fraBase_0.Controls.Add(Me._lstOptsStore_0)
		Me._fraBase_0.Controls.Add(Me.grpOptions)
		Me._fraBase_0.Controls.Add(Me._fraOT_0)
		Me._fraBase_0.Controls.Add(Me._txtS_0)
		Me._fraBase_0.Controls.Add(Me._Frame1_0)
		Me._fraBase_0.Controls.Add(Me._Frame2_0)
		Me._fraBase_0.Controls.Add(Me._txtRowDLM_0)
		Me._fraBase_0.Controls.Add(Me._lbl_90)
		Me._fraBase_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraBase_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraBase_0.Location = New System.Drawing.Point(3, 3)
		Me._fraBase_0.Name = "_fraBase_0"
		Me._fraBase_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraBase_0.Size = New System.Drawing.Size(827, 546)
		Me._fraBase_0.TabIndex = 212
		Me._fraBase_0.TabStop = False
		'
		'_pnlUploadMultiStore_0
		'
		Me._pnlUploadMultiStore_0.AutoScroll = True
		Me._pnlUploadMultiStore_0.Controls.Add(Me._grpUploadMultiStore_0)
		Me._pnlUploadMultiStore_0.Location = New System.Drawing.Point(393, 394)
		Me._pnlUploadMultiStore_0.Name = "_pnlUploadMultiStore_0"
		Me._pnlUploadMultiStore_0.Size = New System.Drawing.Size(411, 146)
		Me._pnlUploadMultiStore_0.TabIndex = 391
		Me._pnlUploadMultiStore_0.Visible = False
		'
		'_grpUploadMultiStore_0
		'
		Me._grpUploadMultiStore_0.Controls.Add(Me._grpUploadMultiStore620_0)
		Me._grpUploadMultiStore_0.Controls.Add(Me._chkUploadMultiStoreExclQOH_0)
		Me._grpUploadMultiStore_0.Controls.Add(Me._chkUploadMultiStoreExclude4_0)
		Me._grpUploadMultiStore_0.Controls.Add(Me._chkUploadMultiStoreExclude3_0)
		Me._grpUploadMultiStore_0.Controls.Add(Me._chkUploadMultiStoreExclude2_0)
		Me._grpUploadMultiStore_0.Controls.Add(Me._chkUploadMultiStoreExclude1_0)
		Me._grpUploadMultiStore_0.Controls.Add(Me.Label118)
		Me._grpUploadMultiStore_0.Controls.Add(Me._chkUploadMultiStoreExclude0_0)
		Me._grpUploadMultiStore_0.Location = New System.Drawing.Point(5, 4)
		Me._grpUploadMultiStore_0.Name = "_grpUploadMultiStore_0"
		Me._grpUploadMultiStore_0.Size = New System.Drawing.Size(403, 139)
		Me._grpUploadMultiStore_0.TabIndex = 22
		Me._grpUploadMultiStore_0.TabStop = False
		Me._grpUploadMultiStore_0.Text = "Multi-Store -Stores 1-5  Platinum Edition or Better"
		'
		'_grpUploadMultiStore620_0
		'
		Me._grpUploadMultiStore620_0.Controls.Add(Me._chkUploadMultiStoreExclude7_0)
		Me._grpUploadMultiStore620_0.Controls.Add(Me._chkUploadMultiStoreExclude14_0)
		Me._grpUploadMultiStore620_0.Controls.Add(Me._chkUploadMultiStoreExclude19_0)
		Me._grpUploadMultiStore620_0.Controls.Add(Me._chkUploadMultiStoreExclude9_0)
		Me._grpUploadMultiStore620_0.Controls.Add(Me._chkUploadMultiStoreExclude13_0)
		Me._grpUploadMultiStore620_0.Controls.Add(Me._chkUploadMultiStoreExclude8_0)
		Me._grpUploadMultiStore620_0.Controls.Add(Me._chkUploadMultiStoreExclude18_0)
		Me._grpUploadMultiStore620_0.Controls.Add(Me._chkUploadMultiStoreExclude12_0)
		Me._grpUploadMultiStore620_0.Controls.Add(Me._chkUploadMultiStoreExclude6_0)
		Me._grpUploadMultiStore620_0.Controls.Add(Me._chkUploadMultiStoreExclude17_0)
		Me._grpUploadMultiStore620_0.Controls.Add(Me._chkUploadMultiStoreExclude11_0)
		Me._grpUploadMultiStore620_0.Controls.Add(Me._chkUploadMultiStoreExclude5_0)
		Me._grpUploadMultiStore620_0.Controls.Add(Me._chkUploadMultiStoreExclude16_0)
		Me._grpUploadMultiStore620_0.Controls.Add(Me._chkUploadMultiStoreExclude10_0)
		Me._grpUploadMultiStore620_0.Controls.Add(Me._chkUploadMultiStoreExclude15_0)
		Me._grpUploadMultiStore620_0.Location = New System.Drawing.Point(6, 48)
		Me._grpUploadMultiStore620_0.Name = "_grpUploadMultiStore620_0"
		Me._grpUploadMultiStore620_0.Size = New System.Drawing.Size(391, 95)
		Me._grpUploadMultiStore620_0.TabIndex = 26
		Me._grpUploadMultiStore620_0.TabStop = False
		Me._grpUploadMultiStore620_0.Text = "Stores 6-20 - Diamond Edition or Better"
		'
		'_chkUploadMultiStoreExclude7_0
		'
		Me._chkUploadMultiStoreExclude7_0.AutoSize = True
		Me._chkUploadMultiStoreExclude7_0.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude7_0.Location = New System.Drawing.Point(138, 19)
		Me._chkUploadMultiStoreExclude7_0.Name = "_chkUploadMultiStoreExclude7_0"
		Me._chkUploadMultiStoreExclude7_0.Size = New System.Drawing.Size(61, 18)
		Me._chkUploadMultiStoreExclude7_0.TabIndex = 26
		Me._chkUploadMultiStoreExclude7_0.Tag = "chkUploadMultiStoreExclude7"
		Me._chkUploadMultiStoreExclude7_0.Text = "Store 8"
		Me._chkUploadMultiStoreExclude7_0.UseVisualStyleBackColor = False
		'
		'_chkUploadMultiStoreExclude14_0
		'
		Me._chkUploadMultiStoreExclude14_0.AutoSize = True
		Me._chkUploadMultiStoreExclude14_0.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude14_0.Location = New System.Drawing.Point(280, 42)
		Me._chkUploadMultiStoreExclude14_0.Name = "_chkUploadMultiStoreExclude14_0"
		Me._chkUploadMultiStoreExclude14_0.Size = New System.Drawing.Size(67, 18)
		Me._chkUploadMultiStoreExclude14_0.TabIndex = 20
		Me._chkUploadMultiStoreExclude14_0.Tag = "chkUploadMultiStoreExclude14"
		Me._chkUploadMultiStoreExclude14_0.Text = "Store 15"
		Me._chkUploadMultiStoreExclude14_0.UseVisualStyleBackColor = False
		'
		'_chkUploadMultiStoreExclude19_0
		'
		Me._chkUploadMultiStoreExclude19_0.AutoSize = True
		Me._chkUploadMultiStoreExclude19_0.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude19_0.Location = New System.Drawing.Point(280, 63)
		Me._chkUploadMultiStoreExclude19_0.Name = "_chkUploadMultiStoreExclude19_0"
		Me._chkUploadMultiStoreExclude19_0.Size = New System.Drawing.Size(67, 18)
		Me._chkUploadMultiStoreExclude19_0.TabIndex = 25
		Me._chkUploadMultiStoreExclude19_0.Tag = "chkUploadMultiStoreExclude19"
		Me._chkUploadMultiStoreExclude19_0.Text = "Store 20"
		Me._chkUploadMultiStoreExclude19_0.UseVisualStyleBackColor = False
		'
		'_chkUploadMultiStoreExclude9_0
		'
		Me._chkUploadMultiStoreExclude9_0.AutoSize = True
		Me._chkUploadMultiStoreExclude9_0.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude9_0.Location = New System.Drawing.Point(279, 19)
		Me._chkUploadMultiStoreExclude9_0.Name = "_chkUploadMultiStoreExclude9_0"
		Me._chkUploadMultiStoreExclude9_0.Size = New System.Drawing.Size(67, 18)
		Me._chkUploadMultiStoreExclude9_0.TabIndex = 14
		Me._chkUploadMultiStoreExclude9_0.Tag = "chkUploadMultiStoreExclude9"
		Me._chkUploadMultiStoreExclude9_0.Text = "Store 10"
		Me._chkUploadMultiStoreExclude9_0.UseVisualStyleBackColor = False
		'
		'_chkUploadMultiStoreExclude13_0
		'
		Me._chkUploadMultiStoreExclude13_0.AutoSize = True
		Me._chkUploadMultiStoreExclude13_0.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude13_0.Location = New System.Drawing.Point(204, 42)
		Me._chkUploadMultiStoreExclude13_0.Name = "_chkUploadMultiStoreExclude13_0"
		Me._chkUploadMultiStoreExclude13_0.Size = New System.Drawing.Size(67, 18)
		Me._chkUploadMultiStoreExclude13_0.TabIndex = 19
		Me._chkUploadMultiStoreExclude13_0.Tag = "chkUploadMultiStoreExclude13"
		Me._chkUploadMultiStoreExclude13_0.Text = "Store 14"
		Me._chkUploadMultiStoreExclude13_0.UseVisualStyleBackColor = False
		'
		'_chkUploadMultiStoreExclude8_0
		'
		Me._chkUploadMultiStoreExclude8_0.AutoSize = True
		Me._chkUploadMultiStoreExclude8_0.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude8_0.Location = New System.Drawing.Point(204, 19)
		Me._chkUploadMultiStoreExclude8_0.Name = "_chkUploadMultiStoreExclude8_0"
		Me._chkUploadMultiStoreExclude8_0.Size = New System.Drawing.Size(61, 18)
		Me._chkUploadMultiStoreExclude8_0.TabIndex = 13
		Me._chkUploadMultiStoreExclude8_0.Tag = "chkUploadMultiStoreExclude8"
		Me._chkUploadMultiStoreExclude8_0.Text = "Store 9"
		Me._chkUploadMultiStoreExclude8_0.UseVisualStyleBackColor = False
		'
		'_chkUploadMultiStoreExclude18_0
		'
		Me._chkUploadMultiStoreExclude18_0.AutoSize = True
		Me._chkUploadMultiStoreExclude18_0.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude18_0.Location = New System.Drawing.Point(204, 63)
		Me._chkUploadMultiStoreExclude18_0.Name = "_chkUploadMultiStoreExclude18_0"
		Me._chkUploadMultiStoreExclude18_0.Size = New System.Drawing.Size(67, 18)
		Me._chkUploadMultiStoreExclude18_0.TabIndex = 24
		Me._chkUploadMultiStoreExclude18_0.Tag = "chkUploadMultiStoreExclude18"
		Me._chkUploadMultiStoreExclude18_0.Text = "Store 19"
		Me._chkUploadMultiStoreExclude18_0.UseVisualStyleBackColor = False
		'
		'_chkUploadMultiStoreExclude12_0
		'
		Me._chkUploadMultiStoreExclude12_0.AutoSize = True
		Me._chkUploadMultiStoreExclude12_0.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude12_0.Location = New System.Drawing.Point(138, 42)
		Me._chkUploadMultiStoreExclude12_0.Name = "_chkUploadMultiStoreExclude12_0"
		Me._chkUploadMultiStoreExclude12_0.Size = New System.Drawing.Size(67, 18)
		Me._chkUploadMultiStoreExclude12_0.TabIndex = 18
		Me._chkUploadMultiStoreExclude12_0.Tag = "chkUploadMultiStoreExclude12"
		Me._chkUploadMultiStoreExclude12_0.Text = "Store 13"
		Me._chkUploadMultiStoreExclude12_0.UseVisualStyleBackColor = False
		'
		'_chkUploadMultiStoreExclude6_0
		'
		Me._chkUploadMultiStoreExclude6_0.AutoSize = True
		Me._chkUploadMultiStoreExclude6_0.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude6_0.Location = New System.Drawing.Point(72, 19)
		Me._chkUploadMultiStoreExclude6_0.Name = "_chkUploadMultiStoreExclude6_0"
		Me._chkUploadMultiStoreExclude6_0.Size = New System.Drawing.Size(61, 18)
		Me._chkUploadMultiStoreExclude6_0.TabIndex = 11
		Me._chkUploadMultiStoreExclude6_0.Tag = "chkUploadMultiStoreExclude6"
		Me._chkUploadMultiStoreExclude6_0.Text = "Store 7"
		Me._chkUploadMultiStoreExclude6_0.UseVisualStyleBackColor = False
		'
		'_chkUploadMultiStoreExclude17_0
		'
		Me._chkUploadMultiStoreExclude17_0.AutoSize = True
		Me._chkUploadMultiStoreExclude17_0.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude17_0.Location = New System.Drawing.Point(138, 63)
		Me._chkUploadMultiStoreExclude17_0.Name = "_chkUploadMultiStoreExclude17_0"
		Me._chkUploadMultiStoreExclude17_0.Size = New System.Drawing.Size(67, 18)
		Me._chkUploadMultiStoreExclude17_0.TabIndex = 23
		Me._chkUploadMultiStoreExclude17_0.Tag = "chkUploadMultiStoreExclude17"
		Me._chkUploadMultiStoreExclude17_0.Text = "Store 18"
		Me._chkUploadMultiStoreExclude17_0.UseVisualStyleBackColor = False
		'
		'_chkUploadMultiStoreExclude11_0
		'
		Me._chkUploadMultiStoreExclude11_0.AutoSize = True
		Me._chkUploadMultiStoreExclude11_0.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude11_0.Location = New System.Drawing.Point(72, 40)
		Me._chkUploadMultiStoreExclude11_0.Name = "_chkUploadMultiStoreExclude11_0"
		Me._chkUploadMultiStoreExclude11_0.Size = New System.Drawing.Size(67, 18)
		Me._chkUploadMultiStoreExclude11_0.TabIndex = 17
		Me._chkUploadMultiStoreExclude11_0.Tag = "chkUploadMultiStoreExclude11"
		Me._chkUploadMultiStoreExclude11_0.Text = "Store 12"
		Me._chkUploadMultiStoreExclude11_0.UseVisualStyleBackColor = False
		'
		'_chkUploadMultiStoreExclude5_0
		'
		Me._chkUploadMultiStoreExclude5_0.AutoSize = True
		Me._chkUploadMultiStoreExclude5_0.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude5_0.Location = New System.Drawing.Point(6, 19)
		Me._chkUploadMultiStoreExclude5_0.Name = "_chkUploadMultiStoreExclude5_0"
		Me._chkUploadMultiStoreExclude5_0.Size = New System.Drawing.Size(61, 18)
		Me._chkUploadMultiStoreExclude5_0.TabIndex = 10
		Me._chkUploadMultiStoreExclude5_0.Tag = "chkUploadMultiStoreExclude5"
		Me._chkUploadMultiStoreExclude5_0.Text = "Store 6"
		Me._chkUploadMultiStoreExclude5_0.UseVisualStyleBackColor = False
		'
		'_chkUploadMultiStoreExclude16_0
		'
		Me._chkUploadMultiStoreExclude16_0.AutoSize = True
		Me._chkUploadMultiStoreExclude16_0.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude16_0.Location = New System.Drawing.Point(72, 63)
		Me._chkUploadMultiStoreExclude16_0.Name = "_chkUploadMultiStoreExclude16_0"
		Me._chkUploadMultiStoreExclude16_0.Size = New System.Drawing.Size(67, 18)
		Me._chkUploadMultiStoreExclude16_0.TabIndex = 22
		Me._chkUploadMultiStoreExclude16_0.Tag = "chkUploadMultiStoreExclude16"
		Me._chkUploadMultiStoreExclude16_0.Text = "Store 17"
		Me._chkUploadMultiStoreExclude16_0.UseVisualStyleBackColor = False
		'
		'_chkUploadMultiStoreExclude10_0
		'
		Me._chkUploadMultiStoreExclude10_0.AutoSize = True
		Me._chkUploadMultiStoreExclude10_0.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude10_0.Location = New System.Drawing.Point(6, 42)
		Me._chkUploadMultiStoreExclude10_0.Name = "_chkUploadMultiStoreExclude10_0"
		Me._chkUploadMultiStoreExclude10_0.Size = New System.Drawing.Size(66, 18)
		Me._chkUploadMultiStoreExclude10_0.TabIndex = 16
		Me._chkUploadMultiStoreExclude10_0.Tag = "chkUploadMultiStoreExclude10"
		Me._chkUploadMultiStoreExclude10_0.Text = "Store 11"
		Me._chkUploadMultiStoreExclude10_0.UseVisualStyleBackColor = False
		'
		'_chkUploadMultiStoreExclude15_0
		'
		Me._chkUploadMultiStoreExclude15_0.AutoSize = True
		Me._chkUploadMultiStoreExclude15_0.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude15_0.Location = New System.Drawing.Point(6, 63)
		Me._chkUploadMultiStoreExclude15_0.Name = "_chkUploadMultiStoreExclude15_0"
		Me._chkUploadMultiStoreExclude15_0.Size = New System.Drawing.Size(67, 18)
		Me._chkUploadMultiStoreExclude15_0.TabIndex = 21
		Me._chkUploadMultiStoreExclude15_0.Tag = "chkUploadMultiStoreExclude15"
		Me._chkUploadMultiStoreExclude15_0.Text = "Store 16"
		Me._chkUploadMultiStoreExclude15_0.UseVisualStyleBackColor = False
		'
		'_chkUploadMultiStoreExclQOH_0
		'
		Me._chkUploadMultiStoreExclQOH_0.AutoSize = True
		Me._chkUploadMultiStoreExclQOH_0.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclQOH_0.Location = New System.Drawing.Point(262, 8)
		Me._chkUploadMultiStoreExclQOH_0.Name = "_chkUploadMultiStoreExclQOH_0"
		Me._chkUploadMultiStoreExclQOH_0.Size = New System.Drawing.Size(104, 18)
		Me._chkUploadMultiStoreExclQOH_0.TabIndex = 15
		Me._chkUploadMultiStoreExclQOH_0.Tag = "chkUploadMultiStoreExclQOH"
		Me._chkUploadMultiStoreExclQOH_0.Text = "By Qty On Hand"
		Me._chkUploadMultiStoreExclQOH_0.UseVisualStyleBackColor = False
		'
		'_chkUploadMultiStoreExclude4_0
		'
		Me._chkUploadMultiStoreExclude4_0.AutoSize = True
		Me._chkUploadMultiStoreExclude4_0.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude4_0.Location = New System.Drawing.Point(284, 32)
		Me._chkUploadMultiStoreExclude4_0.Name = "_chkUploadMultiStoreExclude4_0"
		Me._chkUploadMultiStoreExclude4_0.Size = New System.Drawing.Size(61, 18)
		Me._chkUploadMultiStoreExclude4_0.TabIndex = 9
		Me._chkUploadMultiStoreExclude4_0.Tag = "chkUploadMultiStoreExclude4"
		Me._chkUploadMultiStoreExclude4_0.Text = "Store 5"
		Me._chkUploadMultiStoreExclude4_0.UseVisualStyleBackColor = False
		'
		'_chkUploadMultiStoreExclude3_0
		'
		Me._chkUploadMultiStoreExclude3_0.AutoSize = True
		Me._chkUploadMultiStoreExclude3_0.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude3_0.Location = New System.Drawing.Point(209, 32)
		Me._chkUploadMultiStoreExclude3_0.Name = "_chkUploadMultiStoreExclude3_0"
		Me._chkUploadMultiStoreExclude3_0.Size = New System.Drawing.Size(61, 18)
		Me._chkUploadMultiStoreExclude3_0.TabIndex = 8
		Me._chkUploadMultiStoreExclude3_0.Tag = "chkUploadMultiStoreExclude3"
		Me._chkUploadMultiStoreExclude3_0.Text = "Store 4"
		Me._chkUploadMultiStoreExclude3_0.UseVisualStyleBackColor = False
		'
		'_chkUploadMultiStoreExclude2_0
		'
		Me._chkUploadMultiStoreExclude2_0.AutoSize = True
		Me._chkUploadMultiStoreExclude2_0.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude2_0.Location = New System.Drawing.Point(143, 32)
		Me._chkUploadMultiStoreExclude2_0.Name = "_chkUploadMultiStoreExclude2_0"
		Me._chkUploadMultiStoreExclude2_0.Size = New System.Drawing.Size(61, 18)
		Me._chkUploadMultiStoreExclude2_0.TabIndex = 7
		Me._chkUploadMultiStoreExclude2_0.Tag = "chkUploadMultiStoreExclude2"
		Me._chkUploadMultiStoreExclude2_0.Text = "Store 3"
		Me._chkUploadMultiStoreExclude2_0.UseVisualStyleBackColor = False
		'
		'_chkUploadMultiStoreExclude1_0
		'
		Me._chkUploadMultiStoreExclude1_0.AutoSize = True
		Me._chkUploadMultiStoreExclude1_0.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude1_0.Location = New System.Drawing.Point(77, 32)
		Me._chkUploadMultiStoreExclude1_0.Name = "_chkUploadMultiStoreExclude1_0"
		Me._chkUploadMultiStoreExclude1_0.Size = New System.Drawing.Size(61, 18)
		Me._chkUploadMultiStoreExclude1_0.TabIndex = 6
		Me._chkUploadMultiStoreExclude1_0.Tag = "chkUploadMultiStoreExclude1"
		Me._chkUploadMultiStoreExclude1_0.Text = "Store 2"
		Me._chkUploadMultiStoreExclude1_0.UseVisualStyleBackColor = False
		'
		'Label118
		'
		Me.Label118.AutoSize = True
		Me.Label118.Location = New System.Drawing.Point(4, 16)
		Me.Label118.Name = "Label118"
		Me.Label118.Size = New System.Drawing.Size(217, 14)
		Me.Label118.TabIndex = 5
		Me.Label118.Text = "Exclude Inventory Quantity for these stores"
		'
		'_chkUploadMultiStoreExclude0_0
		'
		Me._chkUploadMultiStoreExclude0_0.AutoSize = True
		Me._chkUploadMultiStoreExclude0_0.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude0_0.Location = New System.Drawing.Point(11, 32)
		Me._chkUploadMultiStoreExclude0_0.Name = "_chkUploadMultiStoreExclude0_0"
		Me._chkUploadMultiStoreExclude0_0.Size = New System.Drawing.Size(61, 18)
		Me._chkUploadMultiStoreExclude0_0.TabIndex = 4
		Me._chkUploadMultiStoreExclude0_0.Tag = "_chkUploadMultiStoreExclude0"
		Me._chkUploadMultiStoreExclude0_0.Text = "Store 1"
		Me._chkUploadMultiStoreExclude0_0.UseVisualStyleBackColor = False
		'
		'_fraStoreTime_0
		'
		Me._fraStoreTime_0.BackColor = System.Drawing.SystemColors.Control
		Me._fraStoreTime_0.Controls.Add(Me._txtStoreTimeDiff_0)
		Me._fraStoreTime_0.Controls.Add(Me._chkStoreTimeIsGMT_0)
		Me._fraStoreTime_0.Controls.Add(Me.Label22)
		Me._fraStoreTime_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraStoreTime_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraStoreTime_0.Location = New System.Drawing.Point(506, 256)
		Me._fraStoreTime_0.Name = "_fraStoreTime_0"
		Me._fraStoreTime_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraStoreTime_0.Size = New System.Drawing.Size(225, 73)
		Me._fraStoreTime_0.TabIndex = 387
		Me._fraStoreTime_0.TabStop = False
		Me._fraStoreTime_0.Text = "Interface  Time is from Local Time"
		'
		'_chkStoreTimeIsGMT_0
		'
		Me._chkStoreTimeIsGMT_0.BackColor = System.Drawing.SystemColors.Control
		Me._chkStoreTimeIsGMT_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkStoreTimeIsGMT_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkStoreTimeIsGMT_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkStoreTimeIsGMT_0.Location = New System.Drawing.Point(8, 40)
		Me._chkStoreTimeIsGMT_0.Name = "_chkStoreTimeIsGMT_0"
		Me._chkStoreTimeIsGMT_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkStoreTimeIsGMT_0.Size = New System.Drawing.Size(113, 17)
		Me._chkStoreTimeIsGMT_0.TabIndex = 135
		Me._chkStoreTimeIsGMT_0.Tag = "chkStoreTimeIsGMT"
		Me._chkStoreTimeIsGMT_0.Text = "Interface  Time is GMT"
		Me._chkStoreTimeIsGMT_0.UseVisualStyleBackColor = False
		'
		'Label17
		'
		Me.Label17.BackColor = System.Drawing.SystemColors.Control
		Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label17.Location = New System.Drawing.Point(567, 335)
		Me.Label17.Name = "Label17"
		Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label17.Size = New System.Drawing.Size(235, 21)
		Me.Label17.TabIndex = 386
		Me.Label17.Text = "Statuses Done                                   Not Done"
		'
		'_txtStatusNotDone_0
		'
		Me._txtStatusNotDone_0.AcceptsReturn = True
		Me._txtStatusNotDone_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtStatusNotDone_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtStatusNotDone_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtStatusNotDone_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtStatusNotDone_0.Location = New System.Drawing.Point(737, 359)
		Me._txtStatusNotDone_0.MaxLength = 0
		Me._txtStatusNotDone_0.Name = "_txtStatusNotDone_0"
		Me._txtStatusNotDone_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtStatusNotDone_0.Size = New System.Drawing.Size(65, 20)
		Me._txtStatusNotDone_0.TabIndex = 385
		Me._txtStatusNotDone_0.Tag = "txtStatusNotDone"
		Me._txtStatusNotDone_0.Text = "New"
		'
		'_txtStatusDone_0
		'
		Me._txtStatusDone_0.AcceptsReturn = True
		Me._txtStatusDone_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtStatusDone_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtStatusDone_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtStatusDone_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtStatusDone_0.Location = New System.Drawing.Point(570, 359)
		Me._txtStatusDone_0.MaxLength = 0
		Me._txtStatusDone_0.Name = "_txtStatusDone_0"
		Me._txtStatusDone_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtStatusDone_0.Size = New System.Drawing.Size(146, 20)
		Me._txtStatusDone_0.TabIndex = 384
		Me._txtStatusDone_0.Tag = "txtStatusDone"
		Me._txtStatusDone_0.Text = "LorveTor Imported To QBPOS"
		'
		'_lstOptsStore_0
		'
		Me._lstOptsStore_0.CheckOnClick = True
		Me._lstOptsStore_0.FormattingEnabled = True
		Me._lstOptsStore_0.Items.AddRange(New Object() {"Add Options to Item Name", "Don't Get Size And Attribute from Cart's Options", "Don't Add Size then Attriibute to Item Name", "Use Replaced (short) Size / Attribute for POS's Item's Size / Attribute", "Use Original (long) Size / Attribute for POS's Item's Name", "All Item Options are Items", "Size and Attribute MUST in in rep table", "Reverse Size and Attribute in ITEM", "Reverse Size and Attribute in OPTIONS", "Use Done Control for Flagging Orders", "Flag Order EVEN if HAS ERROR", "Ignore Tax Difference warning msg"})
		Me._lstOptsStore_0.Location = New System.Drawing.Point(264, 19)
		Me._lstOptsStore_0.Name = "_lstOptsStore_0"
		Me._lstOptsStore_0.Size = New System.Drawing.Size(392, 109)
		Me._lstOptsStore_0.TabIndex = 383
		Me._lstOptsStore_0.Tag = "lstOptsStore"
		'
		'grpOptions
		'
		Me.grpOptions.Controls.Add(Me.Label94)
		Me.grpOptions.Controls.Add(Me._txtAttrNames_0)
		Me.grpOptions.Controls.Add(Me.Label15)
		Me.grpOptions.Controls.Add(Me._txtSizeNames_0)
		Me.grpOptions.Controls.Add(Me._txtSizeFieldNo_0)
		Me.grpOptions.Controls.Add(Me.Label12)
		Me.grpOptions.Controls.Add(Me._txtAttributeFieldNo_0)
		Me.grpOptions.Controls.Add(Me.Label11)
		Me.grpOptions.Controls.Add(Me.Label9)
		Me.grpOptions.Controls.Add(Me._txtNameValSep_0)
		Me.grpOptions.Controls.Add(Me._chkPutInAttributeName_0)
		Me.grpOptions.Controls.Add(Me.Label4)
		Me.grpOptions.Controls.Add(Me.Label3)
		Me.grpOptions.Controls.Add(Me.Label2)
		Me.grpOptions.Controls.Add(Me._cboOptionNameSeparator_0)
		Me.grpOptions.Controls.Add(Me.Label1)
		Me.grpOptions.Controls.Add(Me._cboOptionsSeparator_0)
		Me.grpOptions.Controls.Add(Me._txtOptionRemoveChars_0)
		Me.grpOptions.Location = New System.Drawing.Point(6, 143)
		Me.grpOptions.Name = "grpOptions"
		Me.grpOptions.Size = New System.Drawing.Size(494, 186)
		Me.grpOptions.TabIndex = 382
		Me.grpOptions.TabStop = False
		Me.grpOptions.Text = "Options/Attributes Handling"
		'
		'Label94
		'
		Me.Label94.AutoSize = True
		Me.Label94.Location = New System.Drawing.Point(272, 100)
		Me.Label94.Name = "Label94"
		Me.Label94.Size = New System.Drawing.Size(117, 14)
		Me.Label94.TabIndex = 45
		Me.Label94.Text = "Cart Name for Attribute"
		'
		'_txtAttrNames_0
		'
		Me._txtAttrNames_0.Location = New System.Drawing.Point(274, 116)
		Me._txtAttrNames_0.Name = "_txtAttrNames_0"
		Me._txtAttrNames_0.Size = New System.Drawing.Size(155, 20)
		Me._txtAttrNames_0.TabIndex = 44
		Me._txtAttrNames_0.Tag = "txtAttrNames"
		'
		'Label15
		'
		Me.Label15.AutoSize = True
		Me.Label15.Location = New System.Drawing.Point(9, 104)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(230, 14)
		Me.Label15.TabIndex = 43
		Me.Label15.Text = "Cart Name for Size (separated by semicolon ;)"
		'
		'_txtSizeNames_0
		'
		Me._txtSizeNames_0.Location = New System.Drawing.Point(11, 120)
		Me._txtSizeNames_0.Name = "_txtSizeNames_0"
		Me._txtSizeNames_0.Size = New System.Drawing.Size(228, 20)
		Me._txtSizeNames_0.TabIndex = 42
		Me._txtSizeNames_0.Tag = "txtSizeNames"
		'
		'_txtSizeFieldNo_0
		'
		Me._txtSizeFieldNo_0.Location = New System.Drawing.Point(372, 77)
		Me._txtSizeFieldNo_0.Name = "_txtSizeFieldNo_0"
		Me._txtSizeFieldNo_0.Size = New System.Drawing.Size(38, 20)
		Me._txtSizeFieldNo_0.TabIndex = 41
		Me._txtSizeFieldNo_0.Tag = "txtSizeFieldNo"
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.Location = New System.Drawing.Point(355, 60)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(71, 14)
		Me.Label12.TabIndex = 40
		Me.Label12.Text = "Size is field #"
		'
		'_txtAttributeFieldNo_0
		'
		Me._txtAttributeFieldNo_0.Location = New System.Drawing.Point(370, 37)
		Me._txtAttributeFieldNo_0.Name = "_txtAttributeFieldNo_0"
		Me._txtAttributeFieldNo_0.Size = New System.Drawing.Size(38, 20)
		Me._txtAttributeFieldNo_0.TabIndex = 39
		Me._txtAttributeFieldNo_0.Tag = "txtAttributeFieldNo"
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.Location = New System.Drawing.Point(338, 19)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(88, 14)
		Me.Label11.TabIndex = 38
		Me.Label11.Text = "Atribute is field #"
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.Location = New System.Drawing.Point(9, 143)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(299, 14)
		Me.Label9.TabIndex = 34
		Me.Label9.Text = "----------------------  During Download ----------------------------"
		'
		'_txtNameValSep_0
		'
		Me._txtNameValSep_0.Location = New System.Drawing.Point(275, 160)
		Me._txtNameValSep_0.Name = "_txtNameValSep_0"
		Me._txtNameValSep_0.Size = New System.Drawing.Size(38, 20)
		Me._txtNameValSep_0.TabIndex = 32
		Me._txtNameValSep_0.Tag = "txtNameValSep"
		'
		'_chkPutInAttributeName_0
		'
		Me._chkPutInAttributeName_0.AutoSize = True
		Me._chkPutInAttributeName_0.Location = New System.Drawing.Point(11, 162)
		Me._chkPutInAttributeName_0.Name = "_chkPutInAttributeName_0"
		Me._chkPutInAttributeName_0.Size = New System.Drawing.Size(257, 18)
		Me._chkPutInAttributeName_0.TabIndex = 31
		Me._chkPutInAttributeName_0.Tag = "chkPutInAttributeName"
		Me._chkPutInAttributeName_0.Text = "Put In Attribute Name - Separate from value with"
		Me._chkPutInAttributeName_0.UseVisualStyleBackColor = True
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.Location = New System.Drawing.Point(134, 58)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(70, 14)
		Me.Label4.TabIndex = 30
		Me.Label4.Text = "Name / Value"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Location = New System.Drawing.Point(12, 58)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(70, 14)
		Me.Label3.TabIndex = 29
		Me.Label3.Text = "Options (set)"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Location = New System.Drawing.Point(88, 44)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(61, 14)
		Me.Label2.TabIndex = 28
		Me.Label2.Text = "Separators"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(11, 20)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(103, 14)
		Me.Label1.TabIndex = 2
		Me.Label1.Text = "Remove Characters"
		'
		'_txtOptionRemoveChars_0
		'
		Me._txtOptionRemoveChars_0.Location = New System.Drawing.Point(120, 19)
		Me._txtOptionRemoveChars_0.Name = "_txtOptionRemoveChars_0"
		Me._txtOptionRemoveChars_0.Size = New System.Drawing.Size(112, 20)
		Me._txtOptionRemoveChars_0.TabIndex = 0
		Me._txtOptionRemoveChars_0.Tag = "txtOptionRemoveChars"
		'
		'_txtRowDLM_0
		'
		Me._txtRowDLM_0.AcceptsReturn = True
		Me._txtRowDLM_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtRowDLM_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtRowDLM_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtRowDLM_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtRowDLM_0.Location = New System.Drawing.Point(478, 359)
		Me._txtRowDLM_0.MaxLength = 0
		Me._txtRowDLM_0.Name = "_txtRowDLM_0"
		Me._txtRowDLM_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtRowDLM_0.Size = New System.Drawing.Size(65, 20)
		Me._txtRowDLM_0.TabIndex = 213
		Me._txtRowDLM_0.Tag = "txtRowDLM"
		Me._txtRowDLM_0.Text = "|"
		'
		'_Frame2_0
		'
		Me._Frame2_0.BackColor = System.Drawing.SystemColors.Control
		Me._Frame2_0.Controls.Add(Me._optDiscAreAmts_0)
		Me._Frame2_0.Controls.Add(Me._optDiscArePCLetQBCalc_0)
		Me._Frame2_0.Controls.Add(Me._optDiscArePCButCalcAmt_0)
		Me._Frame2_0.Controls.Add(Me._optDiscArePCLetQBCalcSubtotal_0)
		Me._Frame2_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame2_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame2_0.Location = New System.Drawing.Point(8, 16)
		Me._Frame2_0.Name = "_Frame2_0"
		Me._Frame2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame2_0.Size = New System.Drawing.Size(250, 121)
		Me._Frame2_0.TabIndex = 232
		Me._Frame2_0.TabStop = False
		Me._Frame2_0.Text = "Discounts"
		'
		'_Frame1_0
		'
		Me._Frame1_0.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_0.Controls.Add(Me.Label103)
		Me._Frame1_0.Controls.Add(Me._lbl_6)
		Me._Frame1_0.Controls.Add(Me._txtCartPaymentItem_0)
		Me._Frame1_0.Controls.Add(Me._txtCartDiscountItem_0)
		Me._Frame1_0.Controls.Add(Me._txtCartShippingItem_0)
		Me._Frame1_0.Controls.Add(Me._txtCartTaxItem_0)
		Me._Frame1_0.Controls.Add(Me._lbl_7)
		Me._Frame1_0.Controls.Add(Me._lbl_42)
		Me._Frame1_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_0.Location = New System.Drawing.Point(677, 16)
		Me._Frame1_0.Name = "_Frame1_0"
		Me._Frame1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_0.Size = New System.Drawing.Size(144, 223)
		Me._Frame1_0.TabIndex = 237
		Me._Frame1_0.TabStop = False
		Me._Frame1_0.Text = "Interface  Items "
		'
		'_lbl_7
		'
		Me._lbl_7.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_7.Location = New System.Drawing.Point(6, 16)
		Me._lbl_7.Name = "_lbl_7"
		Me._lbl_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_7.Size = New System.Drawing.Size(105, 17)
		Me._lbl_7.TabIndex = 241
		Me._lbl_7.Text = "Shipping Item"
		'
		'_lbl_42
		'
		Me._lbl_42.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_42.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_42.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_42.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_42.Location = New System.Drawing.Point(4, 61)
		Me._lbl_42.Name = "_lbl_42"
		Me._lbl_42.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_42.Size = New System.Drawing.Size(79, 18)
		Me._lbl_42.TabIndex = 240
		Me._lbl_42.Text = "Tax Item"
	End Sub
#End Region 

End Class
