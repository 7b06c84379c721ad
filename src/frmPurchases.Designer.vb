Partial Friend Class frmPurchases
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents cmdSaveSettings As System.Windows.Forms.Button
    Public WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents cmdReturn As System.Windows.Forms.Button
    Public WithEvents _chkPOToBePrinted_0 As System.Windows.Forms.CheckBox
    Public WithEvents _chkPOToBeEmailed_0 As System.Windows.Forms.CheckBox
    Public WithEvents _cboVendor_0 As System.Windows.Forms.ComboBox
    Public WithEvents _chkPOShipToCustomer_0 As System.Windows.Forms.CheckBox
    Public WithEvents _chkPOuseVendorIfBlank_0 As System.Windows.Forms.CheckBox
    Public WithEvents _lbl_0 As System.Windows.Forms.Label
    Public WithEvents Frame7 As System.Windows.Forms.GroupBox
    Public WithEvents _cboTemplatePurchases_0 As System.Windows.Forms.ComboBox
    Public WithEvents _cboClassPurchases_0 As System.Windows.Forms.ComboBox
    Public WithEvents chkPOShippingExclude As System.Windows.Forms.CheckBox
    Public WithEvents _lbl_91 As System.Windows.Forms.Label
    Public WithEvents _lbl_92 As System.Windows.Forms.Label
    Public WithEvents Frame6 As System.Windows.Forms.GroupBox
    Public WithEvents _optPODateBelow_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optPODateWebOrder_0 As System.Windows.Forms.RadioButton
    Public WithEvents _Frame5_0 As System.Windows.Forms.GroupBox
    Public WithEvents _optPOCostUseQBIfZero_0 As System.Windows.Forms.RadioButton
    Public WithEvents _Option1_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optPOCostIsPrice_0 As System.Windows.Forms.RadioButton
    Public WithEvents _Frame4_0 As System.Windows.Forms.GroupBox
    Public WithEvents _optPOWhenEndOfDay_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optPOWhenOnDemand_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optPOWhenEndOfCycle_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optPOWhenSalesTrnCreated_0 As System.Windows.Forms.RadioButton
    Public WithEvents _Frame3_0 As System.Windows.Forms.GroupBox
    Public WithEvents _txtPORefnnNo_0 As System.Windows.Forms.TextBox
    Public WithEvents _chkPORefPrefix_0 As System.Windows.Forms.CheckBox
    Public WithEvents _txtPORefSuffix_0 As System.Windows.Forms.TextBox
    Public WithEvents _chkPORefAddnn_0 As System.Windows.Forms.CheckBox
    Public WithEvents _optPORefIsWebPONum_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optPORefLeftQBPick_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optPORefIsWebNO_0 As System.Windows.Forms.RadioButton
    Public WithEvents _lbl_1 As System.Windows.Forms.Label
    Public WithEvents _Frame2_0 As System.Windows.Forms.GroupBox
    Public WithEvents _chkPOCFItemExclude_0 As System.Windows.Forms.CheckBox
    Public WithEvents _optPOCreateIfCFNone_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optPOCreateIfCFNe_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optPOCreateIfCF_0 As System.Windows.Forms.RadioButton
    Public WithEvents _txtPOCreate_0 As System.Windows.Forms.TextBox
    Public WithEvents _cboCFItemPOCreate_0 As System.Windows.Forms.ComboBox
    Public WithEvents _fraPOIf_0 As System.Windows.Forms.GroupBox
    Public WithEvents _chkPODontIfNoVendor_0 As System.Windows.Forms.CheckBox
    Public WithEvents _optPOAs1PerVendorPerDownload_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optPONone_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optPOAs1PerLineItem_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optPOAs1PerVendPerOrd_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optPOAs1PerOrder_0 As System.Windows.Forms.RadioButton
    Public WithEvents _Frame1_0 As System.Windows.Forms.GroupBox
    Public WithEvents _fraBase_0 As System.Windows.Forms.GroupBox
    Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents _cboTemplatePurchases_1 As System.Windows.Forms.ComboBox
    Public WithEvents _cboClassPurchases_1 As System.Windows.Forms.ComboBox
    Public WithEvents _optPOAs1PerOrder_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optPOAs1PerVendPerOrd_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optPOAs1PerLineItem_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optPO1PerVendPerRun_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optPONone_1 As System.Windows.Forms.RadioButton
    Public WithEvents _Frame1_1 As System.Windows.Forms.GroupBox
    Public WithEvents _optPORefIsWebNO_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optPORefLeftQBPick_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optPORefIsWebPONum_1 As System.Windows.Forms.RadioButton
    Public WithEvents _chkPORefAddnn_1 As System.Windows.Forms.CheckBox
    Public WithEvents _txtPORefSuffix_1 As System.Windows.Forms.TextBox
    Public WithEvents _lbl_2 As System.Windows.Forms.Label
    Public WithEvents _Frame2_1 As System.Windows.Forms.GroupBox
    Public WithEvents _chkPOToBePrinted_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chkPOToBeEmailed_1 As System.Windows.Forms.CheckBox
    Public WithEvents _cboVendor_1 As System.Windows.Forms.ComboBox
#End Region
End Class
