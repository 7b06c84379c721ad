Partial Friend Class frmStoresAdvanced
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
        FormLoaded = True
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not dy Then
				Form_Terminate_Renamed()
				dy = True
			End If
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Private dy As Boolean
    Public WithEvents cmdCompanySettings As System.Windows.Forms.Button
	Public WithEvents cmdAddlSettings As System.Windows.Forms.Button
	Public WithEvents cmdQuit As System.Windows.Forms.Button
	Public WithEvents cmdReturn As System.Windows.Forms.Button
    Public WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents cmdSaveSettings As System.Windows.Forms.Button
	Public WithEvents _optStoreOTClassExtraOtherDisc2_0 As System.Windows.Forms.RadioButton
	Public WithEvents _optStoreOTClassExtraOtherChg2_0 As System.Windows.Forms.RadioButton
	Public WithEvents _txtStoreOTClassExtra2_0 As System.Windows.Forms.TextBox
	Public WithEvents _fraOTClasses2_1 As System.Windows.Forms.GroupBox
	Public WithEvents _txtStoreOTClassExtra1_0 As System.Windows.Forms.TextBox
	Public WithEvents _optStoreOTClassExtraOtherChg1_0 As System.Windows.Forms.RadioButton
	Public WithEvents _optStoreOTClassExtraOtherDisc1_0 As System.Windows.Forms.RadioButton
	Public WithEvents _fraOTClasses1_0 As System.Windows.Forms.GroupBox
	Public WithEvents _fraOT_0 As System.Windows.Forms.GroupBox
	Public WithEvents _txtRowDLM_0 As System.Windows.Forms.TextBox
	Public WithEvents _optDiscArePCLetQBCalcSubtotal_0 As System.Windows.Forms.RadioButton
	Public WithEvents _optDiscArePCButCalcAmt_0 As System.Windows.Forms.RadioButton
	Public WithEvents _optDiscArePCLetQBCalc_0 As System.Windows.Forms.RadioButton
	Public WithEvents _optDiscAreAmts_0 As System.Windows.Forms.RadioButton
	Public WithEvents _Frame2_0 As System.Windows.Forms.GroupBox
	Public WithEvents _txtCartTaxItem_0 As System.Windows.Forms.TextBox
	Public WithEvents _txtCartShippingItem_0 As System.Windows.Forms.TextBox
	Public WithEvents _lbl_7 As System.Windows.Forms.Label
	Public WithEvents _lbl_42 As System.Windows.Forms.Label
	Public WithEvents _Frame1_0 As System.Windows.Forms.GroupBox
	Public WithEvents _txtS_0 As System.Windows.Forms.TextBox
	Public WithEvents _lbl_90 As System.Windows.Forms.Label
	Public WithEvents _fraBase_0 As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents _optStoreOTClassExtraOtherDisc1_1 As System.Windows.Forms.RadioButton
	Public WithEvents _optStoreOTClassExtraOtherChg1_1 As System.Windows.Forms.RadioButton
	Public WithEvents _txtStoreOTClassExtra1_1 As System.Windows.Forms.TextBox
	Public WithEvents _fraOTClasses1_1 As System.Windows.Forms.GroupBox
	Public WithEvents _txtStoreOTClassExtra2_1 As System.Windows.Forms.TextBox
	Public WithEvents _optStoreOTClassExtraOtherChg2_1 As System.Windows.Forms.RadioButton
	Public WithEvents _optStoreOTClassExtraOtherDisc2_1 As System.Windows.Forms.RadioButton
	Public WithEvents _fraOTClasses2_0 As System.Windows.Forms.GroupBox
	Public WithEvents _fraOT_1 As System.Windows.Forms.GroupBox
	Public WithEvents _txtS_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtCartShippingItem_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtCartTaxItem_1 As System.Windows.Forms.TextBox
	Public WithEvents _lbl_11 As System.Windows.Forms.Label
	Public WithEvents _lbl_10 As System.Windows.Forms.Label
	Public WithEvents _Frame1_1 As System.Windows.Forms.GroupBox
	Public WithEvents _optDiscAreAmts_1 As System.Windows.Forms.RadioButton
	Public WithEvents _optDiscArePCLetQBCalc_1 As System.Windows.Forms.RadioButton
	Public WithEvents _optDiscArePCButCalcAmt_1 As System.Windows.Forms.RadioButton
	Public WithEvents _optDiscArePCLetQBCalcSubtotal_1 As System.Windows.Forms.RadioButton
	Public WithEvents _Frame2_1 As System.Windows.Forms.GroupBox
	Public WithEvents _txtRowDLM_1 As System.Windows.Forms.TextBox
	Public WithEvents _lbl_12 As System.Windows.Forms.Label
	Public WithEvents _fraBase_1 As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents _optStoreOTClassExtraOtherDisc1_2 As System.Windows.Forms.RadioButton
	Public WithEvents _optStoreOTClassExtraOtherChg1_2 As System.Windows.Forms.RadioButton
	Public WithEvents _txtStoreOTClassExtra1_2 As System.Windows.Forms.TextBox
	Public WithEvents _fraOTClasses1_2 As System.Windows.Forms.GroupBox
	Public WithEvents _txtStoreOTClassExtra2_2 As System.Windows.Forms.TextBox
	Public WithEvents _optStoreOTClassExtraOtherChg2_2 As System.Windows.Forms.RadioButton
	Public WithEvents _optStoreOTClassExtraOtherDisc2_2 As System.Windows.Forms.RadioButton
	Public WithEvents _fraOTClasses2_2 As System.Windows.Forms.GroupBox
	Public WithEvents _fraOT_2 As System.Windows.Forms.GroupBox
	Public WithEvents _txtS_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtCartShippingItem_2 As System.Windows.Forms.TextBox
	Public WithEvents _txtCartTaxItem_2 As System.Windows.Forms.TextBox
	Public WithEvents _lbl_21 As System.Windows.Forms.Label
	Public WithEvents _lbl_20 As System.Windows.Forms.Label
#End Region
End Class
