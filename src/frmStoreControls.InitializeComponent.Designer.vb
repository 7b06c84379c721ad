Partial Class frmStoreControls
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.SSTab1 = New System.Windows.Forms.TabControl
		Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
		Me._fraBase_0 = New System.Windows.Forms.GroupBox
		Me._fraOrderStatus_0 = New System.Windows.Forms.GroupBox
		Me._chkDynaTrnsCMifNegMakePos_0 = New System.Windows.Forms.CheckBox
		Me._Frame3_0 = New System.Windows.Forms.GroupBox
		Me._chkCFCustStoreSpNumUpdCust_0 = New System.Windows.Forms.CheckBox
		Me._cboCFCustStoreSpNum_0 = New System.Windows.Forms.ComboBox
		Me._optStoreSpNumCF_0 = New System.Windows.Forms.RadioButton
		Me._txtStoreSpNumRefNo_0 = New System.Windows.Forms.TextBox
		Me._optStoreSpNumRefNo_0 = New System.Windows.Forms.RadioButton
		Me._optStoreSpNumNone_0 = New System.Windows.Forms.RadioButton
		Me._lbl_29 = New System.Windows.Forms.Label
		Me._lblStoreSpNumMinDigits_0 = New System.Windows.Forms.Label
		Me._Frame2_0 = New System.Windows.Forms.GroupBox
		Me._cboTemplateEstimate_0 = New System.Windows.Forms.ComboBox
		Me._cboTemplateSalesOrder_0 = New System.Windows.Forms.ComboBox
		Me._cboTemplateSalesReceipt_0 = New System.Windows.Forms.ComboBox
		Me._cboTemplateInvoice_0 = New System.Windows.Forms.ComboBox
		Me._lbl_20 = New System.Windows.Forms.Label
		Me._lbl_19 = New System.Windows.Forms.Label
		Me._lbl_18 = New System.Windows.Forms.Label
		Me._lbl_17 = New System.Windows.Forms.Label
		Me._Frame1_0 = New System.Windows.Forms.GroupBox
		Me._cboCFCustOrderID_0 = New System.Windows.Forms.ComboBox
		Me._fraImportAs_0 = New System.Windows.Forms.GroupBox
		Me._chksStatusDelType4_0 = New System.Windows.Forms.CheckBox
		Me._chksStatusDelType3_0 = New System.Windows.Forms.CheckBox
		Me._chksStatusDelType2_0 = New System.Windows.Forms.CheckBox
		Me._cboStatusAsType4_0 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs4_0 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType3_0 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs3_0 = New System.Windows.Forms.TextBox
		Me._chksStatusDelType1_0 = New System.Windows.Forms.CheckBox
		Me._cboStatusAsType2_0 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs2_0 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType1_0 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs1_0 = New System.Windows.Forms.TextBox
		Me._lbl_2 = New System.Windows.Forms.Label
		Me._lbl_0 = New System.Windows.Forms.Label
		Me._lbl_1 = New System.Windows.Forms.Label
		Me._Frame10_0 = New System.Windows.Forms.GroupBox
		Me._txtOrderStatusCodesPending_0 = New System.Windows.Forms.TextBox
		Me._txtOrderStatusCodesIgnore_0 = New System.Windows.Forms.TextBox
		Me._txtOrderStatusCodesAccept_0 = New System.Windows.Forms.TextBox
		Me._optUseStatus_0 = New System.Windows.Forms.RadioButton
		Me._optUseStatus_1 = New System.Windows.Forms.RadioButton
		Me._chkStatusIgnoreIfBlank_0 = New System.Windows.Forms.CheckBox
		Me._lbl_8 = New System.Windows.Forms.Label
		Me._lbl_54 = New System.Windows.Forms.Label
		Me._lbl_5 = New System.Windows.Forms.Label
		Me._Label60_0 = New System.Windows.Forms.Label
		Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
		Me._fraBase_1 = New System.Windows.Forms.GroupBox
		Me._fraOrderStatus_1 = New System.Windows.Forms.GroupBox
		Me._chkDynaTrnsCMifNegMakePos_1 = New System.Windows.Forms.CheckBox
		Me._Frame10_1 = New System.Windows.Forms.GroupBox
		Me._chkStatusIgnoreIfBlank_1 = New System.Windows.Forms.CheckBox
		Me._optUseStatus_3 = New System.Windows.Forms.RadioButton
		Me._optUseStatus_2 = New System.Windows.Forms.RadioButton
		Me._txtOrderStatusCodesAccept_1 = New System.Windows.Forms.TextBox
		Me._txtOrderStatusCodesIgnore_1 = New System.Windows.Forms.TextBox
		Me._txtOrderStatusCodesPending_1 = New System.Windows.Forms.TextBox
		Me._Label60_1 = New System.Windows.Forms.Label
		Me._lbl_15 = New System.Windows.Forms.Label
		Me._lbl_14 = New System.Windows.Forms.Label
		Me._lbl_13 = New System.Windows.Forms.Label
		Me._fraImportAs_1 = New System.Windows.Forms.GroupBox
		Me._txtOrderStatusCodesAs1_1 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType1_1 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs2_1 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType2_1 = New System.Windows.Forms.ComboBox
		Me._chksStatusDelType1_1 = New System.Windows.Forms.CheckBox
		Me._txtOrderStatusCodesAs3_1 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType3_1 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs4_1 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType4_1 = New System.Windows.Forms.ComboBox
		Me._chksStatusDelType2_1 = New System.Windows.Forms.CheckBox
		Me._chksStatusDelType3_1 = New System.Windows.Forms.CheckBox
		Me._chksStatusDelType4_1 = New System.Windows.Forms.CheckBox
		Me._lbl_12 = New System.Windows.Forms.Label
		Me._lbl_11 = New System.Windows.Forms.Label
		Me._lbl_10 = New System.Windows.Forms.Label
		Me._Frame1_1 = New System.Windows.Forms.GroupBox
		Me._cboCFCustOrderID_1 = New System.Windows.Forms.ComboBox
		Me._Frame2_1 = New System.Windows.Forms.GroupBox
		Me._cboTemplateInvoice_1 = New System.Windows.Forms.ComboBox
		Me._cboTemplateSalesReceipt_1 = New System.Windows.Forms.ComboBox
		Me._cboTemplateSalesOrder_1 = New System.Windows.Forms.ComboBox
		Me._cboTemplateEstimate_1 = New System.Windows.Forms.ComboBox
		Me._lbl_9 = New System.Windows.Forms.Label
		Me._lbl_7 = New System.Windows.Forms.Label
		Me._lbl_6 = New System.Windows.Forms.Label
		Me._lbl_4 = New System.Windows.Forms.Label
		Me._Frame3_1 = New System.Windows.Forms.GroupBox
		Me._optStoreSpNumNone_1 = New System.Windows.Forms.RadioButton
		Me._optStoreSpNumRefNo_1 = New System.Windows.Forms.RadioButton
		Me._txtStoreSpNumRefNo_1 = New System.Windows.Forms.TextBox
		Me._optStoreSpNumCF_1 = New System.Windows.Forms.RadioButton
		Me._cboCFCustStoreSpNum_1 = New System.Windows.Forms.ComboBox
		Me._chkCFCustStoreSpNumUpdCust_1 = New System.Windows.Forms.CheckBox
		Me._lblStoreSpNumMinDigits_1 = New System.Windows.Forms.Label
		Me._lbl_3 = New System.Windows.Forms.Label
		Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage
		Me._fraBase_2 = New System.Windows.Forms.GroupBox
		Me._fraOrderStatus_2 = New System.Windows.Forms.GroupBox
		Me._chkDynaTrnsCMifNegMakePos_2 = New System.Windows.Forms.CheckBox
		Me._Frame10_2 = New System.Windows.Forms.GroupBox
		Me._chkStatusIgnoreIfBlank_2 = New System.Windows.Forms.CheckBox
		Me._optUseStatus_5 = New System.Windows.Forms.RadioButton
		Me._optUseStatus_4 = New System.Windows.Forms.RadioButton
		Me._txtOrderStatusCodesAccept_2 = New System.Windows.Forms.TextBox
		Me._txtOrderStatusCodesIgnore_2 = New System.Windows.Forms.TextBox
		Me._txtOrderStatusCodesPending_2 = New System.Windows.Forms.TextBox
		Me._Label60_2 = New System.Windows.Forms.Label
		Me._lbl_31 = New System.Windows.Forms.Label
		Me._lbl_30 = New System.Windows.Forms.Label
		Me._lbl_28 = New System.Windows.Forms.Label
		Me._fraImportAs_2 = New System.Windows.Forms.GroupBox
		Me._txtOrderStatusCodesAs1_2 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType1_2 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs2_2 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType2_2 = New System.Windows.Forms.ComboBox
		Me._chksStatusDelType1_2 = New System.Windows.Forms.CheckBox
		Me._txtOrderStatusCodesAs3_2 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType3_2 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs4_2 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType4_2 = New System.Windows.Forms.ComboBox
		Me._chksStatusDelType2_2 = New System.Windows.Forms.CheckBox
		Me._chksStatusDelType3_2 = New System.Windows.Forms.CheckBox
		Me._chksStatusDelType4_2 = New System.Windows.Forms.CheckBox
		Me._lbl_27 = New System.Windows.Forms.Label
		Me._lbl_26 = New System.Windows.Forms.Label
		Me._lbl_25 = New System.Windows.Forms.Label
		Me._Frame1_2 = New System.Windows.Forms.GroupBox
		Me._cboCFCustOrderID_2 = New System.Windows.Forms.ComboBox
		Me._Frame2_2 = New System.Windows.Forms.GroupBox
		Me._cboTemplateInvoice_2 = New System.Windows.Forms.ComboBox
		Me._cboTemplateSalesReceipt_2 = New System.Windows.Forms.ComboBox
		Me._cboTemplateSalesOrder_2 = New System.Windows.Forms.ComboBox
		Me._cboTemplateEstimate_2 = New System.Windows.Forms.ComboBox
		Me._lbl_24 = New System.Windows.Forms.Label
		Me._lbl_23 = New System.Windows.Forms.Label
		Me._lbl_22 = New System.Windows.Forms.Label
		Me._lbl_21 = New System.Windows.Forms.Label
		Me._Frame3_2 = New System.Windows.Forms.GroupBox
		Me._optStoreSpNumNone_2 = New System.Windows.Forms.RadioButton
		Me._optStoreSpNumRefNo_2 = New System.Windows.Forms.RadioButton
		Me._txtStoreSpNumRefNo_2 = New System.Windows.Forms.TextBox
		Me._optStoreSpNumCF_2 = New System.Windows.Forms.RadioButton
		Me._cboCFCustStoreSpNum_2 = New System.Windows.Forms.ComboBox
		Me._chkCFCustStoreSpNumUpdCust_2 = New System.Windows.Forms.CheckBox
		Me._lblStoreSpNumMinDigits_2 = New System.Windows.Forms.Label
		Me._lbl_16 = New System.Windows.Forms.Label
		Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage
		Me._fraBase_3 = New System.Windows.Forms.GroupBox
		Me._fraOrderStatus_3 = New System.Windows.Forms.GroupBox
		Me._chkDynaTrnsCMifNegMakePos_3 = New System.Windows.Forms.CheckBox
		Me._Frame10_3 = New System.Windows.Forms.GroupBox
		Me._chkStatusIgnoreIfBlank_3 = New System.Windows.Forms.CheckBox
		Me._optUseStatus_7 = New System.Windows.Forms.RadioButton
		Me._optUseStatus_6 = New System.Windows.Forms.RadioButton
		Me._txtOrderStatusCodesAccept_3 = New System.Windows.Forms.TextBox
		Me._txtOrderStatusCodesIgnore_3 = New System.Windows.Forms.TextBox
		Me._txtOrderStatusCodesPending_3 = New System.Windows.Forms.TextBox
		Me._Label60_3 = New System.Windows.Forms.Label
		Me._lbl_42 = New System.Windows.Forms.Label
		Me._lbl_41 = New System.Windows.Forms.Label
		Me._lbl_40 = New System.Windows.Forms.Label
		Me._fraImportAs_3 = New System.Windows.Forms.GroupBox
		Me._txtOrderStatusCodesAs1_3 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType1_3 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs2_3 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType2_3 = New System.Windows.Forms.ComboBox
		Me._chksStatusDelType1_3 = New System.Windows.Forms.CheckBox
		Me._txtOrderStatusCodesAs3_3 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType3_3 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs4_3 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType4_3 = New System.Windows.Forms.ComboBox
		Me._chksStatusDelType2_3 = New System.Windows.Forms.CheckBox
		Me._chksStatusDelType3_3 = New System.Windows.Forms.CheckBox
		Me._chksStatusDelType4_3 = New System.Windows.Forms.CheckBox
		Me._lbl_39 = New System.Windows.Forms.Label
		Me._lbl_38 = New System.Windows.Forms.Label
		Me._lbl_37 = New System.Windows.Forms.Label
		Me._Frame1_3 = New System.Windows.Forms.GroupBox
		Me._cboCFCustOrderID_3 = New System.Windows.Forms.ComboBox
		Me._Frame2_3 = New System.Windows.Forms.GroupBox
		Me._cboTemplateInvoice_3 = New System.Windows.Forms.ComboBox
		Me._cboTemplateSalesReceipt_3 = New System.Windows.Forms.ComboBox
		Me._cboTemplateSalesOrder_3 = New System.Windows.Forms.ComboBox
		Me._cboTemplateEstimate_3 = New System.Windows.Forms.ComboBox
		Me._lbl_36 = New System.Windows.Forms.Label
		Me._lbl_35 = New System.Windows.Forms.Label
		Me._lbl_34 = New System.Windows.Forms.Label
		Me._lbl_33 = New System.Windows.Forms.Label
		Me._Frame3_3 = New System.Windows.Forms.GroupBox
		Me._optStoreSpNumNone_3 = New System.Windows.Forms.RadioButton
		Me._optStoreSpNumRefNo_3 = New System.Windows.Forms.RadioButton
		Me._txtStoreSpNumRefNo_3 = New System.Windows.Forms.TextBox
		Me._optStoreSpNumCF_3 = New System.Windows.Forms.RadioButton
		Me._cboCFCustStoreSpNum_3 = New System.Windows.Forms.ComboBox
		Me._chkCFCustStoreSpNumUpdCust_3 = New System.Windows.Forms.CheckBox
		Me._lblStoreSpNumMinDigits_3 = New System.Windows.Forms.Label
		Me._lbl_32 = New System.Windows.Forms.Label
		Me._SSTab1_TabPage4 = New System.Windows.Forms.TabPage
		Me._fraBase_4 = New System.Windows.Forms.GroupBox
		Me._fraOrderStatus_4 = New System.Windows.Forms.GroupBox
		Me._chkDynaTrnsCMifNegMakePos_4 = New System.Windows.Forms.CheckBox
		Me._Frame10_4 = New System.Windows.Forms.GroupBox
		Me._chkStatusIgnoreIfBlank_4 = New System.Windows.Forms.CheckBox
		Me._optUseStatus_9 = New System.Windows.Forms.RadioButton
		Me._optUseStatus_8 = New System.Windows.Forms.RadioButton
		Me._txtOrderStatusCodesAccept_4 = New System.Windows.Forms.TextBox
		Me._txtOrderStatusCodesIgnore_4 = New System.Windows.Forms.TextBox
		Me._txtOrderStatusCodesPending_4 = New System.Windows.Forms.TextBox
		Me._Label60_4 = New System.Windows.Forms.Label
		Me._lbl_53 = New System.Windows.Forms.Label
		Me._lbl_52 = New System.Windows.Forms.Label
		Me._lbl_51 = New System.Windows.Forms.Label
		Me._fraImportAs_4 = New System.Windows.Forms.GroupBox
		Me._txtOrderStatusCodesAs1_4 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType1_4 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs2_4 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType2_4 = New System.Windows.Forms.ComboBox
		Me._chksStatusDelType1_4 = New System.Windows.Forms.CheckBox
		Me._txtOrderStatusCodesAs3_4 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType3_4 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs4_4 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType4_4 = New System.Windows.Forms.ComboBox
		Me._chksStatusDelType2_4 = New System.Windows.Forms.CheckBox
		Me._chksStatusDelType3_4 = New System.Windows.Forms.CheckBox
		Me._chksStatusDelType4_4 = New System.Windows.Forms.CheckBox
		Me._lbl_50 = New System.Windows.Forms.Label
		Me._lbl_49 = New System.Windows.Forms.Label
		Me._lbl_48 = New System.Windows.Forms.Label
		Me._Frame1_4 = New System.Windows.Forms.GroupBox
		Me._cboCFCustOrderID_4 = New System.Windows.Forms.ComboBox
		Me._Frame2_4 = New System.Windows.Forms.GroupBox
		Me._cboTemplateInvoice_4 = New System.Windows.Forms.ComboBox
		Me._cboTemplateSalesReceipt_4 = New System.Windows.Forms.ComboBox
		Me._cboTemplateSalesOrder_4 = New System.Windows.Forms.ComboBox
		Me._cboTemplateEstimate_4 = New System.Windows.Forms.ComboBox
		Me._lbl_47 = New System.Windows.Forms.Label
		Me._lbl_46 = New System.Windows.Forms.Label
		Me._lbl_45 = New System.Windows.Forms.Label
		Me._lbl_44 = New System.Windows.Forms.Label
		Me._Frame3_4 = New System.Windows.Forms.GroupBox
		Me._optStoreSpNumNone_4 = New System.Windows.Forms.RadioButton
		Me._optStoreSpNumRefNo_4 = New System.Windows.Forms.RadioButton
		Me._txtStoreSpNumRefNo_4 = New System.Windows.Forms.TextBox
		Me._optStoreSpNumCF_4 = New System.Windows.Forms.RadioButton
		Me._cboCFCustStoreSpNum_4 = New System.Windows.Forms.ComboBox
		Me._chkCFCustStoreSpNumUpdCust_4 = New System.Windows.Forms.CheckBox
		Me._lblStoreSpNumMinDigits_4 = New System.Windows.Forms.Label
		Me._lbl_43 = New System.Windows.Forms.Label
		Me._SSTab1_TabPage5 = New System.Windows.Forms.TabPage
		Me._fraBase_5 = New System.Windows.Forms.GroupBox
		Me._fraOrderStatus_5 = New System.Windows.Forms.GroupBox
		Me._chkDynaTrnsCMifNegMakePos_5 = New System.Windows.Forms.CheckBox
		Me._Frame10_5 = New System.Windows.Forms.GroupBox
		Me._chkStatusIgnoreIfBlank_5 = New System.Windows.Forms.CheckBox
		Me._optUseStatus_11 = New System.Windows.Forms.RadioButton
		Me._optUseStatus_10 = New System.Windows.Forms.RadioButton
		Me._txtOrderStatusCodesAccept_5 = New System.Windows.Forms.TextBox
		Me._txtOrderStatusCodesIgnore_5 = New System.Windows.Forms.TextBox
		Me._txtOrderStatusCodesPending_5 = New System.Windows.Forms.TextBox
		Me._Label60_5 = New System.Windows.Forms.Label
		Me._lbl_65 = New System.Windows.Forms.Label
		Me._lbl_64 = New System.Windows.Forms.Label
		Me._lbl_63 = New System.Windows.Forms.Label
		Me._fraImportAs_5 = New System.Windows.Forms.GroupBox
		Me._txtOrderStatusCodesAs1_5 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType1_5 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs2_5 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType2_5 = New System.Windows.Forms.ComboBox
		Me._chksStatusDelType1_5 = New System.Windows.Forms.CheckBox
		Me._txtOrderStatusCodesAs3_5 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType3_5 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs4_5 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType4_5 = New System.Windows.Forms.ComboBox
		Me._chksStatusDelType2_5 = New System.Windows.Forms.CheckBox
		Me._chksStatusDelType3_5 = New System.Windows.Forms.CheckBox
		Me._chksStatusDelType4_5 = New System.Windows.Forms.CheckBox
		Me._lbl_62 = New System.Windows.Forms.Label
		Me._lbl_61 = New System.Windows.Forms.Label
		Me._lbl_60 = New System.Windows.Forms.Label
		Me._Frame1_5 = New System.Windows.Forms.GroupBox
		Me._cboCFCustOrderID_5 = New System.Windows.Forms.ComboBox
		Me._Frame2_5 = New System.Windows.Forms.GroupBox
		Me._cboTemplateInvoice_5 = New System.Windows.Forms.ComboBox
		Me._cboTemplateSalesReceipt_5 = New System.Windows.Forms.ComboBox
		Me._cboTemplateSalesOrder_5 = New System.Windows.Forms.ComboBox
		Me._cboTemplateEstimate_5 = New System.Windows.Forms.ComboBox
		Me._lbl_59 = New System.Windows.Forms.Label
		Me._lbl_58 = New System.Windows.Forms.Label
		Me._lbl_57 = New System.Windows.Forms.Label
		Me._lbl_56 = New System.Windows.Forms.Label
		Me._Frame3_5 = New System.Windows.Forms.GroupBox
		Me._optStoreSpNumNone_5 = New System.Windows.Forms.RadioButton
		Me._optStoreSpNumRefNo_5 = New System.Windows.Forms.RadioButton
		Me._txtStoreSpNumRefNo_5 = New System.Windows.Forms.TextBox
		Me._optStoreSpNumCF_5 = New System.Windows.Forms.RadioButton
		Me._cboCFCustStoreSpNum_5 = New System.Windows.Forms.ComboBox
		Me._chkCFCustStoreSpNumUpdCust_5 = New System.Windows.Forms.CheckBox
		Me._lblStoreSpNumMinDigits_5 = New System.Windows.Forms.Label
		Me._lbl_55 = New System.Windows.Forms.Label
		Me._SSTab1_TabPage6 = New System.Windows.Forms.TabPage
		Me._fraBase_6 = New System.Windows.Forms.GroupBox
		Me._fraOrderStatus_6 = New System.Windows.Forms.GroupBox
		Me._chkDynaTrnsCMifNegMakePos_6 = New System.Windows.Forms.CheckBox
		Me._Frame10_6 = New System.Windows.Forms.GroupBox
		Me._chkStatusIgnoreIfBlank_6 = New System.Windows.Forms.CheckBox
		Me._optUseStatus_13 = New System.Windows.Forms.RadioButton
		Me._optUseStatus_12 = New System.Windows.Forms.RadioButton
		Me._txtOrderStatusCodesAccept_6 = New System.Windows.Forms.TextBox
		Me._txtOrderStatusCodesIgnore_6 = New System.Windows.Forms.TextBox
		Me._txtOrderStatusCodesPending_6 = New System.Windows.Forms.TextBox
		Me._Label60_6 = New System.Windows.Forms.Label
		Me._lbl_76 = New System.Windows.Forms.Label
		Me._lbl_75 = New System.Windows.Forms.Label
		Me._lbl_74 = New System.Windows.Forms.Label
		Me._fraImportAs_6 = New System.Windows.Forms.GroupBox
		Me._txtOrderStatusCodesAs1_6 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType1_6 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs2_6 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType2_6 = New System.Windows.Forms.ComboBox
		Me._chksStatusDelType1_6 = New System.Windows.Forms.CheckBox
		Me._txtOrderStatusCodesAs3_6 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType3_6 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs4_6 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType4_6 = New System.Windows.Forms.ComboBox
		Me._chksStatusDelType2_6 = New System.Windows.Forms.CheckBox
		Me._chksStatusDelType3_6 = New System.Windows.Forms.CheckBox
		Me._chksStatusDelType4_6 = New System.Windows.Forms.CheckBox
		Me._lbl_73 = New System.Windows.Forms.Label
		Me._lbl_72 = New System.Windows.Forms.Label
		Me._lbl_71 = New System.Windows.Forms.Label
		Me._Frame1_6 = New System.Windows.Forms.GroupBox
		Me._cboCFCustOrderID_6 = New System.Windows.Forms.ComboBox
		Me._Frame2_6 = New System.Windows.Forms.GroupBox
		Me._cboTemplateInvoice_6 = New System.Windows.Forms.ComboBox
		Me._cboTemplateSalesReceipt_6 = New System.Windows.Forms.ComboBox
		Me._cboTemplateSalesOrder_6 = New System.Windows.Forms.ComboBox
		Me._cboTemplateEstimate_6 = New System.Windows.Forms.ComboBox
		Me._lbl_70 = New System.Windows.Forms.Label
		Me._lbl_69 = New System.Windows.Forms.Label
		Me._lbl_68 = New System.Windows.Forms.Label
		Me._lbl_67 = New System.Windows.Forms.Label
		Me._Frame3_6 = New System.Windows.Forms.GroupBox
		Me._optStoreSpNumNone_6 = New System.Windows.Forms.RadioButton
		Me._optStoreSpNumRefNo_6 = New System.Windows.Forms.RadioButton
		Me._txtStoreSpNumRefNo_6 = New System.Windows.Forms.TextBox
		Me._optStoreSpNumCF_6 = New System.Windows.Forms.RadioButton
		Me._cboCFCustStoreSpNum_6 = New System.Windows.Forms.ComboBox
		Me._chkCFCustStoreSpNumUpdCust_6 = New System.Windows.Forms.CheckBox
		Me._lblStoreSpNumMinDigits_6 = New System.Windows.Forms.Label
		Me._lbl_66 = New System.Windows.Forms.Label
		Me._SSTab1_TabPage7 = New System.Windows.Forms.TabPage
		Me._fraBase_7 = New System.Windows.Forms.GroupBox
		Me._fraOrderStatus_7 = New System.Windows.Forms.GroupBox
		Me._Frame10_7 = New System.Windows.Forms.GroupBox
		Me._chkStatusIgnoreIfBlank_7 = New System.Windows.Forms.CheckBox
		Me._optUseStatus_15 = New System.Windows.Forms.RadioButton
		Me._optUseStatus_14 = New System.Windows.Forms.RadioButton
		Me._txtOrderStatusCodesAccept_7 = New System.Windows.Forms.TextBox
		Me._txtOrderStatusCodesIgnore_7 = New System.Windows.Forms.TextBox
		Me._txtOrderStatusCodesPending_7 = New System.Windows.Forms.TextBox
		Me._Label60_7 = New System.Windows.Forms.Label
		Me._lbl_87 = New System.Windows.Forms.Label
		Me._lbl_86 = New System.Windows.Forms.Label
		Me._lbl_85 = New System.Windows.Forms.Label
		Me._fraImportAs_7 = New System.Windows.Forms.GroupBox
		Me._txtOrderStatusCodesAs1_7 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType1_7 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs2_7 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType2_7 = New System.Windows.Forms.ComboBox
		Me._chksStatusDelType1_7 = New System.Windows.Forms.CheckBox
		Me._txtOrderStatusCodesAs3_7 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType3_7 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs4_7 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType4_7 = New System.Windows.Forms.ComboBox
		Me._chksStatusDelType2_7 = New System.Windows.Forms.CheckBox
		Me._chksStatusDelType3_7 = New System.Windows.Forms.CheckBox
		Me._chksStatusDelType4_7 = New System.Windows.Forms.CheckBox
		Me._lbl_84 = New System.Windows.Forms.Label
		Me._lbl_83 = New System.Windows.Forms.Label
		Me._lbl_82 = New System.Windows.Forms.Label
		Me._Frame1_7 = New System.Windows.Forms.GroupBox
		Me._cboCFCustOrderID_7 = New System.Windows.Forms.ComboBox
		Me._Frame2_7 = New System.Windows.Forms.GroupBox
		Me._cboTemplateInvoice_7 = New System.Windows.Forms.ComboBox
		Me._cboTemplateSalesReceipt_7 = New System.Windows.Forms.ComboBox
		Me._cboTemplateSalesOrder_7 = New System.Windows.Forms.ComboBox
		Me._cboTemplateEstimate_7 = New System.Windows.Forms.ComboBox
		Me._lbl_81 = New System.Windows.Forms.Label
		Me._lbl_80 = New System.Windows.Forms.Label
		Me._lbl_79 = New System.Windows.Forms.Label
		Me._lbl_78 = New System.Windows.Forms.Label
		Me._Frame3_7 = New System.Windows.Forms.GroupBox
		Me._optStoreSpNumNone_7 = New System.Windows.Forms.RadioButton
		Me._optStoreSpNumRefNo_7 = New System.Windows.Forms.RadioButton
		Me._txtStoreSpNumRefNo_7 = New System.Windows.Forms.TextBox
		Me._optStoreSpNumCF_7 = New System.Windows.Forms.RadioButton
		Me._cboCFCustStoreSpNum_7 = New System.Windows.Forms.ComboBox
		Me._chkCFCustStoreSpNumUpdCust_7 = New System.Windows.Forms.CheckBox
		Me._lblStoreSpNumMinDigits_7 = New System.Windows.Forms.Label
		Me._lbl_77 = New System.Windows.Forms.Label
		Me._SSTab1_TabPage8 = New System.Windows.Forms.TabPage
		Me._fraBase_8 = New System.Windows.Forms.GroupBox
		Me._fraOrderStatus_8 = New System.Windows.Forms.GroupBox
		Me._Frame10_8 = New System.Windows.Forms.GroupBox
		Me._chkStatusIgnoreIfBlank_8 = New System.Windows.Forms.CheckBox
		Me._optUseStatus_17 = New System.Windows.Forms.RadioButton
		Me._optUseStatus_16 = New System.Windows.Forms.RadioButton
		Me._txtOrderStatusCodesAccept_8 = New System.Windows.Forms.TextBox
		Me._txtOrderStatusCodesIgnore_8 = New System.Windows.Forms.TextBox
		Me._txtOrderStatusCodesPending_8 = New System.Windows.Forms.TextBox
		Me._Label60_8 = New System.Windows.Forms.Label
		Me._lbl_98 = New System.Windows.Forms.Label
		Me._lbl_97 = New System.Windows.Forms.Label
		Me._lbl_96 = New System.Windows.Forms.Label
		Me._fraImportAs_8 = New System.Windows.Forms.GroupBox
		Me._txtOrderStatusCodesAs1_8 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType1_8 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs2_8 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType2_8 = New System.Windows.Forms.ComboBox
		Me._chksStatusDelType1_8 = New System.Windows.Forms.CheckBox
		Me._txtOrderStatusCodesAs3_8 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType3_8 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs4_8 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType4_8 = New System.Windows.Forms.ComboBox
		Me._chksStatusDelType2_8 = New System.Windows.Forms.CheckBox
		Me._chksStatusDelType3_8 = New System.Windows.Forms.CheckBox
		Me._chksStatusDelType4_8 = New System.Windows.Forms.CheckBox
		Me._lbl_95 = New System.Windows.Forms.Label
		Me._lbl_94 = New System.Windows.Forms.Label
		Me._lbl_93 = New System.Windows.Forms.Label
		Me._Frame1_8 = New System.Windows.Forms.GroupBox
		Me._cboCFCustOrderID_8 = New System.Windows.Forms.ComboBox
		Me._Frame2_8 = New System.Windows.Forms.GroupBox
		Me._cboTemplateInvoice_8 = New System.Windows.Forms.ComboBox
		Me._cboTemplateSalesReceipt_8 = New System.Windows.Forms.ComboBox
		Me._cboTemplateSalesOrder_8 = New System.Windows.Forms.ComboBox
		Me._cboTemplateEstimate_8 = New System.Windows.Forms.ComboBox
		Me._lbl_92 = New System.Windows.Forms.Label
		Me._lbl_91 = New System.Windows.Forms.Label
		Me._lbl_90 = New System.Windows.Forms.Label
		Me._lbl_89 = New System.Windows.Forms.Label
		Me._Frame3_8 = New System.Windows.Forms.GroupBox
		Me._optStoreSpNumNone_8 = New System.Windows.Forms.RadioButton
		Me._optStoreSpNumRefNo_8 = New System.Windows.Forms.RadioButton
		Me._txtStoreSpNumRefNo_8 = New System.Windows.Forms.TextBox
		Me._optStoreSpNumCF_8 = New System.Windows.Forms.RadioButton
		Me._cboCFCustStoreSpNum_8 = New System.Windows.Forms.ComboBox
		Me._chkCFCustStoreSpNumUpdCust_8 = New System.Windows.Forms.CheckBox
		Me._lblStoreSpNumMinDigits_8 = New System.Windows.Forms.Label
		Me._lbl_88 = New System.Windows.Forms.Label
		Me._SSTab1_TabPage9 = New System.Windows.Forms.TabPage
		Me._fraBase_9 = New System.Windows.Forms.GroupBox
		Me._fraOrderStatus_9 = New System.Windows.Forms.GroupBox
		Me._Frame10_9 = New System.Windows.Forms.GroupBox
		Me._chkStatusIgnoreIfBlank_9 = New System.Windows.Forms.CheckBox
		Me._optUseStatus_19 = New System.Windows.Forms.RadioButton
		Me._optUseStatus_18 = New System.Windows.Forms.RadioButton
		Me._txtOrderStatusCodesAccept_9 = New System.Windows.Forms.TextBox
		Me._txtOrderStatusCodesIgnore_9 = New System.Windows.Forms.TextBox
		Me._txtOrderStatusCodesPending_9 = New System.Windows.Forms.TextBox
		Me._Label60_9 = New System.Windows.Forms.Label
		Me._lbl_109 = New System.Windows.Forms.Label
		Me._lbl_108 = New System.Windows.Forms.Label
		Me._lbl_107 = New System.Windows.Forms.Label
		Me._fraImportAs_9 = New System.Windows.Forms.GroupBox
		Me._txtOrderStatusCodesAs1_9 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType1_9 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs2_9 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType2_9 = New System.Windows.Forms.ComboBox
		Me._chksStatusDelType1_9 = New System.Windows.Forms.CheckBox
		Me._txtOrderStatusCodesAs3_9 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType3_9 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs4_9 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType4_9 = New System.Windows.Forms.ComboBox
		Me._chksStatusDelType2_9 = New System.Windows.Forms.CheckBox
		Me._chksStatusDelType3_9 = New System.Windows.Forms.CheckBox
		Me._chksStatusDelType4_9 = New System.Windows.Forms.CheckBox
		Me._lbl_106 = New System.Windows.Forms.Label
		Me._lbl_105 = New System.Windows.Forms.Label
		Me._lbl_104 = New System.Windows.Forms.Label
		Me._Frame1_9 = New System.Windows.Forms.GroupBox
		Me._cboCFCustOrderID_9 = New System.Windows.Forms.ComboBox
		Me._Frame2_9 = New System.Windows.Forms.GroupBox
		Me._cboTemplateInvoice_9 = New System.Windows.Forms.ComboBox
		Me._cboTemplateSalesReceipt_9 = New System.Windows.Forms.ComboBox
		Me._cboTemplateSalesOrder_9 = New System.Windows.Forms.ComboBox
		Me._cboTemplateEstimate_9 = New System.Windows.Forms.ComboBox
		Me._lbl_103 = New System.Windows.Forms.Label
		Me._lbl_102 = New System.Windows.Forms.Label
		Me._lbl_101 = New System.Windows.Forms.Label
		Me._lbl_100 = New System.Windows.Forms.Label
		Me._Frame3_9 = New System.Windows.Forms.GroupBox
		Me._optStoreSpNumNone_9 = New System.Windows.Forms.RadioButton
		Me._optStoreSpNumRefNo_9 = New System.Windows.Forms.RadioButton
		Me._txtStoreSpNumRefNo_9 = New System.Windows.Forms.TextBox
		Me._optStoreSpNumCF_9 = New System.Windows.Forms.RadioButton
		Me._cboCFCustStoreSpNum_9 = New System.Windows.Forms.ComboBox
		Me._chkCFCustStoreSpNumUpdCust_9 = New System.Windows.Forms.CheckBox
		Me._lblStoreSpNumMinDigits_9 = New System.Windows.Forms.Label
		Me._lbl_99 = New System.Windows.Forms.Label
		Me._SSTab1_TabPage10 = New System.Windows.Forms.TabPage
		Me._fraBase_10 = New System.Windows.Forms.GroupBox
		Me._fraOrderStatus_10 = New System.Windows.Forms.GroupBox
		Me._Frame10_10 = New System.Windows.Forms.GroupBox
		Me._chkStatusIgnoreIfBlank_10 = New System.Windows.Forms.CheckBox
		Me._optUseStatus_21 = New System.Windows.Forms.RadioButton
		Me._optUseStatus_20 = New System.Windows.Forms.RadioButton
		Me._txtOrderStatusCodesAccept_10 = New System.Windows.Forms.TextBox
		Me._txtOrderStatusCodesIgnore_10 = New System.Windows.Forms.TextBox
		Me._txtOrderStatusCodesPending_10 = New System.Windows.Forms.TextBox
		Me._Label60_10 = New System.Windows.Forms.Label
		Me._lbl_120 = New System.Windows.Forms.Label
		Me._lbl_119 = New System.Windows.Forms.Label
		Me._lbl_118 = New System.Windows.Forms.Label
		Me._fraImportAs_10 = New System.Windows.Forms.GroupBox
		Me._txtOrderStatusCodesAs1_10 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType1_10 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs2_10 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType2_10 = New System.Windows.Forms.ComboBox
		Me._chksStatusDelType1_10 = New System.Windows.Forms.CheckBox
		Me._txtOrderStatusCodesAs3_10 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType3_10 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs4_10 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType4_10 = New System.Windows.Forms.ComboBox
		Me._chksStatusDelType2_10 = New System.Windows.Forms.CheckBox
		Me._chksStatusDelType3_10 = New System.Windows.Forms.CheckBox
		Me._chksStatusDelType4_10 = New System.Windows.Forms.CheckBox
		Me._lbl_117 = New System.Windows.Forms.Label
		Me._lbl_116 = New System.Windows.Forms.Label
		Me._lbl_115 = New System.Windows.Forms.Label
		Me._Frame1_10 = New System.Windows.Forms.GroupBox
		Me._cboCFCustOrderID_10 = New System.Windows.Forms.ComboBox
		Me._Frame2_10 = New System.Windows.Forms.GroupBox
		Me._cboTemplateInvoice_10 = New System.Windows.Forms.ComboBox
		Me._cboTemplateSalesReceipt_10 = New System.Windows.Forms.ComboBox
		Me._cboTemplateSalesOrder_10 = New System.Windows.Forms.ComboBox
		Me._cboTemplateEstimate_10 = New System.Windows.Forms.ComboBox
		Me._lbl_114 = New System.Windows.Forms.Label
		Me._lbl_113 = New System.Windows.Forms.Label
		Me._lbl_112 = New System.Windows.Forms.Label
		Me._lbl_111 = New System.Windows.Forms.Label
		Me._Frame3_10 = New System.Windows.Forms.GroupBox
		Me._optStoreSpNumNone_10 = New System.Windows.Forms.RadioButton
		Me._optStoreSpNumRefNo_10 = New System.Windows.Forms.RadioButton
		Me._txtStoreSpNumRefNo_10 = New System.Windows.Forms.TextBox
		Me._optStoreSpNumCF_10 = New System.Windows.Forms.RadioButton
		Me._cboCFCustStoreSpNum_10 = New System.Windows.Forms.ComboBox
		Me._chkCFCustStoreSpNumUpdCust_10 = New System.Windows.Forms.CheckBox
		Me._lblStoreSpNumMinDigits_10 = New System.Windows.Forms.Label
		Me._lbl_110 = New System.Windows.Forms.Label
		Me._SSTab1_TabPage11 = New System.Windows.Forms.TabPage
		Me._fraBase_11 = New System.Windows.Forms.GroupBox
		Me._fraOrderStatus_11 = New System.Windows.Forms.GroupBox
		Me._Frame10_11 = New System.Windows.Forms.GroupBox
		Me._chkStatusIgnoreIfBlank_11 = New System.Windows.Forms.CheckBox
		Me._optUseStatus_23 = New System.Windows.Forms.RadioButton
		Me._optUseStatus_22 = New System.Windows.Forms.RadioButton
		Me._txtOrderStatusCodesAccept_11 = New System.Windows.Forms.TextBox
		Me._txtOrderStatusCodesIgnore_11 = New System.Windows.Forms.TextBox
		Me._txtOrderStatusCodesPending_11 = New System.Windows.Forms.TextBox
		Me._Label60_11 = New System.Windows.Forms.Label
		Me._lbl_131 = New System.Windows.Forms.Label
		Me._lbl_130 = New System.Windows.Forms.Label
		Me._lbl_129 = New System.Windows.Forms.Label
		Me._fraImportAs_11 = New System.Windows.Forms.GroupBox
		Me._txtOrderStatusCodesAs1_11 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType1_11 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs2_11 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType2_11 = New System.Windows.Forms.ComboBox
		Me._chksStatusDelType1_11 = New System.Windows.Forms.CheckBox
		Me._txtOrderStatusCodesAs3_11 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType3_11 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs4_11 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType4_11 = New System.Windows.Forms.ComboBox
		Me._chksStatusDelType2_11 = New System.Windows.Forms.CheckBox
		Me._chksStatusDelType3_11 = New System.Windows.Forms.CheckBox
		Me._chksStatusDelType4_11 = New System.Windows.Forms.CheckBox
		Me._lbl_128 = New System.Windows.Forms.Label
		Me._lbl_127 = New System.Windows.Forms.Label
		Me._lbl_126 = New System.Windows.Forms.Label
		Me._Frame1_11 = New System.Windows.Forms.GroupBox
		Me._cboCFCustOrderID_11 = New System.Windows.Forms.ComboBox
		Me._Frame2_11 = New System.Windows.Forms.GroupBox
		Me._cboTemplateInvoice_11 = New System.Windows.Forms.ComboBox
		Me._cboTemplateSalesReceipt_11 = New System.Windows.Forms.ComboBox
		Me._cboTemplateSalesOrder_11 = New System.Windows.Forms.ComboBox
		Me._cboTemplateEstimate_11 = New System.Windows.Forms.ComboBox
		Me._lbl_125 = New System.Windows.Forms.Label
		Me._lbl_124 = New System.Windows.Forms.Label
		Me._lbl_123 = New System.Windows.Forms.Label
		Me._lbl_122 = New System.Windows.Forms.Label
		Me._Frame3_11 = New System.Windows.Forms.GroupBox
		Me._optStoreSpNumNone_11 = New System.Windows.Forms.RadioButton
		Me._optStoreSpNumRefNo_11 = New System.Windows.Forms.RadioButton
		Me._txtStoreSpNumRefNo_11 = New System.Windows.Forms.TextBox
		Me._optStoreSpNumCF_11 = New System.Windows.Forms.RadioButton
		Me._cboCFCustStoreSpNum_11 = New System.Windows.Forms.ComboBox
		Me._chkCFCustStoreSpNumUpdCust_11 = New System.Windows.Forms.CheckBox
		Me._lblStoreSpNumMinDigits_11 = New System.Windows.Forms.Label
		Me._lbl_121 = New System.Windows.Forms.Label
		Me._SSTab1_TabPage12 = New System.Windows.Forms.TabPage
		Me._fraBase_12 = New System.Windows.Forms.GroupBox
		Me._fraOrderStatus_12 = New System.Windows.Forms.GroupBox
		Me._Frame10_12 = New System.Windows.Forms.GroupBox
		Me._chkStatusIgnoreIfBlank_12 = New System.Windows.Forms.CheckBox
		Me._optUseStatus_25 = New System.Windows.Forms.RadioButton
		Me._optUseStatus_24 = New System.Windows.Forms.RadioButton
		Me._txtOrderStatusCodesAccept_12 = New System.Windows.Forms.TextBox
		Me._txtOrderStatusCodesIgnore_12 = New System.Windows.Forms.TextBox
		Me._txtOrderStatusCodesPending_12 = New System.Windows.Forms.TextBox
		Me._Label60_12 = New System.Windows.Forms.Label
		Me._lbl_142 = New System.Windows.Forms.Label
		Me._lbl_141 = New System.Windows.Forms.Label
		Me._lbl_140 = New System.Windows.Forms.Label
		Me._fraImportAs_12 = New System.Windows.Forms.GroupBox
		Me._txtOrderStatusCodesAs1_12 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType1_12 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs2_12 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType2_12 = New System.Windows.Forms.ComboBox
		Me._chksStatusDelType1_12 = New System.Windows.Forms.CheckBox
		Me._txtOrderStatusCodesAs3_12 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType3_12 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs4_12 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType4_12 = New System.Windows.Forms.ComboBox
		Me._chksStatusDelType2_12 = New System.Windows.Forms.CheckBox
		Me._chksStatusDelType3_12 = New System.Windows.Forms.CheckBox
		Me._chksStatusDelType4_12 = New System.Windows.Forms.CheckBox
		Me._lbl_139 = New System.Windows.Forms.Label
		Me._lbl_138 = New System.Windows.Forms.Label
		Me._lbl_137 = New System.Windows.Forms.Label
		Me._Frame1_12 = New System.Windows.Forms.GroupBox
		Me._cboCFCustOrderID_12 = New System.Windows.Forms.ComboBox
		Me._Frame2_12 = New System.Windows.Forms.GroupBox
		Me._cboTemplateInvoice_12 = New System.Windows.Forms.ComboBox
		Me._cboTemplateSalesReceipt_12 = New System.Windows.Forms.ComboBox
		Me._cboTemplateSalesOrder_12 = New System.Windows.Forms.ComboBox
		Me._cboTemplateEstimate_12 = New System.Windows.Forms.ComboBox
		Me._lbl_136 = New System.Windows.Forms.Label
		Me._lbl_135 = New System.Windows.Forms.Label
		Me._lbl_134 = New System.Windows.Forms.Label
		Me._lbl_133 = New System.Windows.Forms.Label
		Me._Frame3_12 = New System.Windows.Forms.GroupBox
		Me._optStoreSpNumNone_12 = New System.Windows.Forms.RadioButton
		Me._optStoreSpNumRefNo_12 = New System.Windows.Forms.RadioButton
		Me._txtStoreSpNumRefNo_12 = New System.Windows.Forms.TextBox
		Me._optStoreSpNumCF_12 = New System.Windows.Forms.RadioButton
		Me._cboCFCustStoreSpNum_12 = New System.Windows.Forms.ComboBox
		Me._chkCFCustStoreSpNumUpdCust_12 = New System.Windows.Forms.CheckBox
		Me._lblStoreSpNumMinDigits_12 = New System.Windows.Forms.Label
		Me._lbl_132 = New System.Windows.Forms.Label
		Me._SSTab1_TabPage13 = New System.Windows.Forms.TabPage
		Me._fraBase_13 = New System.Windows.Forms.GroupBox
		Me._fraOrderStatus_13 = New System.Windows.Forms.GroupBox
		Me._Frame10_13 = New System.Windows.Forms.GroupBox
		Me._chkStatusIgnoreIfBlank_13 = New System.Windows.Forms.CheckBox
		Me._optUseStatus_27 = New System.Windows.Forms.RadioButton
		Me._optUseStatus_26 = New System.Windows.Forms.RadioButton
		Me._txtOrderStatusCodesAccept_13 = New System.Windows.Forms.TextBox
		Me._txtOrderStatusCodesIgnore_13 = New System.Windows.Forms.TextBox
		Me._txtOrderStatusCodesPending_13 = New System.Windows.Forms.TextBox
		Me._Label60_13 = New System.Windows.Forms.Label
		Me._lbl_153 = New System.Windows.Forms.Label
		Me._lbl_152 = New System.Windows.Forms.Label
		Me._lbl_151 = New System.Windows.Forms.Label
		Me._fraImportAs_13 = New System.Windows.Forms.GroupBox
		Me._txtOrderStatusCodesAs1_13 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType1_13 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs2_13 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType2_13 = New System.Windows.Forms.ComboBox
		Me._chksStatusDelType1_13 = New System.Windows.Forms.CheckBox
		Me._txtOrderStatusCodesAs3_13 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType3_13 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs4_13 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType4_13 = New System.Windows.Forms.ComboBox
		Me._chksStatusDelType2_13 = New System.Windows.Forms.CheckBox
		Me._chksStatusDelType3_13 = New System.Windows.Forms.CheckBox
		Me._chksStatusDelType4_13 = New System.Windows.Forms.CheckBox
		Me._lbl_150 = New System.Windows.Forms.Label
		Me._lbl_149 = New System.Windows.Forms.Label
		Me._lbl_148 = New System.Windows.Forms.Label
		Me._Frame1_13 = New System.Windows.Forms.GroupBox
		Me._cboCFCustOrderID_13 = New System.Windows.Forms.ComboBox
		Me._Frame2_13 = New System.Windows.Forms.GroupBox
		Me._cboTemplateInvoice_13 = New System.Windows.Forms.ComboBox
		Me._cboTemplateSalesReceipt_13 = New System.Windows.Forms.ComboBox
		Me._cboTemplateSalesOrder_13 = New System.Windows.Forms.ComboBox
		Me._cboTemplateEstimate_13 = New System.Windows.Forms.ComboBox
		Me._lbl_147 = New System.Windows.Forms.Label
		Me._lbl_146 = New System.Windows.Forms.Label
		Me._lbl_145 = New System.Windows.Forms.Label
		Me._lbl_144 = New System.Windows.Forms.Label
		Me._Frame3_13 = New System.Windows.Forms.GroupBox
		Me._optStoreSpNumNone_13 = New System.Windows.Forms.RadioButton
		Me._optStoreSpNumRefNo_13 = New System.Windows.Forms.RadioButton
		Me._txtStoreSpNumRefNo_13 = New System.Windows.Forms.TextBox
		Me._optStoreSpNumCF_13 = New System.Windows.Forms.RadioButton
		Me._cboCFCustStoreSpNum_13 = New System.Windows.Forms.ComboBox
		Me._chkCFCustStoreSpNumUpdCust_13 = New System.Windows.Forms.CheckBox
		Me._lblStoreSpNumMinDigits_13 = New System.Windows.Forms.Label
		Me._lbl_143 = New System.Windows.Forms.Label
		Me._SSTab1_TabPage14 = New System.Windows.Forms.TabPage
		Me._fraBase_14 = New System.Windows.Forms.GroupBox
		Me._fraOrderStatus_14 = New System.Windows.Forms.GroupBox
		Me._Frame10_14 = New System.Windows.Forms.GroupBox
		Me._chkStatusIgnoreIfBlank_14 = New System.Windows.Forms.CheckBox
		Me._optUseStatus_29 = New System.Windows.Forms.RadioButton
		Me._optUseStatus_28 = New System.Windows.Forms.RadioButton
		Me._txtOrderStatusCodesAccept_14 = New System.Windows.Forms.TextBox
		Me._txtOrderStatusCodesIgnore_14 = New System.Windows.Forms.TextBox
		Me._txtOrderStatusCodesPending_14 = New System.Windows.Forms.TextBox
		Me._Label60_14 = New System.Windows.Forms.Label
		Me._lbl_164 = New System.Windows.Forms.Label
		Me._lbl_163 = New System.Windows.Forms.Label
		Me._lbl_162 = New System.Windows.Forms.Label
		Me._fraImportAs_14 = New System.Windows.Forms.GroupBox
		Me._txtOrderStatusCodesAs1_14 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType1_14 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs2_14 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType2_14 = New System.Windows.Forms.ComboBox
		Me._chksStatusDelType1_14 = New System.Windows.Forms.CheckBox
		Me._txtOrderStatusCodesAs3_14 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType3_14 = New System.Windows.Forms.ComboBox
		Me._txtOrderStatusCodesAs4_14 = New System.Windows.Forms.TextBox
		Me._cboStatusAsType4_14 = New System.Windows.Forms.ComboBox
		Me._chksStatusDelType2_14 = New System.Windows.Forms.CheckBox
		Me._chksStatusDelType3_14 = New System.Windows.Forms.CheckBox
		Me._chksStatusDelType4_14 = New System.Windows.Forms.CheckBox
		Me._lbl_161 = New System.Windows.Forms.Label
		Me._lbl_160 = New System.Windows.Forms.Label
		Me._lbl_159 = New System.Windows.Forms.Label
		Me._Frame1_14 = New System.Windows.Forms.GroupBox
		Me._cboCFCustOrderID_14 = New System.Windows.Forms.ComboBox
		Me._Frame2_14 = New System.Windows.Forms.GroupBox
		Me._cboTemplateInvoice_14 = New System.Windows.Forms.ComboBox
		Me._cboTemplateSalesReceipt_14 = New System.Windows.Forms.ComboBox
		Me._cboTemplateSalesOrder_14 = New System.Windows.Forms.ComboBox
		Me._cboTemplateEstimate_14 = New System.Windows.Forms.ComboBox
		Me._lbl_158 = New System.Windows.Forms.Label
		Me._lbl_157 = New System.Windows.Forms.Label
		Me._lbl_156 = New System.Windows.Forms.Label
		Me._lbl_155 = New System.Windows.Forms.Label
		Me._Frame3_14 = New System.Windows.Forms.GroupBox
		Me._optStoreSpNumNone_14 = New System.Windows.Forms.RadioButton
		Me._optStoreSpNumRefNo_14 = New System.Windows.Forms.RadioButton
		Me._txtStoreSpNumRefNo_14 = New System.Windows.Forms.TextBox
		Me._optStoreSpNumCF_14 = New System.Windows.Forms.RadioButton
		Me._cboCFCustStoreSpNum_14 = New System.Windows.Forms.ComboBox
		Me._chkCFCustStoreSpNumUpdCust_14 = New System.Windows.Forms.CheckBox
		Me._lblStoreSpNumMinDigits_14 = New System.Windows.Forms.Label
		Me._lbl_154 = New System.Windows.Forms.Label
		Me.cmdTest = New System.Windows.Forms.Button
		Me.cmdStoreAdvanced = New System.Windows.Forms.Button
		Me.cmdSaveSettings = New System.Windows.Forms.Button
		Me.cmdClose = New System.Windows.Forms.Button
		Me.cmdReturn = New System.Windows.Forms.Button
		Me.cmdQuit = New System.Windows.Forms.Button
		Me.lblCopyRight = New System.Windows.Forms.Label
		Me.lblMsg = New System.Windows.Forms.Label
		Me.lblStoreControls = New System.Windows.Forms.Label
		Me.SSTab1.SuspendLayout()
		Me._SSTab1_TabPage0.SuspendLayout()
		Me._fraBase_0.SuspendLayout()
		Me._fraOrderStatus_0.SuspendLayout()
		Me._Frame3_0.SuspendLayout()
		Me._Frame2_0.SuspendLayout()
		Me._Frame1_0.SuspendLayout()
		Me._fraImportAs_0.SuspendLayout()
		Me._Frame10_0.SuspendLayout()
		Me._SSTab1_TabPage1.SuspendLayout()
		Me._fraBase_1.SuspendLayout()
		Me._fraOrderStatus_1.SuspendLayout()
		Me._Frame10_1.SuspendLayout()
		Me._fraImportAs_1.SuspendLayout()
		Me._Frame1_1.SuspendLayout()
		Me._Frame2_1.SuspendLayout()
		Me._Frame3_1.SuspendLayout()
		Me._SSTab1_TabPage2.SuspendLayout()
		Me._fraBase_2.SuspendLayout()
		Me._fraOrderStatus_2.SuspendLayout()
		Me._Frame10_2.SuspendLayout()
		Me._fraImportAs_2.SuspendLayout()
		Me._Frame1_2.SuspendLayout()
		Me._Frame2_2.SuspendLayout()
		Me._Frame3_2.SuspendLayout()
		Me._SSTab1_TabPage3.SuspendLayout()
		Me._fraBase_3.SuspendLayout()
		Me._fraOrderStatus_3.SuspendLayout()
		Me._Frame10_3.SuspendLayout()
		Me._fraImportAs_3.SuspendLayout()
		Me._Frame1_3.SuspendLayout()
		Me._Frame2_3.SuspendLayout()
		Me._Frame3_3.SuspendLayout()
		Me._SSTab1_TabPage4.SuspendLayout()
		Me._fraBase_4.SuspendLayout()
		Me._fraOrderStatus_4.SuspendLayout()
		Me._Frame10_4.SuspendLayout()
		Me._fraImportAs_4.SuspendLayout()
		Me._Frame1_4.SuspendLayout()
		Me._Frame2_4.SuspendLayout()
		Me._Frame3_4.SuspendLayout()
		Me._SSTab1_TabPage5.SuspendLayout()
		Me._fraBase_5.SuspendLayout()
		Me._fraOrderStatus_5.SuspendLayout()
		Me._Frame10_5.SuspendLayout()
		Me._fraImportAs_5.SuspendLayout()
		Me._Frame1_5.SuspendLayout()
		Me._Frame2_5.SuspendLayout()
		Me._Frame3_5.SuspendLayout()
		Me._SSTab1_TabPage6.SuspendLayout()
		Me._fraBase_6.SuspendLayout()
		Me._fraOrderStatus_6.SuspendLayout()
		Me._Frame10_6.SuspendLayout()
		Me._fraImportAs_6.SuspendLayout()
		Me._Frame1_6.SuspendLayout()
		Me._Frame2_6.SuspendLayout()
		Me._Frame3_6.SuspendLayout()
		Me._SSTab1_TabPage7.SuspendLayout()
		Me._fraBase_7.SuspendLayout()
		Me._fraOrderStatus_7.SuspendLayout()
		Me._Frame10_7.SuspendLayout()
		Me._fraImportAs_7.SuspendLayout()
		Me._Frame1_7.SuspendLayout()
		Me._Frame2_7.SuspendLayout()
		Me._Frame3_7.SuspendLayout()
		Me._SSTab1_TabPage8.SuspendLayout()
		Me._fraBase_8.SuspendLayout()
		Me._fraOrderStatus_8.SuspendLayout()
		Me._Frame10_8.SuspendLayout()
		Me._fraImportAs_8.SuspendLayout()
		Me._Frame1_8.SuspendLayout()
		Me._Frame2_8.SuspendLayout()
		Me._Frame3_8.SuspendLayout()
		Me._SSTab1_TabPage9.SuspendLayout()
		Me._fraBase_9.SuspendLayout()
		Me._fraOrderStatus_9.SuspendLayout()
		Me._Frame10_9.SuspendLayout()
		Me._fraImportAs_9.SuspendLayout()
		Me._Frame1_9.SuspendLayout()
		Me._Frame2_9.SuspendLayout()
		Me._Frame3_9.SuspendLayout()
		Me._SSTab1_TabPage10.SuspendLayout()
		Me._fraBase_10.SuspendLayout()
		Me._fraOrderStatus_10.SuspendLayout()
		Me._Frame10_10.SuspendLayout()
		Me._fraImportAs_10.SuspendLayout()
		Me._Frame1_10.SuspendLayout()
		Me._Frame2_10.SuspendLayout()
		Me._Frame3_10.SuspendLayout()
		Me._SSTab1_TabPage11.SuspendLayout()
		Me._fraBase_11.SuspendLayout()
		Me._fraOrderStatus_11.SuspendLayout()
		Me._Frame10_11.SuspendLayout()
		Me._fraImportAs_11.SuspendLayout()
		Me._Frame1_11.SuspendLayout()
		Me._Frame2_11.SuspendLayout()
		Me._Frame3_11.SuspendLayout()
		Me._SSTab1_TabPage12.SuspendLayout()
		Me._fraBase_12.SuspendLayout()
		Me._fraOrderStatus_12.SuspendLayout()
		Me._Frame10_12.SuspendLayout()
		Me._fraImportAs_12.SuspendLayout()
		Me._Frame1_12.SuspendLayout()
		Me._Frame2_12.SuspendLayout()
		Me._Frame3_12.SuspendLayout()
		Me._SSTab1_TabPage13.SuspendLayout()
		Me._fraBase_13.SuspendLayout()
		Me._fraOrderStatus_13.SuspendLayout()
		Me._Frame10_13.SuspendLayout()
		Me._fraImportAs_13.SuspendLayout()
		Me._Frame1_13.SuspendLayout()
		Me._Frame2_13.SuspendLayout()
		Me._Frame3_13.SuspendLayout()
		Me._SSTab1_TabPage14.SuspendLayout()
		Me._fraBase_14.SuspendLayout()
		Me._fraOrderStatus_14.SuspendLayout()
		Me._Frame10_14.SuspendLayout()
		Me._fraImportAs_14.SuspendLayout()
		Me._Frame1_14.SuspendLayout()
		Me._Frame2_14.SuspendLayout()
		Me._Frame3_14.SuspendLayout()
		Me.SuspendLayout()
		'
		'SSTab1
		'
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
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
		Me.InitializeComponentPart14()
		Me.InitializeComponentPart15()
	End Sub
#End Region 
End Class
